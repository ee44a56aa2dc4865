' Lets the user pick a payroll sheet type, lists its pay items grouped by priority, and changes
' one item's priority. The picklist result arrives in PL1_Change, which fills the sheet fields and
' calls fMontaLista. Clicking an item line in List1 loads its code, name and current priority into
' the edit frame, and cmdAltera_Click saves the new priority through the shared oRub object and
' rebuilds the list. liUltPos carries the selected list position across that rebuild.
' cmdImprime_Click prints a report filtered to the same companies and sheet, using the Report1
' manager prepared in Form_Load.
Partial Friend Class f76RubricaAjustaPrioridade
	Inherits VBLibrary.VB6Form
	
	
	''' <summary>
	''' List index to reselect after fMontaLista rebuilds the list; it starts at 1, the first line
	''' after the "(00)" header.
	''' </summary>
	Dim liUltPos As Short
	
	''' <summary>
	''' Shared by the list build and the priority update, so each of them sets CodEmpresa before
	''' using it.
	''' </summary>
	Dim oRub As New o76Rubricas
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	
	Private Sub cmdAltera_Click() Handles cmdAltera.Click
		' Each check shows a message and exits before anything is written; only the priority field
		' gets focus back.
		If VBLibrary.VB6Methods.IsNumeric6(txCodRub.Text) = False Then
			CR77Lib.oErr.CR_Msg(228, 16, "Crítica")
			Exit Sub
		End If
		If VBLibrary.VB6Methods.IsNumeric6(txPriNova.Text) = False Then
			CR77Lib.oErr.CR_Msg(38, 16, "Crítica")
			txPriNova.SetFocus()
			Exit Sub
		End If
		' The priority must be 0 to 99, which keeps it within the two digits the list headers show
		' with the "0#" format.
		If Val(txPriNova.Text) < 0 Or Val(txPriNova.Text) > 99 Then
			CR77Lib.oErr.CR_Msg(38, 16, "Crítica")
			txPriNova.SetFocus()
			Exit Sub
		End If
		' Compares the texts, not the numbers, so typing "05" when the current priority is "5"
		' still goes through; when they match, nothing is saved and the fields stay filled.
		If Not (txPriNova.Text = txPriAtu.Text) Then
			MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
			' Saved before the rebuild so that fMontaLista can reselect the same position.
			liUltPos = List1.ListIndex
			With oRub
				.CodEmpresa = CR77Lib.P_EmpRubrica
				.CodigoRubrica = txCodRub.Text
				.Prioridade = txPriNova.Text
                ' The audit entry and the rebuild happen only on success; the fields below are
                ' cleared and saving is disabled either way.
                If .AlteraPrioridade() Then
                    CR77Lib.oAudit.CR_Registra("Cad. Rubricas/Ajuste Prioridade/Cód.: " & txCodRub.Text & " Anterior: " & txPriAtu.Text & " Nova: " & txPriNova.Text)
                    fMontaLista()
                End If
			End With 'oRub
			cmdAltera.Enabled = False
			frPrior.Enabled = False
			txCodRub.Text = ""
			txNomeRub.Text = ""
			txPriAtu.Text = ""
			txPriNova.Text = ""
			MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		End If
	End Sub
	
	Private Sub cmdImprime_Click() Handles cmdImprime.Click
		Dim iRetorno As Short
        Dim sCmdDisplay As String = ""
        Dim sNomeFolha As String = ""

        ' Any runtime error jumps to Trata_Err, which shows it and resumes at Trata_Exit, so the
        ' mouse pointer is still reset.
        On Error GoTo Trata_Err

        'Titulo folha
        sNomeFolha = txeCodFol.Text & "-" & txNomeFol.Text

        'Conecta Crystal e MS

        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        'Cmd para o Display
        sCmdDisplay = "{RUBRICA.rubCodEmpresa} = '" & CR77Lib.P_EmpRubrica & "'"
        ' Values from the form and session are placed inside quotes in the formula text.
        sCmdDisplay = sCmdDisplay & " and {TIPOFOLHA_RUBRICA.ttrCodEmpresa}='" & CR77Lib.P_EmpTpFolha & "'"
        sCmdDisplay = sCmdDisplay & " and {TIPOFOLHA_RUBRICA.ttrTipoFolha}='" & txeCodFol.Text & "'"

        'Cmd para o Grupo
        With Report1
            .SelectionFormula = sCmdDisplay

            .SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 0)
            .SetFormula("NomeFolha= '" & sNomeFolha & "'", 1)
            .ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrprio", False, 0) 'parametro nome relat
            ' A False result from Action(1) means the report failed; its CodErro and MsgErro are
            ' shown instead of raising an error.
            If Not .Action(1) Then
                iRetorno = CR77Lib.oErr.CR_ExibeErros(.CodErro, .MsgErro, 16, "Impressão", 0)
            End If
        End With

Trata_Exit:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Err:
        iRetorno = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume Trata_Exit
	End Sub
	
	Private Sub cmdOK_Click() Handles cmdOK.Click
		VBLibrary.VB6Methods.Unload6(Me)
	End Sub
	
	''' <summary>
	''' The chosen sheet comes back through PL1_Change, which also restores the hourglass cursor set
	''' here; the list and edit fields are cleared first so items of the previous sheet cannot be
	''' edited.
	''' </summary>
	Private Sub cmdPLst_Click() Handles cmdPlst.Click
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		List1.Clear()
		frPrior.Enabled = False
		txCodRub.Text = ""
		txNomeRub.Text = ""
		txPriAtu.Text = ""
		txPriNova.Text = ""
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)
		PL1.Tipo = 0
		PL1.Titulo = "Cadastro de Folhas"
		PL1.campo1 = "tflCodFolha"
		PL1.Campo2 = "tflDenominRotina"
		PL1.Sql = "TIPOFOLHA WHERE tflCodEmpresa='" & CR77Lib.P_EmpTpFolha & "'"
		PL1.SqlOrdCod = "ORDER BY tflCodFolha ASC"
		txeCodFol.Mask = ""
		PL1.Ativa()
	End Sub
	
	''' <summary>
	''' Returns 1 when MontaSetPrior leaves a nonzero Retorno at the start, 0 after the loop ends,
	''' and -1 on a runtime error. A header is added whenever an item's priority differs from the
	''' previous one.
	''' </summary>
	Function fMontaLista() As Short
		Dim iPrior As Short
		Dim iPrimPos As Short
		Dim I As Short
		Dim J As Short
		
		On Error GoTo TrataErro
		
		List1.Clear()
		' Index 0 is the fixed "(00)" header, whose ItemData is not set, so J starts at 1 and
		' follows the index of each added line.
		List1.AddItem("(00)" & VBLibrary.VB6Methods.String6(340, "-"), -1)
		
		With oRub
			.CodEmpresa = CR77Lib.P_EmpRubrica
			.MontaSetPrior(txeCodFol.Text)
			If .Retorno Then
				fMontaLista = 1
			Else
				iPrimPos = 0
				I = 0
				J = 1
				Do While .Retorno = 0
					iPrior = .Prioridade
					' With priorities 0, 0, 3, 7: the 0s get no new header because iPrimPos starts
					' at 0, so they sit under "(00)" indented 5 spaces; 3 adds "-(03)---" with I=1
					' and an indent of 6; 7 adds "--(07)---" with an indent of 7.
					If iPrior <> iPrimPos Then
						I = I + 1
						iPrimPos = iPrior
						List1.AddItem(VBLibrary.VB6Methods.String6(I, "-") & "(" & VBLibrary.VB6Methods.Format6(iPrior, "0#", 0, 0) & ")" & VBLibrary.VB6Methods.String6(340, "-"), -1)
						' Header lines get ItemData -1; item lines get their priority, which
						' List1_Click shows as the current priority.
						List1.ItemData(J) = -1
						J = J + 1
					End If
					List1.AddItem(VBLibrary.VB6Methods.String6(I + 5, " ") & "#" & CStr(.CodigoRubrica) & " - " & .Denominacao, -1)
					List1.ItemData(J) = iPrior
					J = J + 1
					.LeProximoPrior()
				Loop 
				fMontaLista = 0
			End If
		End With 'oRub
		' With 4 lines and liUltPos 6, the selection becomes index 3, the last line.
		If List1.ListCount <= liUltPos Then
			liUltPos = List1.ListCount - 1
		End If
		List1.ListIndex = liUltPos
		
TrataSaida: 
		Exit Function
		
TrataErro: 
		fMontaLista = -1
		Resume TrataSaida
	End Function
	
	Private Sub Form_Load() Handles MyBase.Load
		CR77Lib.setaHelpContextID(Me)
		CR77LibView.CR_s76CenterForm(Me)
		frPrior.Enabled = False
		List1.Clear()
		liUltPos = 1
        CR77LibLogin.SetaConexao(oRub.BD)
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, MyBase.Caption)
	End Sub
	
	Private Sub List1_Click() Handles List1.Click
		Dim iPos As Short
		
		' The first header begins with "(" and the later ones with dashes, while item lines begin
		' with spaces, so only item lines enable the edit frame.
		If Strings.Left(List1.List(List1.ListIndex), 1) = "(" Or Strings.Left(List1.List(List1.ListIndex), 1) = "-" Then
			frPrior.Enabled = False
			txCodRub.Text = ""
			txNomeRub.Text = ""
			txPriAtu.Text = ""
			txPriNova.Text = ""
		Else
			frPrior.Enabled = True
			' Reads the pay item code after "#", up to the separator " - ".
			iPos = InStr(List1.List(List1.ListIndex), "#")
			txCodRub.Text = Val(Mid(List1.List(List1.ListIndex), iPos + 1))
            CR77Lib.oModObj.CR_CodEmpTabela = CR77Lib.P_EmpRubrica
            txNomeRub.Text = CR77Lib.oModObj.CR_fGetNomeRub(CType(txCodRub.Text, Long))
            ' The current priority comes from ItemData, not from the line text.
            txPriAtu.Text = List1.ItemData(List1.ListIndex)
			txPriNova.Text = ""
		End If
	End Sub
	
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		Me.Refresh()
		' Status False means no sheet was chosen; the list and fields stay as cmdPLst left them.
		If Status = False Then
			MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
			Exit Sub
		End If
		
		txeCodFol.Text = PL1.Retorno1
		txNomeFol.Text = PL1.Retorno2
		' The edit frame is enabled only when the list was built, but printing is enabled either
		' way.
		If fMontaLista() = 0 Then frPrior.Enabled = True
		cmdImprime.Enabled = True
        ' Selects the first line after the "(00)" header when anything beyond it was listed.
        If List1.ListCount > 1 Then List1.ListIndex = 1
	
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub txPriNova_Change() Handles txPriNova.Change
        cmdAltera.Enabled = True
    End Sub
	
	Private Sub txPriNova_LostFocus() Handles txPriNova.LostFocus
		' An empty new priority disables saving again.
		If VBLibrary.VB6Methods.Len6(txPriNova.Text) = 0 Then
			cmdAltera.Enabled = False
		End If
	End Sub
End Class
