Option Strict Off
Option Explicit On

Partial Class f77LicPremioProgrEdita

    ''' <summary>
    ''' "Inclui Próxima": depois de salvar (ou desistir de) uma programação, limpa a tela para
    ''' incluir a licença prêmio de outro colaborador, como o cancelamento em modo de inclusão.
    ''' </summary>
    Private Sub cmdIncProx_Click() Handles cmdIncProx.Click
        ' Without include privilege nothing happens, not even the unsaved-changes prompt.
        If Not CR77Lib.CR_f76ChecaUsrPriv(F_REM.F_Priv.LicProgr, CRSegMgr80.crEnumPrivilegios.crRDB_PrivInclui, 0) Then
            Exit Sub
        End If
        ' Pending changes: Yes saves them first; No drops them.
        If lfModoEdicao <> 0 And lfVerif = 1 Then
            If CR77Lib.oErr.CR_Msg(1, 36, "Aviso") = MsgBoxResult.Yes Then
                Call sOperacao(4)
                ' A save that was refused keeps the screen for correction.
                If lfVerif = 1 Then Exit Sub
            End If
        End If
        lfLoading = True
        F_REM.F_plpModoAbre = 0
        Call sMontaGrid(grCot)
        iRowSelCount = 0
        lfModoEdicao = 1
        lfVerif = 0
        fraEdicao.Enabled = False
        Call sMostraTela(1)
        lfLoading = False
    End Sub

End Class
