' Passes the indicator code and name to the shared F_REM holder, opens the quote dialog, then
' fills the quote date, value, multiplier and divisor fields from what the dialog left in F_REM. A
' second handler clears every selection in the person-type list.
Partial Friend Class f76ResumosImpNew2
    Inherits VBLibrary.VB6Form

    Private Sub cmdCotacao_Click() Handles cmdCotacao.Click

        F_REM.F_ratCodIndic = txCodIndic.Text
        F_REM.F_ratNomeIndic = txNomeIndic.Text

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' The dialog reads F_ratCodIndic and F_ratNomeIndic, so those must be set before this
        ' call.
        f76Cotacao.Show(1, Nothing)
        VBLibrary.VB6Methods.DoEvents6()

        ' An empty F_DataCotacao means no quote came back, so all four fields are blanked.
        If F_REM.F_DataCotacao <> "" Then

            txeDataCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_DataCotacao, "dd/mm/yyyy", 0, 0)
            txValorCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_ValorCotacao, "#,###,##0.00", 0, 0)
            txMultiplCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_MultCotacao, "#,###,##0.00", 0, 0)
            txDivisCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_DivCotacao, "#,###,##0.00", 0, 0)

        Else

            txeDataCotac.Text = ""
            txValorCotac.Text = ""
            txMultiplCotac.Text = ""
            txDivisCotac.Text = ""

        End If
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub
    Private Sub cmdDesTodos_Click() Handles cmdDesTodos.Click
        Dim i As Short
        ' On an empty list the upper bound is -1, so the loop does not run.
        For i = 0 To Me.lstTipoPessoa.Items.Count - 1
            Me.lstTipoPessoa.SetSelected(i, False)
        Next i
    End Sub
End Class
