' Dialog that asks for a start date, preloaded from F_REM.F_dPLDataIni, and reports through
' F_REM.P_CodRetorno when it unloads. OK unloads only with a valid date; Cancel, or any close with
' unload mode other than 1, sets the cancel flag first.
Option Strict Off
Option Explicit On

Partial Friend Class f76ConfExclRub
	Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Holds True (-1) or 0; Form_Unload reads nonzero as cancelled.
    ''' </summary>
    Dim lfCancela As Short

    Private Sub cmdCancela_Click() Handles cmdCancela.Click

        ' Set before unloading so Form_Unload returns 0 and keeps the stored date.
        lfCancela = True

        VBLibrary.VB6Methods.Unload6(Me)

    End Sub

    Private Sub cmdOK_Click() Handles cmdOK.Click

        If Not VBLibrary.VB6Methods.IsDate6(txDtIni.Text) Then
            ' Invalid date keeps the dialog open and nothing is returned.
            CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
            txDtIni.SetFocus()
            Exit Sub
        End If

        '--- Destrói Form ---
        VBLibrary.VB6Methods.Unload6(Me)

    End Sub

    '******************************************************************************************
    '--- Carga do Form
    '******************************************************************************************
    Private Sub Form_Load() Handles MyBase.Load

        'Modify form Icon
        Dim f76Form As VBLibrary.VB6Form

        f76Form = Me

        CR77Lib.setaHelpContextID(f76Form)
        Me.Icon = CR77LibView.FMDI.Icon
        lfCancela = 0

        txDtIni.Text = F_REM.F_dPLDataIni

    End Sub

    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload

        If UnloadMode <> 1 Then
            lfCancela = True
        End If

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next

        ' Cancelled gives 0; confirmed gives -1 and copies the typed date back.
        If lfCancela Then
            F_REM.P_CodRetorno = 0
        Else
            F_REM.P_CodRetorno = -1
            F_REM.F_dPLDataIni = txDtIni.Text
        End If

    End Sub

    Private Sub txDtIni_GotFocus() Handles txDtIni.GotFocus

        txDtIni.Mask = "##/##/####"

    End Sub

End Class
