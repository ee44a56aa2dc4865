Option Strict Off
Option Explicit On

Partial Friend Class F77AtivExecuta

    ''' <summary>
    ''' Toolbar (joined by AddHandler in New): INCLUI opens the panel for a new activity of the
    ''' month, EDITA the one selected, EXCLUI deletes it, SALVA writes it (CAD_ATIV_EXEC) with a
    ''' history line (CAD_ATIV_EXEC_LOG), CANCELA closes the panel and IMPRIME prints the month.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button)
        ' oExec is built fresh for each EXCLUI or SALVA click, filled from the login session and
        ' the form, then handed to oCadAtivExecuta.
        Dim oExec As o77AtivExecuta
        Dim sCompet As String

        On Error GoTo L1

        ' The competence is read once, before the Select, so EXCLUI, SALVA and IMPRIME all use
        ' what txeCompet shows at click time.
        sCompet = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)

            Case "INCLUI"
                ' Actions that change data or print check the matching privilege first and return
                ' quietly when it is denied. SAI and CANCELA check nothing.
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivIncluir, 0) Then Exit Sub
                sLimpaTela()
                fInclusao = True
                ' fLoading is True only while TxCompetencia is copied from txeCompet.
                fLoading = True
                TxCompetencia.Text = txeCompet.Text
                fLoading = False
                txDataRealizacao.Enabled = False
                ChkAtivRealizada.Enabled = True
                cmdPlist.Enabled = True
                Frame2.Visible = True
                grGrid.Enabled = False
                ' Edit mode gets its own bar pattern. sFechaEdicao restores "1222201".
                CRTBAR1.CR_SetBarra("2222101")

            Case "EDITA"
                ' With iCodigo at zero or below, EDITA and EXCLUI return even before the privilege
                ' check.
                If iCodigo <= 0 Then Exit Sub
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAlterar, 0) Then Exit Sub
                ' EDITA fills the panel through the grid double-click handler. fInclusao is not
                ' set here, so SALVA updates unless INCLUI ran.
                grGrid_DblClick()
                CRTBAR1.CR_SetBarra("2222101")

            Case "EXCLUI"
                If iCodigo <= 0 Then Exit Sub
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExcluir, 0) Then Exit Sub
                ' Only a Yes answer continues. Any other answer leaves the record and the screen
                ' unchanged.
                If CR77Lib.oErr.CR_Msg(12, 292, "Exclusão") <> MsgBoxResult.Yes Then Exit Sub
                oExec = New o77AtivExecuta
                With oExec
                    .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                    .Competencia = sCompet
                    .TipoControle = pTipoControle
                    .CodAtividade = CStr(iCodigo)
                End With
                oCadAtivExecuta.Exclui(oExec)
                oAudit.CR_Registra("Controle de Atividades/Exclui/Ativ.: " & iCodigo & " Compet.: " & sCompet)
                sFechaEdicao()

            Case "SALVA"
                ' Checks run in this order: activity code, expected date, then the done date only
                ' when the box is checked. Each failure shows a message, focuses the field and
                ' exits before the hourglass is set.
                If Trim(txcodAtividadeReal.Text) = "" Then
                    CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
                    cmdPlist.SetFocus()
                    Exit Sub
                End If
                If Not VBLibrary.VB6Methods.IsDate6(TxDataPrevista.FormattedText) Then
                    CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                    TxDataPrevista.SetFocus()
                    Exit Sub
                End If
                If ChkAtivRealizada.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked And Not VBLibrary.VB6Methods.IsDate6(txDataRealizacao.FormattedText) Then
                    CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                    txDataRealizacao.SetFocus()
                    Exit Sub
                End If
                MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                oExec = New o77AtivExecuta
                With oExec
                    .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                    .Competencia = sCompet
                    .TipoControle = pTipoControle
                    .CodAtividade = Trim(txcodAtividadeReal.Text)
                    .DataPrevista = TxDataPrevista.FormattedText
                    ' An invalid done date is stored as empty text. Because of the check above,
                    ' that can happen only when the box is unchecked.
                    .DataRealizacao = If(VBLibrary.VB6Methods.IsDate6(txDataRealizacao.FormattedText), txDataRealizacao.FormattedText, "")
                    .AtivRealizada = If(ChkAtivRealizada.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 1, 0)
                    .CodUsuario = CR77LibLogin.HSIS.UsrNome
                    .DataOperacao = VBLibrary.VB6Methods.Format6(Today, "dd/mm/yyyy", 0, 0)
                    .HoraOperacao = VBLibrary.VB6Methods.Format6(Now, "hh:mm:ss", 0, 0)
                End With
                ' fInclusao chooses insert or update. INCLUI sets it and sFechaEdicao clears it.
                If fInclusao Then
                    oCadAtivExecuta.Inclui(oExec)
                Else
                    oCadAtivExecuta.Edita(oExec)
                End If
                ' The log is written after either branch, so each save that reaches here adds one
                ' history row.
                oCadAtivExecuta.IncluiLog(oExec)
                oAudit.CR_Registra("Controle de Atividades/" & If(fInclusao, "Inclui", "Edita") & "/Ativ.: " & oExec.CodAtividade & " Compet.: " & sCompet)
                sFechaEdicao()

            Case "CANCELA"
                sFechaEdicao()

            Case "IMPRIME"
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CRSegMgr__Impressão, 0) Then Exit Sub
                MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
                Report1.SelectionFormula = "{CAD_ATIV_EXEC.CodEmpresa} = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "' AND {CAD_ATIV_EXEC.Competencia} = " & Val(sCompet)
                Report1.SetFormula("NomEmpr= '" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 0)
                Report1.SetFormula("DtCompetAux= '" & txeCompet.FormattedText & "'", 1)
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rratex", False, 0)
                ' A False result shows the report's own error code and message. Nothing is raised,
                ' so L1 is not involved.
                If Not Report1.Action(1) Then
                    CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                End If
        End Select

L0:
        ' Every path that set the hourglass ends here, including errors resumed from L1. Early
        ' Exit Sub paths all leave before the hourglass is set.
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        ' When an action raises an error, sFechaEdicao is skipped, so a failed save keeps the
        ' panel open with its data.
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume L0
    End Sub

    ''' <summary>Closes the edit panel, frees the grid and reloads both grids.</summary>
    Private Sub sFechaEdicao()
        sLimpaTela()
        ' This clears fInclusao so the next SALVA after EDITA updates instead of inserting.
        fInclusao = False
        Frame2.Visible = False
        grGrid.Enabled = True
        cmdPlist.Enabled = False
        ' Both grids are reloaded after the panel is cleared and hidden, so saved or deleted rows
        ' show at once.
        sCarregaGrade()
        sCarregaGrade2()
        CRTBAR1.CR_SetBarra("1222201")
    End Sub

End Class
