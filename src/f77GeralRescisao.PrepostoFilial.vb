' When an entry is clicked in cbFilial, sets iNroFilial and fills the three preposto text boxes
' with values from CR77Lib.oFAD.CR_fGetParamGEF. Each box is filled by up to three lookups, and
' the first non-blank value wins: a parameter for the chosen branch, then two company-level ones.
#Region "Imports"
Imports VB = Microsoft.VisualBasic

#End Region

Partial Friend Class f77GeralRescisao
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' With no selection (ListIndex -1), iNroFilial is -1, and that -1 is still passed to the
    ''' branch-level lookups below.
    ''' </summary>
    Private Sub cbFilial_Click() Handles cbFilial.Click
        Dim sParamVal As String = ""

        If cbFilial.ListIndex = -1 Then
            iNroFilial = -1
        Else
            iNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
        End If

        If cbFilial.ListIndex = -1 Then
            iNroFilial = -1
        Else
            iNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
        End If

        sParamVal = ""
        ' sParamVal is passed to the call and carries back the result.
        CR77Lib.oFAD.CR_fGetParamGEF(2, CR77LibLogin.HSIS.CodEmpresa, iNroFilial, 43, sParamVal)

        If Trim(sParamVal) = "" Then
            CR77Lib.oFAD.CR_fGetParamGEF(1, CR77LibLogin.HSIS.CodEmpresa, 0, 33, sParamVal)

            ' For these CustomID values, the second lookup's result is discarded, so the third
            ' lookup decides the field.
            If CR77LibLogin.HSIS.CustomID = "CST0038" Or CR77LibLogin.HSIS.CustomID = "CST0033" Or CR77LibLogin.HSIS.CustomID = "CST0019" Or CR77LibLogin.HSIS.CustomID = "CST0046" Then
                sParamVal = ""
            End If
        End If

        ' Trim counts a whitespace-only value as blank. This last result is used even if it is
        ' blank.
        If Trim(sParamVal) = "" Then
            CR77Lib.oFAD.CR_fGetParamGEF(0, CR77LibLogin.HSIS.CodEmpresa, 0, 33, sParamVal)
        End If

        txNomePreposto.Text = sParamVal


        ' The same cascade repeats with parameters 44 and 34. Resetting sParamVal first keeps the
        ' previous field's value from passing the blank test.
        sParamVal = ""
        CR77Lib.oFAD.CR_fGetParamGEF(2, CR77LibLogin.HSIS.CodEmpresa, iNroFilial, 44, sParamVal)

        If Trim(sParamVal) = "" Then
            CR77Lib.oFAD.CR_fGetParamGEF(1, CR77LibLogin.HSIS.CodEmpresa, 0, 34, sParamVal)

            If CR77LibLogin.HSIS.CustomID = "CST0038" Or CR77LibLogin.HSIS.CustomID = "CST0033" Or CR77LibLogin.HSIS.CustomID = "CST0019" Or CR77LibLogin.HSIS.CustomID = "CST0046" Then
                sParamVal = ""
            End If
        End If

        If Trim(sParamVal) = "" Then
            CR77Lib.oFAD.CR_fGetParamGEF(0, CR77LibLogin.HSIS.CodEmpresa, 0, 34, sParamVal)
        End If

        txRGPreposto.Text = sParamVal


        sParamVal = ""
        CR77Lib.oFAD.CR_fGetParamGEF(2, CR77LibLogin.HSIS.CodEmpresa, iNroFilial, 45, sParamVal)

        If Trim(sParamVal) = "" Then
            CR77Lib.oFAD.CR_fGetParamGEF(1, CR77LibLogin.HSIS.CodEmpresa, 0, 35, sParamVal)

            If CR77LibLogin.HSIS.CustomID = "CST0038" Or CR77LibLogin.HSIS.CustomID = "CST0033" Or CR77LibLogin.HSIS.CustomID = "CST0019" Or CR77LibLogin.HSIS.CustomID = "CST0046" Then
                sParamVal = ""
            End If
        End If

        If Trim(sParamVal) = "" Then
            CR77Lib.oFAD.CR_fGetParamGEF(0, CR77LibLogin.HSIS.CodEmpresa, 0, 35, sParamVal)
        End If


        txCargoPreposto.Text = sParamVal
    End Sub

End Class
