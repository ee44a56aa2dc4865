' Handles the key and change events of four masked date fields: start of use, end of use, payment
' and return. Pressing Enter on the end date derives the return date, the payment date and the day
' count from the start and end dates. F2 (key code 113) in any of these fields opens a calendar
' picker, and Enter shows the weekday in a label beside the field. The change handlers share the
' form flags lfLoading, lfModoEdicao and lfVerif, reset the toolbar and disable the second tab.
' Changing the start date clears the other three dates, so the start date must be entered before
' the end date. sMontaGrid builds the header row of a seven-column grid.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods
Partial Class f77FeriasProgrEdita
	Inherits VBLibrary.VB6Form

	Private Sub txeDtFimUsu_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txeDtFimUsu.KeyDown
        'ACERTA DATA RETORNO
        Dim lsDate As String = ""
		If keycode = 13 Then
			If IsDate6(txeDtFimUsu.FormattedText) Then
				' The return date is the day after the end date, so an end of 10/03 gives a return
				' of 11/03. An invalid end date beeps twice and stops before the payment date and
				' the labels are touched.
				txeDtRet.Text = DateAdd6("d", 1, txeDtFimUsu.FormattedText)
			Else
				Beep()
				Beep()
				Exit Sub
			End If
			'ACERTA DATA PAGTO
			If IsDate6(txeDtIniUsu.FormattedText) Then
                ' For this custom ID the offset depends on the start weekday, where DayOfWeek
                ' counts from Sunday as 0. A Saturday (6) start gives 7+3=10 and a Sunday (0)
                ' start gives 7-3=4. Both land on a Wednesday, so the payment always falls on a
                ' Wednesday between 4 and 10 days before the start.
                If CR77LibLogin.HSIS.CustomID = "CST0065" Then
                    Dim QuantidadeDiferencaDePagamento As Short = 0
                    Dim DiaSemana As Short = CShort(CDate(txeDtIniUsu.FormattedText).DayOfWeek)
                    If DiaSemana >= 3 Then
                        QuantidadeDiferencaDePagamento = 7 + (DiaSemana - 3)
                    Else
                        QuantidadeDiferencaDePagamento = 7 - (3 - DiaSemana)
                    End If
                    txeDtPagto.Text = DateAdd6("d", (QuantidadeDiferencaDePagamento * -1), txeDtIniUsu.FormattedText)
                Else
                    ' Every other custom ID moves the payment back by liDiasAntes days from the
                    ' start.
                    txeDtPagto.Text = DateAdd6("d", (liDiasAntes * -1), txeDtIniUsu.FormattedText)
                End If
            Else
                ' Without a valid start date the handler returns here, so the day count and the
                ' weekday labels are not refreshed.
                Exit Sub
            End If
		' A count the user already typed is kept, and only an empty or "0" count is recomputed.
		' Start 01/03 and end 30/03 give 29, because the end day itself is not counted.
		If Trim(txDias.Text) = "" Or Trim(txDias.Text) = "0" Then
			txDias.Text = CStr(DateDiff6("d", txeDtIniUsu.FormattedText, txeDtFimUsu.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
		End If
		End If
        'CALENDARIO
        If keycode = 113 Then
            ' The picker opens on the current date, or on an empty string when the field holds no
            ' valid date.
            If Not IsDate6(txeDtFimUsu.FormattedText) Then
                lsDate = ""
            Else
                lsDate = txeDtFimUsu.FormattedText
            End If
            txeDtFimUsu.Text = CR77Lib.oCalend.CR_GetData(lsDate)
        End If
        'mostra dias da semana
        lblDiaSemPag.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txeDtPagto.FormattedText, CR77Lib.PP.lCodPess)
        ' These two labels are refreshed on every key down in the end field, not only on Enter.
        lblDiaSemRet.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txeDtRet.FormattedText, CR77Lib.PP.lCodPess)
    End Sub

    Private Sub txeDtFimUsu_KeyPress(ByRef KeyAscii As Short) Handles txeDtFimUsu.KeyPress
        If KeyAscii = 13 Then 'ENTER
            ' An invalid date on Enter leaves the previous weekday label unchanged.
            If IsDate6(txeDtFimUsu.FormattedText) Then
                lblDiaSemFim.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txeDtFimUsu.FormattedText, CR77Lib.PP.lCodPess)
            End If
        End If
    End Sub
    Private Sub txeDtIniUsu_Change() Handles txeDtIniUsu.Change
        ' While the form is loading, the reset is skipped. Edit mode is set to 2 only when it is
        ' 0, so an existing mode is kept.
        If Not lfLoading Then
            If lfModoEdicao = 0 Then
                lfModoEdicao = 2
            End If
            CRTBAR1.CR_SetBarra("00011")
            txCompet.Caption = ""
            lfVerif = 0
            SSTab1.TabEnabled(1) = False
            ' lfVerif was just set to 0, so after this handler the tab stays disabled.
            If lfVerif = 1 And optPer(0).Value Then
                SSTab1.TabEnabled(1) = True
            End If
            ' The dependent dates are cleared so they are derived again from the new start when
            ' Enter is pressed on the end date.
            txeDtFimUsu.Text = ""
            txeDtPagto.Text = ""
            txeDtRet.Text = ""
        End If
        ' The label is cleared even while loading, whenever the field is empty.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeDtIniUsu) = "" Then
            lblDiaSemIni.Caption = ""
        End If
    End Sub
    Private Sub txeDtIniUsu_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txeDtIniUsu.KeyDown
        Dim lsDate As String = ""
		If keycode = 113 Then
			If Not IsDate6(txeDtIniUsu.FormattedText) Then
				lsDate = ""
			Else
				lsDate = txeDtIniUsu.FormattedText
			End If
			txeDtIniUsu.Text = CR77Lib.oCalend.CR_GetData(lsDate)
		End If
    End Sub
    Private Sub txeDtIniUsu_KeyPress(ByRef KeyAscii As Short) Handles txeDtIniUsu.KeyPress
        If KeyAscii = 13 Then 'ENTER
            If IsDate6(txeDtIniUsu.FormattedText) Then
                lblDiaSemIni.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txeDtIniUsu.FormattedText, CR77Lib.PP.lCodPess)
            End If
        End If
    End Sub

    Private Sub txeDtPagto_Change() Handles txeDtPagto.Change
        If Not lfLoading Then
            If lfModoEdicao = 0 Then
                lfModoEdicao = 2
            End If
            CRTBAR1.CR_SetBarra("00011")
            lfVerif = 0
            SSTab1.TabEnabled(1) = False
            If lfVerif = 1 And optPer(0).Value Then
                SSTab1.TabEnabled(1) = True
            End If
        End If
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeDtPagto) = "" Then
            lblDiaSemPag.Caption = ""
        End If
    End Sub
    Private Sub txeDtPagto_GotFocus() Handles txeDtPagto.GotFocus
        If IsDate6(txeDtPagto.FormattedText) Then
            txeDtPagto.Mask = "##/##/####"
        ElseIf IsDate6(txeDtIniUsu.FormattedText) Then
            ' An empty payment date defaults on focus to two days before a valid start, so 10/03
            ' gives 08/03. The mask is reapplied in every branch.
            txeDtPagto.Text = DateAdd6("d", -2, txeDtIniUsu.FormattedText)
            txeDtPagto.Mask = "##/##/####"
        Else
            txeDtPagto.Mask = "##/##/####"
        End If
    End Sub
    Private Sub txeDtPagto_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txeDtPagto.KeyDown
        Dim lsDate As String = ""
		If keycode = 113 Then
			' The mask is removed before the picker result is assigned, and GotFocus restores it.
			txeDtPagto.Mask = ""
			If Not IsDate6(txeDtPagto.FormattedText) Then
				lsDate = ""
			Else
				lsDate = txeDtPagto.FormattedText
			End If
			txeDtPagto.Text = CR77Lib.oCalend.CR_GetData(lsDate)
		End If
    End Sub
    Private Sub txeDtPagto_KeyPress(ByRef KeyAscii As Short) Handles txeDtPagto.KeyPress
        If KeyAscii = 13 Then 'ENTER
            If IsDate6(txeDtPagto.FormattedText) Then
                lblDiaSemPag.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txeDtPagto.FormattedText, CR77Lib.PP.lCodPess)
            End If
        End If
    End Sub

    Private Sub txeDtRet_Change() Handles txeDtRet.Change
        If Not lfLoading Then
            If lfModoEdicao = 0 Then
                lfModoEdicao = 2
            End If
            CRTBAR1.CR_SetBarra("00011")
            lfVerif = 0
            SSTab1.TabEnabled(1) = False
            If lfVerif = 1 And optPer(0).Value Then
                SSTab1.TabEnabled(1) = True
            End If
        End If
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeDtRet) = "" Then
            lblDiaSemRet.Caption = ""
        End If
        ' This runs even during loading. For CST0097 the end-of-stability date is the return date
        ' plus txDias days, so 11/03 plus 30 gives 10/04. An empty count makes Val return 0.
        Select Case CR77LibLogin.HSIS.CustomID
            Case "CST0097"
                If IsDate6(txeDtRet.FormattedText) Then
                    mskDataFimEstabilidade.Text = Format6(DateAdd6("d", Val(txDias.Text & ""), txeDtRet.FormattedText), "dd/mm/yyyy", 0, 0)
                Else
                    mskDataFimEstabilidade.Text = ""
                End If
        End Select
    End Sub
    Private Sub txeDtRet_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txeDtRet.KeyDown
        Dim lsDate As String = ""
		If keycode = 113 Then
			If Not IsDate6(txeDtRet.FormattedText) Then
				lsDate = ""
			Else
				lsDate = txeDtRet.FormattedText
			End If
			txeDtRet.Text = CR77Lib.oCalend.CR_GetData(lsDate)
		End If
	End Sub
	
	Private Sub txeDtRet_KeyPress(ByRef KeyAscii As Short) Handles txeDtRet.KeyPress
        If KeyAscii = 13 Then 'ENTER
            If IsDate6(txeDtRet.FormattedText) Then
                lblDiaSemRet.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txeDtRet.FormattedText, CR77Lib.PP.lCodPess)
            End If
        End If
	End Sub
	''' <summary>
	''' Row 0 holds the headers of the 7×7 grid. Column 5 has zero width, so its "x" header is
	''' hidden. Fixed alignment is set for columns 0 to 5 but not for column 6.
	''' </summary>
	Public Sub sMontaGrid(ByRef pObj As VBLibrary.VB6MSFlexGrid)
        pObj.Rows = 7
        pObj.Cols = 7
        pObj.ColWidth(0) = 850
        pObj.ColWidth(1) = 1250
        pObj.ColWidth(2) = 1250
        pObj.ColWidth(3) = 750
        pObj.ColWidth(4) = 3495
        pObj.ColWidth(5) = 0
        pObj.ColWidth(6) = 500
        pObj.FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        pObj.FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        pObj.FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        pObj.FixedAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        pObj.FixedAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        pObj.FixedAlignment(5) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        pObj.Row = 0
        pObj.Col = 0
        pObj.Text = "Selecionar"
        pObj.Col = 1
        pObj.Text = "Período Inicial"
        pObj.Col = 2
        pObj.Text = "Período Final"
        pObj.Col = 3
        pObj.Text = "Avos"
        pObj.Col = 4
        pObj.Text = "Status"
        pObj.Col = 5
        pObj.Text = "x"
        pObj.Col = 6
        pObj.Text = "Dias"
    End Sub
End Class
