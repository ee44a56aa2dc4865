' Drives a selection screen for collective terminations. Form_Load binds the shared oSelRsc object
' to the database, fills the filial, person-type and comparison combos, and blanks the description
' labels. The PL1 picklist hands back a code and a description, which PL1_Change routes by index
' into text boxes and labels. The date boxes keep one another consistent: editing an earlier date
' clears the dates that depend on it, F2 opens a calendar, and Enter or leaving a box shows the
' weekday. Load and unload raise and lower the shared counter I_ProcGeracaoAtivo, so each opened
' form is counted exactly once.
Option Strict Off
Option Explicit On
Imports VBLibrary.VB6Methods
Partial Friend Class f76SelRescisaoColetivaNew
	Inherits VBLibrary.VB6Form
	
	Private lsCodAgrupMat As String = ""
	Private sNomeColab As String = ""
	Private sMens As String = ""
	Private lsDtCompetResc As String = ""
	
	''' <summary>
	''' Shared selection object. Form_Load gives it its connection, and BuscaSindicato copies the
	''' union averaging settings into it.
	''' </summary>
	Private oSelRsc As New o77SelecRescisaoNew
	
	''' <summary>
	''' Area code chosen through picklist index 11, kept apart from the txArea text box.
	''' </summary>
	Private sArea As String = ""
	
#Region "Windows Form Designer generated code "
	Public WithEvents txArea As VBLibrary.VB6TextBox
	Public WithEvents cmdPlist_011 As VBLibrary.VB6CommandButton
	Public WithEvents cmdPlist_000 As VBLibrary.VB6CommandButton
	Public WithEvents txCodGPS As VBLibrary.VB6TextBox
	Public WithEvents cbFilial As VBLibrary.VB6ComboBox
	Public WithEvents cbTpPes As VBLibrary.VB6ComboBox
	Public WithEvents cmdPlist_006 As VBLibrary.VB6CommandButton
	Public WithEvents txTpContr As VBLibrary.VB6TextBox
	Public WithEvents cbCond As VBLibrary.VB6ComboBox
	Public WithEvents cmdPlist_007 As VBLibrary.VB6CommandButton
	Public WithEvents txLotacI As VBLibrary.VB6TextBox
	Public WithEvents cmdPlist_008 As VBLibrary.VB6CommandButton
	Public WithEvents txLotacF As VBLibrary.VB6TextBox
	Public WithEvents cmdPlist_009 As VBLibrary.VB6CommandButton
	Public WithEvents txCargoI As VBLibrary.VB6TextBox
	Public WithEvents cmdPlist_010 As VBLibrary.VB6CommandButton
	Public WithEvents txCargoF As VBLibrary.VB6TextBox
	Public WithEvents lblArea As VBLibrary.VB6Label
	Public WithEvents lblCdGrps As VBLibrary.VB6Label
	Public WithEvents List1 As VBLibrary.VB6CheckedListBox
	Public WithEvents PL1 As CRPLst80.PL
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub
	
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlist_014, cmdPlist_013, cmdPlist_012, cmdPlist_005, cmdPlist_004, cmdPlist_003, cmdPlist_002, cmdPlist_001, cmdPlist_011, cmdPlist_000, cmdPlist_006, cmdPlist_007, cmdPlist_008, cmdPlist_009, cmdPlist_010})
		MyBase.ObjectIsInitializing = False
	End Sub
	
	''' <summary>
	''' Designer components are disposed only when disposing is True. The base Dispose sits in
	''' Finally so it still runs if releasing the components throws.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
#End Region
	
	''' <summary>
	''' Looks up the union code for DT.lCodPess, loads that union with MontaSet (TpAcesso 1), and
	''' copies its averaging rules into oSelRsc. For the 13th and vacation bases, flag 1 copies the
	''' month counts and flag 2 keeps the flag but zeroes the counts. Any other value zeroes the
	''' flag too, so ForApurBase13 = 5 ends as 0/0/0.
	''' </summary>
	Private Sub BuscaSindicato()
		
		Dim oSind As New o77SindicatoNew
		Dim lCodSindic As String = ""
		
		' The connection and database type must be set on oSind before MontaSet reads the record.
		CR77LibLogin.SetaConexao(oSind.BD)
		oSind.TipoBanco = CR77LibLogin.HSIS.BDClasse
		
		lCodSindic = CR77Lib.oModObj.CR_f76GetCodSindicato(DT.lCodPess)
		
		With oSind
			.CodSindicato = lCodSindic
			.TpAcesso = 1
			
			.MontaSet()
			
			' CALCULO MÉDIA 13º
			oSelRsc.ForCalcMed13 = .ForCalcMed13
			' APURAÇÃO BASE 13º SALÁRIO
			If .ForApurBase13 = 1 Then 'SIM
				oSelRsc.ForApurBase13 = .ForApurBase13
				oSelRsc.QtdeMeses13 = .QtdeMeses13
				oSelRsc.MaioresMeses13 = .MaioresMeses13
			ElseIf .ForApurBase13 = 2 Then 'NÃO
				oSelRsc.ForApurBase13 = .ForApurBase13
				oSelRsc.QtdeMeses13 = 0
				oSelRsc.MaioresMeses13 = 0
			Else
				oSelRsc.ForApurBase13 = 0
				oSelRsc.QtdeMeses13 = 0
				oSelRsc.MaioresMeses13 = 0
			End If
			
			' CALCULO MÉDIA FÉRIAS
			oSelRsc.ForCalcMedFer = .ForCalcMedFer
			' APURAÇÃO BASE FÉRIAS
			If .ForApurBaseFer = 1 Then 'SIM
				oSelRsc.ForApurBaseFer = .ForApurBaseFer
				oSelRsc.QtdeMesesFer = .QtdeMesesFer
				oSelRsc.MaioresMesesFer = .MaioresMesesFer
			ElseIf .ForApurBaseFer = 2 Then 'NÃO
				oSelRsc.ForApurBaseFer = .ForApurBaseFer
				oSelRsc.QtdeMesesFer = 0
				oSelRsc.MaioresMesesFer = 0
			Else
				oSelRsc.ForApurBaseFer = 0
				oSelRsc.QtdeMesesFer = 0
				oSelRsc.MaioresMesesFer = 0
			End If
			
			' CALCULO MÉDIA AVISO PRÉVIO
			oSelRsc.ForCalcMedAvPrv = .ForCalcMedAvPrv
			
			' The rule here runs the other way round: the month counts are copied only for value
			' 2, and values 1 and others leave them at zero.
			If .ForCalcMedAvPrv = 1 Then 'SIM PMG
				oSelRsc.QtdeMesesAvPrv = 0
				oSelRsc.MaioresMesesAvPrv = 0
			ElseIf .ForCalcMedAvPrv = 2 Then 'NÃO MAIOR REMUNERAÇÃO
				oSelRsc.QtdeMesesAvPrv = .QtdeMesesAvPrv
				oSelRsc.MaioresMesesAvPrv = .MaioresMesesAvPrv
			Else
				oSelRsc.QtdeMesesAvPrv = 0
				oSelRsc.MaioresMesesAvPrv = 0
			End If
		End With
		
	End Sub
	
	''' <summary>
	''' Checks every entry of List1, from index 0 to ListCount - 1. An empty list skips the loop.
	''' </summary>
	Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
		
		Dim i As Short
		
		For i = 0 To List1.ListCount - 1
			List1.Selected(i) = True
		Next 
		
	End Sub
	
	''' <summary>
	''' Only the toolbar key "SAI" does anything: it unloads the form. Any error raised here is
	''' shown through CR_ExibeErros.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		On Error GoTo ErrorHandler
		
		Select Case Button.Key
			
			Case "SAI"
				Unload6(Me)
				
		End Select
		
		Exit Sub
ErrorHandler: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
	End Sub
	
	''' <summary>
	''' Any failure after the error trap is armed is reported and the form is unloaded. Form_Unload
	''' then still lowers the counter raised below.
	''' </summary>
	Private Sub Form_Load() Handles MyBase.Load
		setaHelpContextID(Me)
		
		On Error GoTo ErrorHandler
		
		' Incremented before anything can fail, so the decrement in Form_Unload always has a
		' matching increment.
		I_ProcGeracaoAtivo = I_ProcGeracaoAtivo + 1
		
		' MARCANDO A OPÇÃO DE MOSTRAR TITULO DO TOOL BAR SOBRE A FRAME
		Call CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
		' CONFIGURANDO BOTÕES DO TOOLBAR
		Call CRTBAR1.CR_SetBarra("0000000")
		' CONFIGURANDO POSIÇÃO DO FORMULÁRIO
		Me.Top = 1280
		Me.Left = 300
		
		' SETANDO CONEXÃO
		With oSelRsc
			' Binds oSelRsc to the current connection and database class before the combos are
			' loaded.
			CR77LibLogin.SetaConexao(.BD)
			.TipoBanco = HSIS.BDClasse
			' CARREGANDO COMBOS COM FILIAL E TP. PESSOA
			CR77Lib.oModObj.CR_sCarregaFiliais(cbFilial, 3)
			CR77Lib.oModObj.CR_sCarregaTpPess(cbTpPes, 4)
		End With
		
		' Six comparison operators. ListIndex 0 makes "Igual a" the default.
		cbCond.AddItem("Igual a", -1)
		cbCond.AddItem("Maior que", -1)
		cbCond.AddItem("Menor que", -1)
		cbCond.AddItem("Maior ou igual a", -1)
		cbCond.AddItem("Menor ou igual a", -1)
		cbCond.AddItem("Diferente de", -1)
		cbCond.ListIndex = 0
		
		' Blanks the description and weekday labels so no design-time text shows until a picklist
		' or date fills them.
		lblCdGrps.Caption = ""
		Label15.Caption = ""
		Label21.Caption = ""
		Label22.Caption = ""
		Label23.Caption = ""
		Label25.Caption = ""
		lblCausaHomologNet.Caption = ""
		lblTipoContrTRCT.Caption = ""
		lblCausaESocial.Caption = ""
		lblArea.Caption = ""
		
		lblDiaSemIni.Caption = ""
		lblDiaSemFim.Caption = ""
		lblDiaSemPag.Caption = ""
		lblDiaSemRes.Caption = ""
		
		' The notice option starts checked.
		chkAvisoPrevio.Value = 1
		
		Exit Sub
ErrorHandler: 
		Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Seleção Coletiva")
		Unload6(Me)
	End Sub
	
	
	''' <summary>
	''' Resume Next makes sure the counter decrement is reached even if the cursor changes fail.
	''' </summary>
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		On Error Resume Next
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		
		I_ProcGeracaoAtivo = I_ProcGeracaoAtivo - 1
		
	End Sub
	
	''' <summary>
	''' Status False means nothing was chosen, so only the cursor is reset. Otherwise Indice decides
	''' which box gets Retorno1 (code) and which label gets Retorno2 (description).
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
		Dim lsCodLegal As String = ""
		Dim lsCodRAIS As String = ""
		Dim CausaCAGED As String = ""
		Dim sCausaHomologNet As String = ""
		Dim sDtmCaracCausaHomologNet As String = ""
		
		If Status Then
			Select Case Indice
				
				Case 0 'LISTA DE GRUPOS DA FILIAL
					
					txCodGPS.Text = PL1.Retorno1
					lblCdGrps.Caption = PL1.Retorno2
					
				Case 1 'RESCISÃO CAUSA
					
					txCausaResc.Text = PL1.Retorno1
					Label15.Caption = PL1.Retorno2
					
					' Choosing a termination cause also fills in the FGTS, RAIS and CAGED codes
					' tied to it. Each code's description is read with CR_fGetDescrCarac under a
					' fixed table key.
					CR77Lib.oModObj.CR_fGetCodLegalResc(txCausaResc.Text, lsCodLegal, lsCodRAIS, CausaCAGED)
					
					' Setting this text raises txCausaFGTS_Change, which enables or clears the two
					' dependent check boxes.
					txCausaFGTS.Text = lsCodLegal
					Label22.Caption = oModObj.CR_fGetDescrCarac("FGCAURES", txCausaFGTS.Text)
					
					txCausaRAIS.Text = lsCodRAIS
					Label23.Caption = oModObj.CR_fGetDescrCarac("RACAURES", txCausaRAIS.Text)
					
					txCausaCAGED.Text = CausaCAGED
					Label25.Caption = oModObj.CR_fGetDescrCarac("CAGEDRES", txCausaCAGED.Text)
					
					CR77Lib.oModObj.CR_fGetCausaHomologNet(txCausaResc.Text, sCausaHomologNet, sDtmCaracCausaHomologNet)
					txCausaHomologNet.Text = sCausaHomologNet
					lblCausaHomologNet.Caption = sDtmCaracCausaHomologNet
					
					' The two HomologNet variables are reused as output buffers here, so the
					' eSocial values overwrite the ones just written above.
					CR77Lib.oModObj.CR_fGetCausaESocial(txCausaResc.Text, sCausaHomologNet, sDtmCaracCausaHomologNet)
					txESCausaESocial.Text = sCausaHomologNet
					lblCausaESocial.Caption = sDtmCaracCausaHomologNet
					
				Case 2 ' MOTIVOS DE SAIDA
					txMotSaida.Text = PL1.Retorno1
					Label21.Caption = PL1.Retorno2
					
				Case 3 ' CAUSA FGTS
					txCausaFGTS.Text = PL1.Retorno1
					Label22.Caption = PL1.Retorno2
				Case 4 ' CAUSA RAIS
					txCausaRAIS.Text = PL1.Retorno1
					Label23.Caption = PL1.Retorno2
				Case 5 ' CAUSA CAGED
					txCausaCAGED.Text = PL1.Retorno1
					Label25.Caption = PL1.Retorno2
					
				Case 6 ' TIPO DE CONTRATAÇÃO
					txTpContr.Text = PL1.Retorno1
				Case 7 'LOTACAO
					txLotacI.Text = PL1.Retorno1
				Case 8 'LOTACAO
					txLotacF.Text = PL1.Retorno1
				Case 9 'CARGO
					txCargoI.Text = PL1.Retorno1
				Case 10 'CARGO
					txCargoF.Text = PL1.Retorno1
					
				Case 11 'AREAS
					sArea = PL1.Retorno1
					txArea.Text = PL1.Retorno1
					lblArea.Caption = PL1.Retorno2
					
				Case 12 'TIPO DE CONTRATAÇÃO TRCT
					txTipoContrTRCT.Text = PL1.Retorno1
					lblTipoContrTRCT.Caption = PL1.Retorno2
					
				Case 13 'CAUSA DO AFASTAMENTO HOMOLOGNET
					txCausaHomologNet.Text = PL1.Retorno1
					lblCausaHomologNet.Caption = PL1.Retorno2
					
				Case 14 'CAUSA DO AFASTAMENTO ESOCIAL
					txESCausaESocial.Text = PL1.Retorno1
					lblCausaESocial.Caption = PL1.Retorno2
			End Select
			
			Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Else
			Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		End If
	End Sub
	
	''' <summary>
	''' Picklist errors are reported as "Picklist" errors, and the cursor is restored in case a
	''' lookup left it busy.
	''' </summary>
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		
		Call CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	''' <summary>
	''' Trimmed codes I, I1, I2, I3, I4 and L enable the two check boxes. Any other code, for
	''' example "J" or an empty box, unchecks and disables them, so no stale ticks survive.
	''' </summary>
	Private Sub txCausaFGTS_Change() Handles txCausaFGTS.Change
		
		If Trim(txCausaFGTS.Text) = "I" Or Trim(txCausaFGTS.Text) = "I1" Or Trim(txCausaFGTS.Text) = "I2" Or Trim(txCausaFGTS.Text) = "I3" Or Trim(txCausaFGTS.Text) = "I4" Or Trim(txCausaFGTS.Text) = "L" Then
			chkIdRecMesAnt.Enabled = True
			chkIdRefDissidio.Enabled = True
		Else
			chkIdRecMesAnt.Value = 0
			chkIdRefDissidio.Value = 0
			chkIdRecMesAnt.Enabled = False
			chkIdRefDissidio.Enabled = False
		End If
	End Sub
	
	''' <summary>
	''' The end, payment, termination and notice-receipt dates all depend on the day count, so
	''' changing it clears them.
	''' </summary>
	Private Sub txDias_Change() Handles txDias.Change
		
		txDtPagto.Text = ""
		txDtFimAvi.Text = ""
		txDtResc.Text = ""
		txeESDtRecebAviso.Text = ""
		
	End Sub
	
	''' <summary>
	''' Payment and termination dates follow the notice end, so they are cleared whenever it
	''' changes.
	''' </summary>
	Private Sub txDtFimAvi_Change() Handles txDtFimAvi.Change
		
		txDtPagto.Text = ""
		txDtResc.Text = ""
		
		If txDtFimAvi.Text = "" Then lblDiaSemFim.Caption = ""
		
	End Sub
	
	''' <summary>
	''' F2 opens the calendar, seeded with the current value if it is a valid date and with an empty
	''' string if not. Enter shows the weekday computed from P_EmpHorar and DT.lCodPess.
	''' </summary>
	Private Sub txDtFimAvi_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txDtFimAvi.KeyDown
		
		Dim sData As String = ""
		
		If keycode = System.Windows.Forms.Keys.F2 Then
			If Not IsDate6(txDtFimAvi.FormattedText) Then
				sData = ""
			Else
				sData = txDtFimAvi.FormattedText
			End If
			
			txDtFimAvi.Text = CR77Lib.oCalend.CR_GetData(sData)
		End If
		
		If keycode = System.Windows.Forms.Keys.Return Then
			If IsDate6(txDtFimAvi.FormattedText) Then
				lblDiaSemFim.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtFimAvi.FormattedText, DT.lCodPess)
			End If
		End If
		
	End Sub
	
	Private Sub txDtFimAvi_LostFocus() Handles txDtFimAvi.LostFocus
		
		If txDtFimAvi.Text = "" Then txDtFimAvi.Text = ""
		If IsDate6(txDtFimAvi.FormattedText) Then
			lblDiaSemFim.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtFimAvi.FormattedText, DT.lCodPess)
		End If
		
	End Sub
	
	''' <summary>
	''' Editing the start clears every derived date. Clearing txDtFimAvi also raises its own Change
	''' handler. Emptying the start blanks all four weekday labels.
	''' </summary>
	Private Sub txDtIniAvi_Change() Handles txDtIniAvi.Change
		
		txDtPagto.Text = ""
		txDtResc.Text = ""
		txDtFimAvi.Text = ""
		
		If txDtIniAvi.Text = "" Then
			lblDiaSemIni.Caption = ""
			lblDiaSemFim.Caption = ""
			lblDiaSemPag.Caption = ""
			lblDiaSemRes.Caption = ""
		End If
		
	End Sub
	
	Private Sub txDtIniAvi_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txDtIniAvi.KeyDown
		
		Dim sData As String = ""
		
		If keycode = System.Windows.Forms.Keys.F2 Then
			If Not IsDate6(txDtIniAvi.FormattedText) Then
				sData = ""
			Else
				sData = txDtIniAvi.FormattedText
			End If
			
			txDtIniAvi.Text = CR77Lib.oCalend.CR_GetData(sData)
		End If
		
		If keycode = System.Windows.Forms.Keys.Return Then
			If IsDate6(txDtIniAvi.FormattedText) Then lblDiaSemIni.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtIniAvi.FormattedText, DT.lCodPess)
			' This runs only with a valid start and a day count above zero. When chkAvisoInd is
			' checked, end and termination both take the start date. Otherwise only the
			' termination date is set here, and the end date is computed on LostFocus.
			If IsDate6(txDtIniAvi.FormattedText) And IsNumeric6(txDias.Text) And Val(txDias.Text) > 0 Then
				If chkAvisoInd.Value Then
					txDtFimAvi.Text = CRLib80.CRBiblioteca.GetTextBoxValue(txDtIniAvi)
					txDtResc.Text = CRLib80.CRBiblioteca.GetTextBoxValue(txDtIniAvi)
				Else
					txDtResc.Text = CRLib80.CRBiblioteca.GetTextBoxValue(txDtIniAvi)
				End If
				' TRATAMENTO PARA BIEXIBILIDADE COM O VB6
				If IsDate6(txDtResc.FormattedText) Then
				End If
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' When chkAvisoInd is unchecked, the end date is the start plus days minus one, so a start of
	''' 01/03 with 30 days gives 30/03. The end is set before the termination date because its
	''' Change handler clears txDtResc.
	''' </summary>
	Private Sub txDtIniAvi_LostFocus() Handles txDtIniAvi.LostFocus
		
		If IsDate6(txDtIniAvi.FormattedText) And IsNumeric6(txDias.Text) And Val(txDias.Text) > 0 Then
			If chkAvisoInd.Value Then
				txDtFimAvi.Text = CRLib80.CRBiblioteca.GetTextBoxValue(txDtIniAvi)
				txDtResc.Text = CRLib80.CRBiblioteca.GetTextBoxValue(txDtIniAvi)
			Else
				txDtFimAvi.Text = VBLibrary.VB6VariantMethods.DateAdd6("d", CDbl(txDias.Text) - 1, txDtIniAvi.FormattedText)
				txDtResc.Text = CRLib80.CRBiblioteca.GetTextBoxValue(txDtIniAvi)
			End If
		End If
		' TRATAMENTO PARA BIEXIBILIDADE COM O VB6
		If IsDate6(txDtResc.FormattedText) Then
		End If
		If IsDate6(txDtIniAvi.FormattedText) Then lblDiaSemIni.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtIniAvi.FormattedText, DT.lCodPess)
		
	End Sub
	
	''' <summary>
	''' Emptying the payment date also blanks its weekday label.
	''' </summary>
	Private Sub txDtPagto_Change() Handles txDtPagto.Change
		
		If txDtPagto.Text = "" Then lblDiaSemPag.Caption = ""
		
	End Sub
	
	''' <summary>
	''' Same F2-calendar and Enter-weekday behaviour as the other date boxes, applied to the payment
	''' date.
	''' </summary>
	Private Sub txDtPagto_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txDtPagto.KeyDown
		
		Dim sData As String = ""
		
		If keycode = System.Windows.Forms.Keys.F2 Then
			If Not IsDate6(txDtPagto.FormattedText) Then
				sData = ""
			Else
				sData = txDtPagto.FormattedText
			End If
			
			txDtPagto.Text = CR77Lib.oCalend.CR_GetData(sData)
		End If
		
		If keycode = System.Windows.Forms.Keys.Return Then
			If IsDate6(txDtPagto.FormattedText) Then
				lblDiaSemPag.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtPagto.FormattedText, DT.lCodPess)
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Leaving the box refreshes the weekday whenever the payment date is valid.
	''' </summary>
	Private Sub txDtPagto_LostFocus() Handles txDtPagto.LostFocus
		
		If txDtPagto.Text = "" Then txDtPagto.Text = ""
		If IsDate6(txDtPagto.FormattedText) Then
			lblDiaSemPag.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtPagto.FormattedText, DT.lCodPess)
		End If
		
	End Sub
	
	''' <summary>
	''' Emptying the termination date also blanks its weekday label.
	''' </summary>
	Private Sub txDtResc_Change() Handles txDtResc.Change
		
		If txDtResc.Text = "" Then lblDiaSemRes.Caption = ""
		
	End Sub
	
	''' <summary>
	''' Same F2-calendar and Enter-weekday behaviour, applied to the termination date.
	''' </summary>
	Private Sub txDtResc_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txDtResc.KeyDown
		
		Dim sData As String = ""
		
		If keycode = System.Windows.Forms.Keys.F2 Then
			If Not IsDate6(txDtResc.FormattedText) Then
				sData = ""
			Else
				sData = txDtResc.FormattedText
			End If
			
			txDtResc.Text = CR77Lib.oCalend.CR_GetData(sData)
		End If
		
		If keycode = System.Windows.Forms.Keys.Return Then
			If IsDate6(txDtResc.FormattedText) Then
				lblDiaSemRes.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtResc.FormattedText, DT.lCodPess)
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Leaving the box refreshes the weekday whenever the termination date is valid.
	''' </summary>
	Private Sub txDtResc_LostFocus() Handles txDtResc.LostFocus
		If txDtResc.Text = "" Then txDtResc.Text = ""
		If IsDate6(txDtResc.FormattedText) Then
			lblDiaSemRes.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtResc.FormattedText, DT.lCodPess)
		End If
	End Sub
End Class
