' Keeps the form's masked date fields (start, end, payment, return) and its day-count fields
' consistent with each other. Pressing Enter in the start field checks that regular days plus
' abono days equal the total, then derives the end, payment and return dates. Pressing Enter in
' the end field derives the return and payment dates and, if empty, the day count. F2 opens a
' calendar picker seeded with the field's current date. Editing the start date clears the derived
' dates so they are rebuilt, and each date's weekday label is refreshed through
' CR_f76GetDiaSemana.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods
Imports CRLib80.CRBiblioteca

Partial Friend Class f76FeriasProgMassa
    Inherits VB6Form
	Dim lsCodAgrupMat As String = ""
	Dim sNomeColab As String = ""
	Dim sMens As String = ""
	Dim lsDtCompetResc As String = ""
	
	Dim oProgFer As New o76FeriasProgramacao
	Dim oParFer As New oParamFerias
	
	Dim oMte As New oMatrExterna

	'Required by the Windows Form Designer

	Private Sub txeDtFimUsu_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txeDtFimUsu.KeyDown
		' Seed for the calendar picker: an empty string when the field holds no valid date,
		' otherwise the field's formatted text.
		Dim liCount As Object = Nothing
		
		' Keycode 13 is Enter. For example, an end on day 20 gives a return on day 21, unless it
		' is shifted to the next working day below.
		If keycode = 13 Then
            If IsDate6(txeDtFimUsu.FormattedText) Then
                txeDtRet.Text = CStr(DateAdd6("d", 1, txeDtFimUsu.FormattedText))

                ' The return date is moved to the next working day unless CustomID is CST0013 or
                ' the DataRetornoPosTerminoFerias option is set.
                If HSIS.CustomID <> "CST0013" AndAlso Not F_Opcoes.DataRetornoPosTerminoFerias Then
                    If oModObj.CR_fGetProxDiaUtil(P_EmpHorar, txeDtRet.FormattedText, PP.lCodPess, DataRetorno) Then
                        txeDtRet.Text = DataRetorno
                    End If
                End If
            Else
                ' An invalid end date only beeps, leaving the other fields and the weekday labels
                ' untouched.
                Beep()
                Beep()
                Exit Sub
            End If
			If IsDate6(txeDtFimUsu.FormattedText) Then
				lblDiaSemFim.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtFimUsu.FormattedText, PP.lCodPess)
			End If
			If IsDate6(txeDtIniUsu.FormattedText) Then
				' The payment date is the start date minus liDiasAntes days, a value shared with
				' the other handlers.
				txeDtPagto.Text = CStr(DateAdd6("d", liDiasAntes * - 1, txeDtIniUsu.FormattedText))
				
				
				' The count is filled only when blank or zero, and it includes both ends: start on
				' day 1 and end on day 30 give 30 days, copied to the total.
				If Trim(txDias.Text) = "" Or Val(txDias.Text) = 0 Then
                    txDias.Text = DateDiff6("d", txeDtIniUsu.FormattedText, txeDtFimUsu.FormattedText) + 1

                    txDiasTotal.Text = txDias.Text
                End If
			Else
				' Without a valid start date, the payment and return weekday labels at the end are
				' not refreshed.
				Exit Sub
			End If
		End If
		
		' Keycode 113 is F2.
		If keycode = 113 Then
			If Not IsDate6(txeDtFimUsu.FormattedText) Then
				liCount = ""
			Else
				liCount = txeDtFimUsu.FormattedText
			End If
            txeDtFimUsu.Text = CStr(oCalend.CR_GetData(liCount))
		End If
		
		' Runs for every key, so these labels are refreshed even when no date changed.
		lblDiaSemPag.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtPagto.FormattedText, PP.lCodPess)
		lblDiaSemRet.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtRet.FormattedText, PP.lCodPess)
		
		
	End Sub
	
	Private Sub txeDtIniUsu_Change() Handles txeDtIniUsu.Change
		' Any edit to the start date, including one written by the F2 picker, clears the derived
		' dates so that Enter recomputes them.
		txeDtFimUsu.Text = ""
		txeDtPagto.Text = ""
		txeDtRet.Text = ""
		If txeDtIniUsu.Text = "" Then
			lblDiaSemIni.Caption = ""
		End If
	End Sub
	
	Private Sub txeDtIniUsu_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txeDtIniUsu.KeyDown
        Dim liCount As Object = Nothing
		
		If keycode = 113 Then
            If Not IsDate6(txeDtIniUsu.FormattedText) Then
                liCount = ""
            Else
                liCount = txeDtIniUsu.FormattedText
            End If
            txeDtIniUsu.Text = CStr(oCalend.CR_GetData(liCount))
		End If
		
		If keycode = 13 Then
			' Blank counts become 0 so that the CDbl and CSng conversions below do not fail on
			' empty text.
			If Trim(txDiasTotal.Text) = "" Then
				txDiasTotal.Text = 0
			End If
			If Trim(txDias.Text) = "" Then
				txDias.Text = 0
			End If
			If Trim(txDiasAbono.Text) = "" Then
				txDiasAbono.Text = 0
			End If
			If chkAbono.Value = 1 Then
				' If abono is checked with no usable value, message 235 is shown and the total is
				' split: a total of 30 gives abono 10.00 and days 20.00.
				If Not IsNumeric6(txDiasAbono.Text) Or Val(txDiasAbono.Text) = 0 Then
					Call oErr.CR_Msg(235, MsgBoxStyle.Information, "Abono Pecuniário")
                    txDiasAbono.Text = Format6(CDbl(txDiasTotal.Text) / 3, "#0.00")
                    txDias.Text = Format6(CDbl(txDiasTotal.Text) - CDbl(txDiasAbono.Text), "#0.00")
                End If
            Else
                txDiasAbono.Text = 0
            End If
            ' A zero total or zero days switches to tab 1 so the user can correct the counts.
            If CSng(txDias.Text) + CSng(txDiasAbono.Text) = 0 Or Val(txDiasTotal.Text) = 0 Then
                MsgBox6("As informações de Dias de Férias estão incorretas!", MsgBoxStyle.Critical, "Crítica")
                SSTab1.Tab = 1
                Exit Sub
            End If
            ' Days plus abono must equal the total exactly, otherwise message 237 is shown.
            If CDbl(txDias.Text) + CDbl(txDiasAbono.Text) <> CDbl(txDiasTotal.Text) Then
                Call oErr.CR_Msg(237, MsgBoxStyle.Information, "Crítica")
                SSTab1.Tab = 1
                Exit Sub
            End If
            If IsDate6(txeDtIniUsu.FormattedText) Then
                ' End = start + days − 1, with fractional days truncated: 20.50 days from day 1
                ' ends on day 20.
                txeDtFimUsu.Text = CStr(DateAdd6("d", Fix(txDias.Text) - 1, txeDtIniUsu.FormattedText))

                ' Payment and return dates are filled only when not already valid. Because the
                ' start-date Change handler clears them, they are recomputed after the start
                ' changes, while later manual edits are kept.
                If Not IsDate6(txeDtPagto.FormattedText) Then
                    txeDtPagto.Text = CStr(DateAdd6("d", liDiasAntes * -1, txeDtIniUsu.FormattedText))
                End If

                If Not IsDate6(txeDtRet.FormattedText) Then
                    txeDtRet.Text = CStr(DateAdd6("d", 1, txeDtFimUsu.FormattedText))

                    If HSIS.CustomID <> "CST0013" AndAlso Not F_Opcoes.DataRetornoPosTerminoFerias Then
                        If oModObj.CR_fGetProxDiaUtil(P_EmpHorar, txeDtRet.FormattedText, PP.lCodPess, DataRetorno) Then
                            txeDtRet.Text = DataRetorno
                        End If
                    End If
                End If

				lblDiaSemPag.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtPagto.FormattedText, PP.lCodPess)
				lblDiaSemRet.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtRet.FormattedText, PP.lCodPess)
				lblDiaSemFim.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtFimUsu.FormattedText, PP.lCodPess)
				lblDiaSemIni.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtIniUsu.FormattedText, PP.lCodPess)
			End If
		End If
	End Sub
	
	Private Sub txeDtPagto_Change() Handles txeDtPagto.Change
		If txeDtPagto.Text = "" Then
			lblDiaSemPag.Caption = ""
		End If
	End Sub
	
	Private Sub txeDtPagto_GotFocus() Handles txeDtPagto.GotFocus
		' The mask is reapplied here because the F2 handler clears it.
		txeDtPagto.Mask = "##/##/####"
        If IsDate6(txeDtIniUsu.FormattedText) Then
            ' Entering the field overwrites any typed payment date with start minus liDiasAntes
            ' whenever the start date is valid.
            txeDtPagto.Text = CStr(DateAdd6("d", liDiasAntes * - 1, txeDtIniUsu.FormattedText))
        End If
	End Sub
	
	Private Sub txeDtPagto_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txeDtPagto.KeyDown
        Dim liCount As Object = Nothing

        If keycode = 113 Then
            ' The mask is cleared before the picker's result is written into the field.
            txeDtPagto.Mask = ""
            If Not IsDate6(txeDtPagto.FormattedText) Then
                liCount = ""
            Else
                liCount = txeDtPagto.FormattedText
            End If
            txeDtPagto.Text = CStr(oCalend.CR_GetData(liCount))
        End If
		
		If keycode = 13 Then
            If IsDate6(txeDtPagto.FormattedText) Then
                lblDiaSemPag.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtPagto.FormattedText, PP.lCodPess)
            End If
        End If
	End Sub
	
	Private Sub txeDtRet_Change() Handles txeDtRet.Change
		' Clears the weekday label when the return field is emptied.
		If GetTextBoxValue(txeDtRet) = "" Then
			lblDiaSemRet.Caption = ""
		End If
	End Sub
	
	Private Sub txeDtRet_GotFocus() Handles txeDtRet.GotFocus
        ' Entering the field recomputes the return date from the end date by the same rule as the
        ' Enter handlers, discarding a manual value.
        If IsDate6(txeDtFimUsu.FormattedText) Then
            txeDtRet.Text = CStr(DateAdd6("d", 1, txeDtFimUsu.FormattedText))

            If HSIS.CustomID <> "CST0013" AndAlso Not F_Opcoes.DataRetornoPosTerminoFerias Then
                If oModObj.CR_fGetProxDiaUtil(P_EmpHorar, txeDtRet.FormattedText, PP.lCodPess, DataRetorno) Then
                    txeDtRet.Text = DataRetorno
                End If
            End If
		End If
	End Sub
	
	Private Sub txeDtRet_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txeDtRet.KeyDown
        Dim liCount As Object = Nothing
		
		If keycode = 113 Then
            If Not IsDate6(txeDtRet.FormattedText) Then
                liCount = ""
            Else
                liCount = txeDtRet.FormattedText
            End If
            txeDtRet.Text = CStr(oCalend.CR_GetData(liCount))

        End If
		
		If keycode = 13 Then
            If IsDate6(txeDtRet.FormattedText) Then
                lblDiaSemRet.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtRet.FormattedText, PP.lCodPess)
            End If
		End If
	End Sub
	
	Private Sub txeDtIniUsu_GotFocus() Handles txeDtIniUsu.GotFocus
		txeDtIniUsu.Mask = "##/##/####"
	End Sub
	
	Private Sub txeDtFimUsu_GotFocus() Handles txeDtFimUsu.GotFocus
		txeDtFimUsu.Mask = "##/##/####"
	End Sub
	
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		Me.InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		cmdPList = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPList_011, cmdPList_006, cmdPList_007, cmdPList_008, cmdPList_009, cmdPList_010})
		optPAQIncompleto = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optPAQIncompleto_001, optPAQIncompleto_000, optPAQIncompleto_002})
		optPer = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optPer_000, optPer_001})
		MyBase.ObjectIsInitializing = False
	End Sub

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Base disposal runs in Finally, even if disposing components throws.
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
#End Region
End Class
