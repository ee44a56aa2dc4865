Option Strict Off
Option Explicit On

Partial Friend Class F77CadAtivCtrl

    ''' <summary>
    ''' Toolbar (joined by AddHandler in New): INCLUI starts a new activity with the next code,
    ''' EDITA loads the one selected, EXCLUI deletes it, SALVA writes it (CAD_ATIV_CTRL) and
    ''' CANCELA drops the edit.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button)
        ' Any error in a toolbar action jumps to L1, where it is shown to the user, then resumes
        ' at L0, so the hourglass set by SALVA is reset even when a save fails.
        On Error GoTo L1

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)

            Case "INCLUI"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivIncluir, 0) Then Exit Sub
                sLimpaTela()
                fInclusao = True
                fLoading = True
                TxCodAtividade.Text = CStr(oCadAtividade.Proximo())
                fLoading = False
                sHabilitaCampos(True)
                grGrid.Enabled = False
                ' Editing mode sets this toolbar pattern, and sFechaEdicao restores "1222200" when
                ' editing ends.
                CRTBAR1.CR_SetBarra("2222100")
                TxDenAtividade.SetFocus()

            Case "EDITA"
                ' An iCodigo of zero or less means no activity is selected, so EDITA and EXCLUI
                ' end quietly.
                If iCodigo <= 0 Then Exit Sub
                sCarregaObjeto()
                fInclusao = False
                sHabilitaCampos(True)
                grGrid.Enabled = False
                CRTBAR1.CR_SetBarra("2222100")

            Case "EXCLUI"
                If iCodigo <= 0 Then Exit Sub
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExcluir, 0) Then Exit Sub
                ' The record is deleted only when the user answers Yes.
                If oErr.CR_Msg(12, 292, "Exclusão") <> MsgBoxResult.Yes Then Exit Sub
                oAtividade = New o77Atividade
                ' Only the code is filled in on the new object before it is passed to Exclui.
                oAtividade.CodAtividade = CStr(iCodigo)
                oCadAtividade.Exclui(oAtividade)
                oAudit.CR_Registra("Cadastro de Atividades/Exclui/Ativ.: " & iCodigo)
                sFechaEdicao()

            Case "SALVA"
                ' The checks run in this order. The first failure shows the message, moves focus
                ' to that field and stops the save, before the hourglass is set.
                If Not VBLibrary.VB6Methods.IsNumeric6(TxCodAtividade.Text) Then
                    oErr.CR_Msg(24, 16, "Crítica")
                    TxCodAtividade.SetFocus()
                    Exit Sub
                End If
                If Trim(TxDenAtividade.Text) = "" Then
                    oErr.CR_Msg(24, 16, "Crítica")
                    TxDenAtividade.SetFocus()
                    Exit Sub
                End If
                ' The day must be numeric and from 1 to 31, so "0" and "32" are rejected and "15"
                ' is accepted.
                If Not VBLibrary.VB6Methods.IsNumeric6(TxDiaPrevistoAtiv.Text) OrElse Val(TxDiaPrevistoAtiv.Text) < 1 OrElse Val(TxDiaPrevistoAtiv.Text) > 31 Then
                    oErr.CR_Msg(24, 16, "Crítica")
                    TxDiaPrevistoAtiv.SetFocus()
                    Exit Sub
                End If
                ' A ListIndex below zero means no entry has been chosen in the list.
                If cbCodAtivMitadex.ListIndex < 0 Then
                    oErr.CR_Msg(24, 16, "Crítica")
                    cbCodAtivMitadex.SetFocus()
                    Exit Sub
                End If
                MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                oAtividade = New o77Atividade
                With oAtividade
                    ' Val then CInt normalise the code text, so "007" is stored as "7".
                    .CodAtividade = CStr(CInt(Val(TxCodAtividade.Text)))
                    .DenAtividade = Trim(TxDenAtividade.Text)
                    .DiaPrevistoAtiv = CShort(Val(TxDiaPrevistoAtiv.Text))
                    ' The value saved is the chosen entry's ItemData, not its displayed text.
                    .CodAtivMitadex = CStr(cbCodAtivMitadex.ItemData(cbCodAtivMitadex.ListIndex))
                    .PesHabilitado = If(ChkPesHabilitado.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 1, 0)
                End With
                ' fInclusao is set to True only by INCLUI and cleared by EDITA and sFechaEdicao,
                ' so it decides whether this is an insert or an update.
                If fInclusao Then
                    oCadAtividade.Inclui(oAtividade)
                Else
                    oCadAtividade.Edita(oAtividade)
                End If
                oAudit.CR_Registra("Cadastro de Atividades/" & If(fInclusao, "Inclui", "Edita") & "/Ativ.: " & oAtividade.CodAtividade)
                ' iCodigo keeps the code just saved, and sFechaEdicao then reloads the grid.
                iCodigo = CShort(oAtividade.CodAtividade)
                sFechaEdicao()

            Case "CANCELA"
                sFechaEdicao()
        End Select

L0:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume L0
    End Sub

    ''' <summary>
    ''' EXCLUI, SALVA and CANCELA all finish here. It clears the screen, locks the fields, leaves
    ''' insert mode, re-enables the grid and reloads it.
    ''' </summary>
    Private Sub sFechaEdicao()
        sLimpaTela()
        sHabilitaCampos(False)
        fInclusao = False
        grGrid.Enabled = True
        sCarregaGrade()
        CRTBAR1.CR_SetBarra("1222200")
    End Sub

    ''' <summary>The fields of the activity (disabled in the designer) open while one is being edited; the code is given by the program.</summary>
    Private Sub sHabilitaCampos(ByVal pHabilita As Boolean)
        TxDenAtividade.Enabled = pHabilita
        TxDiaPrevistoAtiv.Enabled = pHabilita
        cbCodAtivMitadex.Enabled = pHabilita
        ChkPesHabilitado.Enabled = pHabilita
    End Sub

End Class
