' Shows the rules set up for the current company as a tree, with each rule's pay items under it,
' and prints a report from the toolbar. Form_Load reads the privilege indicator, prepares the
' report object and points oRub at the login connection before sCarregaMapa fills the tree. oRub
' works as a cursor: MontaSetRegra opens the set, LeProximaRegra advances it, and Retorno stays 0
' while a row is current. Errors in loading and printing are shown in a dialog.
Option Strict Off
Option Explicit On

Imports CR77LibLogin
Imports CR77PesqLib
Imports CR77RegGrpLib
Imports CR77LibView
Imports CR77BaseLib
Imports CR77RubrLib
Imports CRToolBar80
Imports CRSegMgr80

Partial Friend Class f76RubricaMapaRegras
	Inherits VBLibrary.VB6Form
	''' <summary>
	''' Shared by Form_Load, which sets its connection, and sCarregaMapa, which reads rows through
	''' it.
	''' </summary>
	Private oRub As New o76Rubricas
	''' <summary>
	''' Filled in Form_Load and checked with the print privilege before a report is run.
	''' </summary>
	Private lsUsrPrivInd As String = ""
	
	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	
	''' <summary>
	''' "IMPRIME" logs the report on with the connection's data source and credentials, passes the
	''' company name as a formula and runs the report file built from "rrrbmp"; a failed Action(1)
	''' shows the report's own error code and message.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		Dim ErrorCode As Short
		
		If Button.Key = "SAI" Then
			VBLibrary.VB6Methods.Unload6(Me)
		End If
		
		On Error GoTo TrataErro
		
		Select Case Button.Key
			Case "SAI"
				Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub
			Case "IMPRIME"
				If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivImpressao, 0) OrElse Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivImpressao, 0) Then
					Exit Sub
				Else
					Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
					Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
					Report1.SelectionFormula = ""
					' The company name is wrapped in single quotes inside the formula text.
					Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 1)
					Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrbmp", False, 0)
					If Not Report1.Action(1) Then
						ErrorCode = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical + vbOKOnly, "Impressão", 0)
					End If
				End If
		End Select
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
' The pointer is reset before the message so the hourglass does not remain after a failure.
TrataErro: 
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		ErrorCode = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical + vbOKOnly, "Operação", 0)
		
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		
		CR77Lib.setaHelpContextID(Me)
		Me.Icon = CR77LibView.FMDI.Icon
		lsUsrPrivInd = F_REM.F_Priv.CadRubr
		
		Report1 = New CRRelMgr80.CRGerenciadorRelatorios
		CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
		
		Me.Top = 15
		' Centres the form horizontally on the screen.
		Me.Left = (VisualBasic6_Support.Screen6.Width / 2) - (Me.Width / 2)
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		CRTBAR1.CR_SetBarra("0000001")
		
		' Connection and database type must be on oRub before sCarregaMapa queries it.
		With oRub
			CR77LibLogin.SetaConexao(.BD)
			.TipoBanco = CR77LibLogin.HSIS.BDClasse
		End With
		
		sCarregaMapa()
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	
	''' <summary>
	''' Rows must arrive grouped by rule code, because a rule node is added only when CodigoRegra
	''' differs from the last one, tracked in sBKey.
	''' </summary>
	Private Sub sCarregaMapa()
		Dim sKey As String
		Dim sBKey As String
		Dim ErrorCode As Short
		
		On Error GoTo TrataErro
		
		sKey = ""
		sBKey = ""
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		With TVRegra
			' Clearing first lets the tree be rebuilt without repeating existing keys.
			.Nodes.Clear()
			
			.Style = VBLibrary.MSComctlLib.TreeStyleConstants.tvwTreelinesPlusMinusPictureText
			.LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwManual
			.ImageList = MDILantalia.ImageList1
			.Indentation = 2
			
			sKey = "Root"
			With .Nodes.Add(Nothing, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwNext, sKey, "Regras", 0, 0)
				.Image = 27
				.Expanded = True
			End With
		End With
		
		With oRub
			.CodEmpresa = CR77Lib.P_EmpRubrica
			.MontaSetRegra()
			If .Retorno = 0 Then
				VBLibrary.VB6Methods.DoEvents6()
				sBKey = ""
				
				' Rows (A1,105), (A1,110), (B2,105) give node GA1 holding RA1|105 and RA1|110,
				' then GB2 holding RB2|105, so one pay item can sit under several rules.
				Do While .Retorno = 0
					If .CodigoRegra <> sBKey Then
						With TVRegra.Nodes.Add(sKey, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, "G" & .CodigoRegra, .CodigoRegra & " - " & .NomeRegra, 0, 0)
							.Image = 27
							.Tag = oRub.CodigoRegra
							.Expanded = True
						End With
						
						sBKey = .CodigoRegra
					End If
					
					' The key joins the rule and pay item codes with a separator: rule "A1" with pay
					' item 105 gives "RA1|105".
					With TVRegra.Nodes.Add("G" & .CodigoRegra, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, "R" & .CodigoRegra & "|" & CStr(.CodigoRubrica), CStr(.CodigoRubrica) & " - " & .Denominacao, 0, 0)
						.Image = 23
						.Tag = oRub.CodigoRubrica
						.Expanded = True
					End With
					
					.LeProximaRegra()
					' Lets the form repaint while a long set loads.
					VBLibrary.VB6Methods.DoEvents6()
				Loop 
			End If
		End With
		
LeuEOF: 
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		VBLibrary.VB6Methods.DoEvents6()
		Exit Sub
		
TrataErro: 
		
		ErrorCode = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical + vbOKOnly, "Mapa de Regras", 0)
		' Resuming at LeuEOF restores the pointer; nodes added before the error stay in the tree.
		Resume LeuEOF
	End Sub
	
	''' <summary>
	''' Cancel is left unchanged, so unloading goes ahead.
	''' </summary>
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		On Error Resume Next
		
	End Sub
End Class
