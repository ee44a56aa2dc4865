' Validates the payroll-calculation selection typed on this dialog and packs it into the SEL
' record. It also switches the matrícula range on or off from two flags, and launches the external
' calculation program. lfFilMat is set by the branch combo and lfPesMat by the person-type combo;
' the range controls are usable only while both hold -1. cmdCancela_Click resets the filters and
' zeroes lfFilMat, so cbFilial_Click calls it before setting the flag again. sDisparaOperacao
' starts the process, then hands control to Timer1 and sControleTela. cmdCancelaOperacao_Click
' sets lfCancela to stop a running operation.
Option Strict Off
Option Explicit On

Imports VBLibrary
Imports VBLibrary.VB6CompatLib
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods
Imports VBLibrary.VBRUN
Imports VB6 = Microsoft.VisualBasic
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports Lantalia.CR77LibTelas

Partial Class f77DialogoCalculoSelEmp
	Inherits VB6Form
	
	''' <summary>
	''' Handed to oPDRControle.SetControle each time an operation is launched.
	''' </summary>
	Dim oPDRInterface As o77PDRInterface
	''' <summary>
	''' Loaded from Slider1.Value when an operation is launched.
	''' </summary>
	Dim liContTempo As Short
	''' <summary>
	''' Cleared when an operation starts and set by cmdCancelaOperacao_Click.
	''' </summary>
	Dim lfCancela As Boolean
	''' <summary>
	''' True from the start of a launch; cleared again only if the launch raises an error.
	''' </summary>
	Dim lfNaoPodeFechar As Boolean
	''' <summary>
	''' Selection record that fVerificaParametros resets to monthly defaults and then fills.
	''' </summary>
	Dim SEL As TD_Selecao
	
	''' <summary>
	''' VB6-style flags holding -1 for true and 0 for false; the bitwise And gives -1 And -1 = -1,
	''' and any 0 gives 0, which disables the range.
	''' </summary>
	Dim lfFilMat, lfPesMat As Short
	''' <summary>
	''' Reset to 0 by cmdCancela_Click.
	''' </summary>
	Dim lfSetMatr As Short
	''' <summary>
	''' Holds 0 for "TODAS", -1 when no item is selected, otherwise the selected item's ItemData.
	''' </summary>
	Dim liNroFilial As Short
	''' <summary>
	''' Set to -1 when the person-type text has no dash.
	''' </summary>
	Dim liCadNorRed As Short
	Public cmdPlist As VB6ControlArray(Of VB6CommandButton)
	Public optCalculo As VB6ControlArray(Of VB6OptionButton)
	
	Public WithEvents frFerCol As VB6Frame
	Public WithEvents chkAbono As VB6CheckBox
	Public WithEvents chk13Sal As VB6CheckBox
	Public WithEvents txSind As VB6TextBox
	Public WithEvents txCargo As VB6TextBox
	Public WithEvents txLotac As VB6TextBox
	Public WithEvents lblRegional As VB6Label
	Public WithEvents lblCdGrps As VB6Label
	Public WithEvents lblSind As VB6Label
	Public WithEvents lblCargo As VB6Label
	Public WithEvents lstEmpresa As VB6CheckedListBox
	Public WithEvents cmdCancelaCalc As VB6CommandButton
	Public WithEvents cmdCalcula As VB6CommandButton
	Public WithEvents cmdCancelaOperacao As VB6CommandButton
	Public WithEvents cmdVerifTotal As VB6CommandButton
	Public WithEvents SSTab2 As VB6SSTab
	Public WithEvents lstMatriculas As VB6CheckedListBox
	
	Private Function fVerificaParametros() As Boolean
		' Each check shows its own message, focuses the offending field and returns False; the
		' function returns True only after every check passes, and a runtime error skips to the
		' next statement instead of aborting.
		On Error Resume Next
		
		' Reset before any check, so it is cleared even when validation fails.
		F_REM.F_iTipoResumo = 0
		fVerificaParametros = False
		
		If F_REM.F_fSelFolhaAberta Then
			MsgBox6("Feche a tela de Seleção de Folhas!", vbCritical, "Crítica")
			Exit Function
		End If
		
		If PC_sTpFolha = "" Then
			oErr.CR_Msg(42, 16, "Crítica")
			Exit Function
		End If
		
		' The first calculation option drops any matrícula range, so the checks below see empty
		' text.
		If optCalculo(0).Value Then
			txMatrI.Text = ""
			txMatrF.Text = ""
		End If
		
		
		If Trim(txMatrI.Text) <> "" Then
			If Not oLib.CR_fValidaMatricula(txMatrI.Text) Then
				oErr.CR_Msg(466, 16, "Crítica")
				txMatrI.SetFocus()
				Exit Function
			End If
		End If
		
		If Trim(txMatrF.Text) <> "" Then
			If Not oLib.CR_fValidaMatricula(txMatrF.Text) Then
				oErr.CR_Msg(466, 16, "Crítica")
				txMatrF.SetFocus()
				Exit Function
			End If
		Else
			' An empty final matrícula becomes "0", which later means "same as the initial one".
			txMatrF.Text = CStr(0)
		End If
		
		' Every SEL field is reset, so nothing from an earlier call survives.
		With SEL
			.TipoCalculo = CRPDR80.crEnumTipoCalculo.tcCalcMensal
			.CodCargo = ""
			.CodLotacao = ""
			.CodSindicato = ""
			.CodGPS = 0
			.DtInicioIntervalo = ""
			.DtFinalIntervalo = ""
			.IDRescColetiva = ""
			.IDFeriasMassa = ""
			.FeriasCoeltivas = False
			.Tem13Sal = False
			.TemAbono = False
			.MatrFinal = 0
			.MatrInicial = 0
		End With
		
		If frFerias.Enabled And chkFerData.Value = CheckBoxConstants.vbChecked Then
			SEL.TipoCalculo = CRPDR80.crEnumTipoCalculo.tcFerias
			
			If Not IsDate6(txeDataIniFer.Text) Then
				oErr.CR_Msg(22, 16, "Crítica")
				txeDataIniFer.SetFocus()
				Exit Function
			End If
			
			If Not IsDate6(txeDataFimFer.Text) Then
				oErr.CR_Msg(22, 16, "Crítica")
				txeDataFimFer.SetFocus()
				Exit Function
			End If
			
			' DateDiff6("d", a, b) is negative when b is earlier than a, so the start date must
			' satisfy PC_dDtIniVigOrig <= start <= PC_dDtFimVigOrig; a start one day after the end
			' of the validity period gives -1 and is rejected.
			If DateDiff6("d", PC_dDtIniVigOrig, txeDataIniFer.Text, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Or DateDiff6("d", txeDataIniFer.Text, PC_dDtFimVigOrig, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
				MsgBox6("Data argumento não pode estar fora dos limites de vigência da Folha", vbCritical, "Critica")
				txeDataIniFer.SetFocus()
				Exit Function
			End If
			
			If DateDiff6("d", txeDataFimFer.Text, PC_dDtFimVigOrig, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Or DateDiff6("d", PC_dDtIniVigOrig, txeDataFimFer.Text, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
				MsgBox6("Data argumento não pode estar fora dos limites de vigência da Folha", vbCritical, "Critica")
				txeDataFimFer.SetFocus()
				Exit Function
			End If
			
			' Equal start and end dates give 0 and pass.
			If DateDiff6("d", txeDataIniFer.Text, txeDataFimFer.Text, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
				MsgBox6("A data de início do intervalo deve ser inferior à data final!", vbCritical, "Critica")
				txeDataFimFer.SetFocus()
				Exit Function
			End If
			
			SEL.DtInicioIntervalo = txeDataIniFer.Text & ""
			SEL.DtFinalIntervalo = txeDataFimFer.Text & ""
		End If
		
		If frFerias.Enabled Then
			' Copied whenever the vacation frame is enabled, even if the date checkbox is off.
			SEL.IDFeriasMassa = txFeriasMassa.Text
		End If
		
		If frRescisao.Enabled And chkResData.Value = CheckBoxConstants.vbChecked Then
			' Runs after the vacation block, so when both date boxes are checked the type and
			' interval end up with the termination values.
			SEL.TipoCalculo = CRPDR80.crEnumTipoCalculo.tcRescisao
			
			If Not IsDate6(txeDataIniRsc.Text) Then
				oErr.CR_Msg(22, 16, "Crítica")
				txeDataIniRsc.SetFocus()
				Exit Function
			End If
			
			If Not IsDate6(txeDataFimRsc.Text) Then
				oErr.CR_Msg(22, 16, "Crítica")
				txeDataFimRsc.SetFocus()
				Exit Function
			End If
			
			If DateDiff6("d", PC_dDtIniVigOrig, txeDataIniRsc.Text, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Or DateDiff6("d", txeDataIniRsc.Text, PC_dDtFimVigOrig, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
				MsgBox6("Data argumento não pode estar fora dos limites de vigência da Folha", vbCritical, "Critica")
				txeDataIniRsc.SetFocus()
				Exit Function
			End If
			
			If DateDiff6("d", txeDataFimRsc.Text, PC_dDtFimVigOrig, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Or DateDiff6("d", PC_dDtIniVigOrig, txeDataFimRsc.Text, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
				MsgBox6("Data argumento não pode estar fora dos limites de vigência da Folha", vbCritical, "Critica")
				txeDataFimRsc.SetFocus()
				Exit Function
			End If
			
			If DateDiff6("d", txeDataIniRsc.Text, txeDataFimRsc.Text, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
				MsgBox6("A data de início do intervalo deve ser inferior à data final!", vbCritical, "Critica")
				txeDataFimRsc.SetFocus()
				Exit Function
			End If
			
			SEL.DtInicioIntervalo = txeDataIniRsc.Text & ""
			SEL.DtFinalIntervalo = txeDataFimRsc.Text & ""
		End If
		
		If frRescisao.Enabled Then
			SEL.IDRescColetiva = txExclColet.Text
		End If
		
		If frFerCol.Enabled Then
			' Runs last, so an enabled collective-vacation frame overrides the type and interval
			' set above; its restriction dates are optional but must be given together, and they
			' are not checked against the validity period.
			SEL.TipoCalculo = CRPDR80.crEnumTipoCalculo.tcFerias
			SEL.FeriasCoeltivas = True
			SEL.Tem13Sal = chk13Sal.Value = CheckBoxConstants.vbChecked
			SEL.TemAbono = chkAbono.Value = CheckBoxConstants.vbChecked
			
			If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataIniRestr) <> "" Then
				If Not IsDate6(txeDataIniRestr.Text) Then
					oErr.CR_Msg(22, 16, "Crítica")
					txeDataIniRestr.SetFocus()
					Exit Function
				End If
			End If
			
			If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataFimRestr) <> "" Then
				If Not IsDate6(txeDataFimRestr.Text) Then
					oErr.CR_Msg(22, 16, "Crítica")
					txeDataFimRestr.SetFocus()
					Exit Function
				End If
			End If
			
			If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataIniRestr) <> "" And CRLib80.CRBiblioteca.GetTextBoxValue(txeDataFimRestr) = "" Then
				oErr.CR_Msg(22, 16, "Crítica")
				txeDataFimRestr.SetFocus()
				Exit Function
			End If
			
			If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataIniRestr) = "" And CRLib80.CRBiblioteca.GetTextBoxValue(txeDataFimRestr) <> "" Then
				oErr.CR_Msg(22, 16, "Crítica")
				txeDataIniRestr.SetFocus()
				Exit Function
			End If
			
			If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataIniRestr) <> "" Then
				
				If DateDiff6("d", txeDataIniRestr.Text, txeDataFimRestr.Text, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
					MsgBox6("A data de início do intervalo deve ser inferior à data final!", vbCritical, "Critica")
					txeDataFimRestr.SetFocus()
					Exit Function
				End If
				SEL.DtInicioIntervalo = txeDataIniRestr.Text & ""
				SEL.DtFinalIntervalo = txeDataFimRestr.Text & ""
				
			Else
				' A blank restriction also wipes any interval stored by the earlier blocks.
				SEL.DtInicioIntervalo = ""
				SEL.DtFinalIntervalo = ""
				
			End If
		End If
		
		If Trim(txMatrI.Text) = "" Or txMatrI.Text = "0" Then
			' A blank or "0" initial matrícula means no range, and both ends are stored as 0.
			txMatrI.Text = CStr(0)
			txMatrF.Text = CStr(0)
		Else
			' Val compares numerically: initial 150 with final "0" becomes 150..150, while initial
			' 150 with final 100 fails with message 143.
			If Val(txMatrF.Text) = 0 Then
				txMatrF.Text = txMatrI.Text
			End If
			If Val(txMatrF.Text) < Val(txMatrI.Text) Then
				oErr.CR_Msg(143, 16, "Selecão: Matrícula")
				txMatrF.SetFocus()
				' The mouse pointer is restored only on this failure path.
				MousePointer = MousePointerConstants.vbDefault
				Exit Function
			End If
		End If
		
		' With Option Strict Off, the text is converted implicitly to the field's type.
		SEL.MatrInicial = txMatrI.Text
		SEL.MatrFinal = txMatrF.Text
		
		If Trim(txCargo.Text) <> "" Then
			SEL.CodCargo = txCargo.Text
		End If
		
		If Trim(txSind.Text) <> "" Then
			SEL.CodSindicato = txSind.Text
		End If
		
		If Trim(txLotacFinal.Text) = "" And Trim(txLotac.Text) <> "" Then
			' A lone initial lotação is copied to the final one, so "10" becomes "10;10" below; a
			' final one without an initial one is rejected.
			txLotacFinal.Text = txLotac.Text
		End If
		
		If Trim(txLotacFinal.Text) <> "" And Trim(txLotac.Text) = "" Then
			MsgBox6("Informe a lotação inicial!", vbCritical, "Critica")
			txLotac.SetFocus()
			Exit Function
		End If
		
		If Trim(txLotac.Text) <> "" Then
			SEL.CodLotacao = txLotac.Text & ";" & txLotacFinal.Text
		End If
		
		If Trim(txRegional.Text) <> "" And SEL.CodLotacao = "" Then
			' The regional code is used only when no lotação range was given, and is tagged with
			' the "#REG:" prefix.
			SEL.CodLotacao = "#REG:" & txRegional.Text
		End If
		
		If Trim(txCodGPS.Text) <> "" Then
			SEL.CodGPS = txCodGPS.Text
		End If
		
		fVerificaParametros = True
	End Function
	
	Private Sub sControleTela(ByVal pHabilita As Boolean)
		' The cancel-operation button is always shown in the opposite state to the calculate
		' buttons.
		SSTab1.Enabled = pHabilita
		
		cmdCalcula.Visible = pHabilita
		cmdCancelaCalc.Visible = pHabilita
		cmdVerifTotal.Visible = pHabilita
		cmdCancelaOperacao.Visible = Not pHabilita
	End Sub
	
	Private Sub cbFilial_Click() Handles cbFilial.Click
		' "TODAS" clears the branch flag, so the matrícula range is disabled below.
		If cbFilial.Text = "TODAS" Then
			liNroFilial = 0
			lfFilMat = 0
			cmdCancela_Click()
		Else
			If cbFilial.ListIndex = -1 Then
				liNroFilial = -1
			Else
				liNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
			End If
			cmdCancela_Click()
			' Set after cmdCancela_Click, because that routine zeroes lfFilMat.
			lfFilMat = -1
			SSTab2.Enabled = True
			cbTpPess.Enabled = True
			txMatrI.Enabled = True
			txMatrF.Enabled = True
			cmdPlist(3).Enabled = True
			cmdPlist(4).Enabled = True
		End If
		
		'trata matricula
		If lfPesMat And lfFilMat Then
			' Enabled only when both the branch flag and the person-type flag are -1.
			txMatrI.Enabled = True
			txMatrF.Enabled = True
		Else
			txMatrI.Enabled = False
			txMatrF.Enabled = False
			cmdPlist(3).Enabled = False
			cmdPlist(4).Enabled = False
		End If
		
		' Focus moves to the initial matrícula only when the range is usable.
		If txMatrI.Enabled Then txMatrI.SetFocus()
		
		
	End Sub
	
	Private Sub cbTpPess_Click() Handles cbTpPess.Click
		Dim Texto As String
		Dim iPos As Short
		
		Texto = cbTpPess.Text
		' The person-type code is the text before the first dash, so "01-Employees" gives "01".
		iPos = CShort(InStr(Texto, "-"))
		
		If iPos = 0 Then
			lfPesMat = 0
			lsCdAgrMatr = ""
			lsTpPessoa = ""
			liCadNorRed = -1
		Else
			' A different person type clears any matrículas already listed.
			If lsTpPessoa <> VB.Left(Texto, iPos - 1) Then lstMatriculas.Items.Clear()
			
			lsTpPessoa = VB.Left(Texto, iPos - 1)
			' iPos is reused to hold the return value; lsCdAgrMatr is passed along with the type.
			iPos = oFAD.CR_fGetAgrupMatricula(lsTpPessoa, lsCdAgrMatr)
			
			lfPesMat = -1
		End If
		
		'trata matricula
		If lfPesMat And lfFilMat Then
			txMatrI.Enabled = True
			txMatrF.Enabled = True
			cmdPlist(3).Enabled = True
			cmdPlist(4).Enabled = True
			cmdPlist(10).Enabled = True
		Else
			txMatrI.Enabled = False
			txMatrF.Enabled = False
			cmdPlist(3).Enabled = False
			cmdPlist(4).Enabled = False
			lstMatriculas.Items.Clear()
			cmdPlist(10).Enabled = False
		End If
		
		' Updated on every click, and left empty when the text has no dash.
		PC_sTipoPessoa = lsTpPessoa
	End Sub
	
	Private Sub chkFerData_Click() Handles chkFerData.Click
		If chkFerData.Value = CheckBoxConstants.vbChecked Then
			txeDataIniFer.Enabled = True
			txeDataFimFer.Enabled = True
			txeDataIniFer.SetFocus()
		Else
			' Unchecking clears the mask and the text, so stale dates cannot reach the later
			' validation.
			txeDataIniFer.Mask = ""
			txeDataIniFer.Text = ""
			txeDataIniFer.Enabled = False
			txeDataFimFer.Mask = ""
			txeDataFimFer.Text = ""
			txeDataFimFer.Enabled = False
		End If
	End Sub
	
	Private Sub chkResData_Click() Handles chkResData.Click
		If chkResData.Value = CheckBoxConstants.vbChecked Then
			txeDataIniRsc.Enabled = True
			txeDataFimRsc.Enabled = True
			txeDataIniRsc.SetFocus()
		Else
			' Mirrors the vacation checkbox for the termination date fields.
			txeDataIniRsc.Enabled = False
			txeDataIniRsc.Mask = ""
			txeDataIniRsc.Text = ""
			txeDataFimRsc.Enabled = False
			txeDataFimRsc.Mask = ""
			txeDataFimRsc.Text = ""
		End If
	End Sub
	
	Private Sub sDisparaOperacao(ByVal pMsg As String)
10000:	On Error GoTo TrataErro
		
		Dim lsComando, lsPathExe As String
		
		lsComando = ""
		lsPathExe = ""
10010:	lfNaoPodeFechar = True
10015:	lfCancela = False
		
10020:	oPDRControle.SetControle(oPDRInterface)
		
10025:	If Not HSIS.CustomID = "CST0004" Then
			sOcupaTempo()
		End If
		
10030:	lsComando = "\" & HConexLoginAtivo.FonteDados & " \" & HConexLoginAtivo.NroEstacao & " \" & HConexLoginAtivo.UserID
		' Each argument is preceded by a backslash, and the company code is joined directly to
		' "CTR_77" with no separator.
		lsComando = lsComando & " \" & HConexLoginAtivo.UsrNivel & " \" & HSIS.CodEmpresa & "CTR_77"
		
		lsPathExe = "BIN\CtrPdr80.exe"
		
		' The executable path is relative to HSIS.DiretorioRoot.
		Dim loProc As System.Diagnostics.Process = System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo(HSIS.DiretorioRoot & lsPathExe) With {
			.WindowStyle = System.Diagnostics.ProcessWindowStyle.Normal,
			.UseShellExecute = False,
			.Arguments = lsComando})
		Dim hwnd As Integer = loProc.Handle
		' The process is not waited on; it is disposed at once and Timer1 takes over.
		loProc.Dispose()
		
10035:	sControleTela(False)
		
10040:	liContTempo = Slider1.Value
		
10045:	CR77LibSysTray.AddIconToTray(MDILantalia.NotifyIcon1, "Inicializando Operação de cálculo")
		
10050:	Timer1.Enabled = True
10055:	oAudit.CR_Registra(pMsg)
10060:	sMensRetorno = pMsg
10065:	Exit Sub
		
TrataErro: 
10075:	oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Chamada do Cálculo Lin.:   " & Erl(), 0)
10080:	sControleTela(True)
10085:	lfNaoPodeFechar = False
10090:	Timer1.Enabled = False
	End Sub
	
	Private Sub cmdCancela_Click() Handles cmdCancela.Click
		' Clears every filter and the matrícula range, and locks the tabs and person-type combo
		' until a branch is chosen again.
		txLotac.Text = ""
		txLotacFinal.Text = ""
		txCargo.Text = ""
		txRegional.Text = ""
		txSind.Text = ""
		lblCargo.Caption = ""
		lblRegional.Caption = ""
		lblSind.Caption = ""
		txCodGPS.Text = ""
		lblCdGrps.Caption = ""
		txMatrI.Text = ""
		txMatrF.Text = ""
		lfSetMatr = 0
		lfFilMat = 0
		SSTab2.Tab = 0
		SSTab2.Enabled = False
		cbTpPess.Enabled = False
		lstMatriculas.Items.Clear()
		cmdPlist(3).Enabled = False
		cmdPlist(4).Enabled = False
		
		' The vacation and termination fields are reset only when their frames are enabled.
		If frFerCol.Enabled Then
			chkAbono.Value = CheckBoxConstants.vbUnchecked
			chk13Sal.Value = CheckBoxConstants.vbUnchecked
		End If
		
		If frFerias.Enabled Then
			chkFerData.Value = CheckBoxConstants.vbUnchecked
			txFeriasMassa.Text = ""
		End If
		
		If frRescisao.Enabled Then
			chkResData.Value = CheckBoxConstants.vbUnchecked
			txExclColet.Text = ""
		End If
	End Sub
	
	Private Sub cmdCancelaOperacao_Click() Handles cmdCancelaOperacao.Click
		lfCancela = True
		' Status 2 is recorded for this station through the same controller used at launch.
		oPDRControle.SetStatus(HSIS.NroEstacao, 2)
		sResposta(True)
		ProgresBar.Value = 0
		GlobalBar.Value = 0
		lblProcesso.Caption = "Empresas"
		
		' Lets the form repaint the reset bars before the handler returns.
		DoEvents6()
	End Sub
	
	Private Sub cmdDesmEmpTodos_Click() Handles cmdDesmEmpTodos.Click
		Dim I As Short
		
		' Unchecks every company in the list, running from index 0 to ListCount - 1.
		For I = 0 To lstEmpresa.ListCount - 1
			lstEmpresa.Selected(I) = False
		Next I
	End Sub
End Class
