' Button handlers for a parameters form. Each handler checks the user's privilege first and
' validates the text boxes, then writes records through the shared oParFer object. Every write
' sets NroParametro, NroOcorPar, Descricao, Valor and Limite, calls Salva or Exclui, and reads
' Retorno, where 0 means success. cmdAtualiza writes the single-value settings in a fixed chain.
' The Inclui, Salva, Cancela and Exclui handler groups maintain the multi-row lists for parameters
' 1, 10 and 17 shown in Grid1, Grid2 and Grid3. These groups share the lfModoEdicao and lfLoading
' flags and refresh their grid through sMontaTela, sMontaTelaJR or sMontaTelaOIT after a
' successful change.
Partial Friend Class f76FeriasParametros
    Inherits VBLibrary.VB6Form

#Region "Windows Form Designer generated code "
#End Region


    Private Sub cmdAtualiza_click() Handles cmdAtualiza.Click
        Dim i, n As Integer

        ' Without the Incluir privilege the handler returns at once, before the cursor or the
        ' button state is touched.
        If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.Incluir, 0) Then
            Exit Sub
        End If

        ' From here on, any runtime error jumps to ErrorHandler, which reports the error and
        ' restores the cursor.
        On Error GoTo ErrorHandler
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        Me.cmdAtualiza.Enabled = False

        ' txDirMax must be numeric and at least 10, and both failures show message 151. For
        ' example, "9" passes the numeric test but fails the second check, while "12" passes both.
        If Not VBLibrary.VB6Methods.IsNumeric6(Me.txDirMax.Text) Then
            oErr.CR_Msg(151, 16, "Crítica")
            Me.txDirMax.SetFocus()
            GoTo Sai
        ElseIf Val(Me.txDirMax.Text) < 10 Then
            oErr.CR_Msg(151, 16, "Crítica")
            Me.txDirMax.SetFocus()
            GoTo Sai
        End If

        ' A non-numeric days value is not rejected; it is silently replaced by 2 and saved as
        ' parameter 9.
        If Not VBLibrary.VB6Methods.IsNumeric6(Me.txDiasAntes.Text) Then
            txDiasAntes.Text = 2
        End If

        ' Rubric codes are checked only when deduction of absences is enabled. A non-numeric code
        ' brings up a Yes/No question (style 36): Yes stores 0, and No sends focus to the matching
        ' pick-list button.
        If Me.chkDedFaltas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            If Not VBLibrary.VB6Methods.IsNumeric6(Me.txRubFaltas.Text) Then
                If oErr.CR_Msg(165, 36, "Crítica") = MsgBoxResult.Yes Then
                    Me.txRubFaltas.Text = "0"
                Else
                    Me.cmdPlist.Item(0).SetFocus()
                    GoTo Sai
                End If
            ElseIf Not oModObj.CR_fExisteRubrica(P_EmpRubrica, Me.txRubFaltas.Text) Then
                ' Only a numeric code that the user typed reaches the existence check against the
                ' P_EmpRubrica company. A 0 set through the Yes answer skips this check.
                oErr.CR_Msg(93, 16, "Crítica")
                Me.cmdPlist.Item(0).SetFocus()
                GoTo Sai
            End If

            If Not VBLibrary.VB6Methods.IsNumeric6(Me.txRubDedFaltas.Text) Then
                If oErr.CR_Msg(744, 36, "Crítica") = MsgBoxResult.Yes Then
                    Me.txRubDedFaltas.Text = "0"
                Else
                    Me.cmdPlist.Item(1).SetFocus()
                    GoTo Sai
                End If
            ElseIf Me.txRubDedFaltas.Text <> 0 Then
                ' For the deduction rubric, 0 means none and is saved without lookup; any other
                ' number must exist as a rubric.
                If Not oModObj.CR_fExisteRubrica(P_EmpRubrica, Me.txRubDedFaltas.Text) Then
                    oErr.CR_Msg(93, 16, "Crítica")
                    Me.cmdPlist.Item(1).SetFocus()
                    GoTo Sai
                End If
            End If
        End If

        If Trim(Me.txJRMaxFaltas.Text) = "" Then
            ' A blank maximum-absences field defaults to 7 before the numeric test. A failure
            ' switches to tab 3 so the field can take focus.
            Me.txJRMaxFaltas.Text = 7
        End If

        If Not VBLibrary.VB6Methods.IsNumeric6(Me.txJRMaxFaltas.Text) Then
            oErr.CR_Msg(168, 16, "Crítica")
            Me.SSTab1.Tab = 3
            Me.txJRMaxFaltas.SetFocus()
            Me.cmdAtualiza.Enabled = True
            GoTo Sai
        End If

        If Trim(Me.txJRRedDireito.Text) = "" Then
            ' A blank reduction percentage defaults to 50 and is then validated like the field
            ' above.
            Me.txJRRedDireito.Text = 50
        End If

        If Not VBLibrary.VB6Methods.IsNumeric6(Me.txJRRedDireito.Text) Then
            oErr.CR_Msg(168, 16, "Crítica")
            Me.SSTab1.Tab = 3
            Me.txJRRedDireito.SetFocus()
            Me.cmdAtualiza.Enabled = True
            GoTo Sai
        End If


        '*** atualiza Parametro  ***

        If HSIS.CustomID = "CST0139" AndAlso Not VBLibrary.VB6Methods.IsDate6(txeDataInicio.FormattedText) Then
            ' For the CST0139 custom installation the start date must be valid. This exit restores
            ' the cursor and button itself instead of going through Sai.
            oErr.CR_Msg(22, 16, "Crítica")
            txeDataInicio.SetFocus()
            Me.cmdAtualiza.Enabled = True
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        End If

        ' The settings are saved in the order 3, 9, 5, then 4, 13 and 8 when checked, then 6, 7,
        ' 11, 12, 18, 14, 15 and 16. The first nonzero Retorno jumps to Sai, and no step here
        ' undoes the records already saved before it.
        With oParFer
            .NroParametro = 3           '*** Diretio maximo
            .NroOcorPar = 1
            .Descricao = "Dir. Max"
            .Valor = txDirMax.Text
            .Limite = 0
            .Salva()


            If .Retorno = 0 Then
                .NroParametro = 9           '*** dias de antecedencia 
                .NroOcorPar = 1
                .Descricao = "Dias Antec."
                .Valor = txDiasAntes.Text
                .Limite = 0
                .Salva()

                If .Retorno = 0 Then
                    ' When the box is checked, parameter 5 is stored as 1 together with the two
                    ' rubrics and the day-of-absence flag.
                    If chkDedFaltas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then

                        '*** habilita dedução de faltas
                        .NroParametro = 5
                        .NroOcorPar = 1
                        .Descricao = "Ded. Faltas"
                        .Valor = 1
                        .Limite = 0
                        .Salva()
                        If .Retorno <> 0 Then
                            GoTo Sai
                        End If

                        '*** pick list para rubrica de faltas
                        .NroParametro = 4
                        .NroOcorPar = 1
                        .Descricao = "rub. faltas"
                        .Valor = txRubFaltas.Text
                        .Limite = 0
                        .Salva()
                        If .Retorno <> 0 Then
                            GoTo Sai
                        End If

                        '*** pick list para rubrica de ded. faltas
                        .NroParametro = 13
                        .NroOcorPar = 1
                        .Descricao = "rub. ded. faltas"
                        .Valor = txRubDedFaltas.Text
                        .Limite = 0
                        .Salva()
                        If .Retorno <> 0 Then
                            GoTo Sai
                        End If

                        '*** rotina nao utiliza as variaveis do dia da falta
                        .NroParametro = 8
                        .NroOcorPar = 1
                        .Descricao = "Usa Dia da Falta"
                        ' The raw checkbox state value is stored as the value of parameter 8.
                        .Valor = chkDiaDaFalta.Value
                        .Limite = 0
                        .Salva()
                        If .Retorno <> 0 Then
                            GoTo Sai
                        End If

                    Else

                        '*** rotina deve tratar dias de falta (nao considera dia ou util ou corrido 
                        .NroParametro = 5           '*** deducao de faltas
                        .NroOcorPar = 1
                        .Descricao = "Ded. Faltas"
                        .Valor = 0
                        .Limite = 0
                        .Salva()
                        If .Retorno <> 0 Then
                            GoTo Sai
                        End If
                    End If


                    '*** FC: Usufrui
                    With oParFer
                        .NroParametro = 6
                        .NroOcorPar = 1
                        .Descricao = "FC:Usufrui"
                        ' lfFCUsuFrui and lfFCLicRem are form-level values stored as parameters 6
                        ' and 7.
                        .Valor = lfFCUsuFrui
                        .Limite = 0
                        .Salva()
                        If .Retorno = 0 Then
                            '*** FC: Licenciado com Remuneração
                            .NroParametro = 7
                            .NroOcorPar = 1
                            .Descricao = "FC:LicRem"
                            .Valor = lfFCLicRem
                            .Limite = 0
                            .Salva()
                            If .Retorno <> 0 Then GoTo Sai
                        Else
                            GoTo Sai
                        End If


                    End With

                    With oParFer
                        '*** Justificativa faltas
                        .NroParametro = 11
                        .NroOcorPar = 1
                        .Descricao = "JR:Max.faltas"
                        .Valor = txJRMaxFaltas.Text
                        .Limite = 0
                        .Salva()
                        If .Retorno = 0 Then
                            '*** Rotina gera Justificativa de faltas com redução de direito
                            .NroParametro = 12
                            .NroOcorPar = 1
                            .Descricao = "JR:%RedDir"
                            .Valor = txJRRedDireito.Text
                            .Limite = 0
                            .Salva()
                            If .Retorno <> 0 Then GoTo Sai


                            .NroParametro = 18
                            .NroOcorPar = 1
                            ' The first option of opLegisFer stores 0 and any other choice stores
                            ' 1. The description text records which rule was picked.
                            If opLegisFer.Item(0).Value Then
                                .Descricao = "Vigente até 10/11/2017"
                                .Valor = 0
                            Else
                                .Descricao = "Ref.Trab.(apartir 11/11/2017)"
                                .Valor = 1
                            End If
                            .Limite = 0
                            .Salva()
                            If .Retorno <> 0 Then GoTo Sai

                            ' Parameter 14 is written only for CST0139, using the date text
                            ' already validated at the top of this handler.
                            If HSIS.CustomID = "CST0139" Then
                                'data base para filtro de admitidos
                                .NroParametro = 14
                                .NroOcorPar = 1
                                .Descricao = "OIT - Data Limite Regra - Admitidos"
                                .Valor = txeDataInicio.FormattedText
                                .Limite = 0
                                .Salva()
                                If .Retorno <> 0 Then
                                    GoTo Sai
                                End If
                            End If

                            '*** Tipo de Retorno
                            With oParFer
                                .NroParametro = 15
                                .Descricao = "OIT - Tipo de Retorno "
                                ' Option 0 of optRetorno stores 1 and the other option stores 2,
                                ' always as occurrence 1.
                                If optRetorno.Item(0).Value Then
                                    .NroOcorPar = 1
                                    .Valor = 1 '1-Negociado
                                Else
                                    .NroOcorPar = 1
                                    .Valor = 2 '2-Sem alteração
                                End If
                                .Limite = 0
                                .Salva()
                                If .Retorno <> 0 Then GoTo Sai
                            End With

                            With oParFer
                                ' All parameter 16 rows are deleted first and then rewritten from
                                ' the current selection. A type that was deselected therefore
                                ' disappears, and when nothing is selected no rows remain.
                                .ExcluiParam16()
                                '*** Tipo de Pessoa
                                .NroParametro = 16
                                .Descricao = "OIT - Tipo de Pessoa "
                                If Me.lstDados.Item(2).SelCount > 0 Then
                                    n = 0
                                    For i = 0 To Me.lstDados.Item(2).ListCount - 1
                                        If Me.lstDados.Item(2).Selected(i) Then
                                            n = n + 1
                                            ' Occurrences are numbered 1..n in list order over the
                                            ' selected items only. For example, selecting items 0
                                            ' and 3 writes occurrences 1 and 2.
                                            .NroOcorPar = n
                                            ' The stored value is the trimmed text before the
                                            ' first hyphen, so "05 - Name" gives "05". An item
                                            ' without a hyphen makes Left receive a length of -1,
                                            ' which raises an error that ErrorHandler catches.
                                            .Valor = Trim(Microsoft.VisualBasic.Left(Me.lstDados.Item(2).List(i), InStr(Me.lstDados.Item(2).List(i), "-") - 1))
                                            .Limite = 0
                                            .Salva()
                                            If .Retorno <> 0 Then
                                                GoTo Sai
                                            End If
                                        End If
                                    Next i
                                End If
                            End With

                        End If
                    End With


                End If

            End If

        End With

' Sai is reached on success and after every validation or save failure. It clears lfAtualiza and
' restores the cursor but does not re-enable cmdAtualiza.
Sai:
        lfAtualiza = 0
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

ErrorHandler:
        ' The error number and text go to oErr for reporting. The handler then ends without
        ' resuming.
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Atualização")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub cmdCancela_Click() Handles cmdCancela.Click
        ' Leaves edit mode for the parameter 1 entry panel: buttons off, fields cleared and
        ' locked.
        Me.cmdCancela.Enabled = False
        Me.cmdExclui.Enabled = False
        Me.cmdSalva.Enabled = False

        ' lfLoading is held True only while the three boxes are cleared and disabled.
        lfLoading = True
        Me.txDescr.Text = ""
        Me.txLimit.Text = ""
        Me.txRed.Text = ""
        Me.txDescr.Enabled = False
        Me.txLimit.Enabled = False
        Me.txRed.Enabled = False
        lfLoading = False

        lfModoEdicao = False
    End Sub

    Private Sub cmdExclui_Click() Handles cmdExclui.Click
        Dim liNroDesconto As Short

        ' Deleting needs the Excluir privilege rather than Incluir.
        If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.Excluir, 0) Then
            Exit Sub
        End If

        ' With Resume Next, a failed conversion or deletion is skipped silently, and the cancel
        ' step and cursor reset still run.
        On Error Resume Next
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' Style 292 is a Yes/No question whose default button is No, so pressing Enter does not
        ' delete.
        If oErr.CR_Msg(12, 292, "Exclusão") = MsgBoxResult.Yes Then
            Me.Grid1.Col = 0
            ' Column 0 of the current Grid1 row holds the occurrence number, which is converted to
            ' Short. A non-numeric cell is ignored under Resume Next.
            liNroDesconto = Me.Grid1.Text
            With oParFer
                .NroParametro = 1
                .NroOcorPar = liNroDesconto
                .Exclui()
                If .Retorno = 0 Then
                    sMontaTela()
                End If
            End With

        End If

        ' The cancel handler is called whether or not the deletion ran, so the panel always
        ' returns to view mode.
        Call cmdCancela_Click()

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub cmdInclui_Click() Handles cmdInclui.Click
        If CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.Incluir, 0) Then
            ' lfModoEdicao marks that a new row is being entered.
            lfModoEdicao = 1
            Me.cmdSalva.Enabled = True
            Me.cmdCancela.Enabled = True
            Me.txDescr.Enabled = True
            Me.txLimit.Enabled = True
            Me.txRed.Enabled = True

            ' The next free occurrence for parameter 1 is reserved in the label, and cmdSalva
            ' later uses it as NroOcorPar.
            Me.lblNro.Caption = oParFer.ProximoRegistro(1)
            Me.txDescr.Text = ""
            ' A new row starts with a limit of 1 and empty description and reduction.
            Me.txLimit.Text = 1
            Me.txRed.Text = ""
            Me.txDescr.SetFocus()
        End If
    End Sub
    Private Sub cmdJRCancela_Click() Handles cmdJRCancela.Click
        Me.cmdJRCancela.Enabled = False
        Me.cmdJRExclui.Enabled = False
        Me.cmdJRSalva.Enabled = False

        ' Only the three JR text boxes are cleared here. Disabling them is done by cmdJRSalva
        ' after a successful save.
        lfLoading = True

        Me.txJRDescr.Text = ""
        Me.txJRQH.Text = ""
        Me.txJRDireito.Text = ""

        lfLoading = 0
        lfModoEdicao = 0

    End Sub
    Private Sub cmdJRExclui_Click() Handles cmdJRExclui.Click
        Dim liNroDesconto As Short

        If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.Excluir, 0) Then
            Exit Sub
        End If

        On Error Resume Next
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        If oErr.CR_Msg(12, 292, "Exclusão") = MsgBoxResult.Yes Then
            Me.Grid2.Col = 0
            ' Column 0 of the current Grid2 row holds the parameter 10 occurrence to delete.
            liNroDesconto = Me.Grid2.Text
            With oParFer
                .NroParametro = 10
                .NroOcorPar = liNroDesconto
                .Exclui()
                If .Retorno = 0 Then
                    sMontaTelaJR()
                End If
            End With

        End If

        ' Unlike cmdExclui, this handler disables the buttons itself and leaves the text boxes as
        ' they are instead of calling the cancel handler.
        Me.cmdJRExclui.Enabled = False
        Me.cmdJRSalva.Enabled = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub cmdJRInclui_Click() Handles cmdJRInclui.Click
        If CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.Incluir, 0) Then
            lfModoEdicao = 1
            Me.cmdJRSalva.Enabled = True
            Me.cmdJRCancela.Enabled = True
            ' txJRQH is not enabled here, yet it is cleared below and must be numeric for
            ' cmdJRSalva to succeed.
            Me.txJRDescr.Enabled = True
            Me.txJRDireito.Enabled = True

            ' Reserves the next parameter 10 occurrence number for the row being entered.
            Me.lblJRNro.Caption = oParFer.ProximoRegistro(10)
            Me.txJRDescr.Text = ""
            Me.txJRQH.Text = ""
            Me.txJRDireito.Text = ""
            Me.txJRDescr.SetFocus()
        End If
    End Sub

    Private Sub cmdJRSalva_Click() Handles cmdJRSalva.Click
        If CR_f76ChecaUsrPriv(Me.lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.Incluir, 0) Then
            ' The checks run in order: description, then right, then QH. The first failure shows
            ' its message and focuses that box.
            If Trim(Me.txJRDescr.Text) = "" Then
                oErr.CR_Msg(152, 16, "Crítica")
                Me.txJRDescr.SetFocus()
                Exit Sub
            End If
            If Not VBLibrary.VB6Methods.IsNumeric6(Me.txJRDireito.Text) Then
                oErr.CR_Msg(168, 16, "Crítica")
                Me.txJRDireito.SetFocus()
                Exit Sub
            End If
            If Not VBLibrary.VB6Methods.IsNumeric6(Me.txJRQH.Text) Then
                oErr.CR_Msg(168, 16, "Crítica")
                Me.txJRQH.SetFocus()
                Exit Sub
            End If


            On Error GoTo ErrorHandler
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
            With oParFer
                .NroParametro = 10
                .NroOcorPar = Me.lblJRNro.Caption
                .Descricao = Me.txJRDescr.Text
                ' QH is stored as Valor and the right as Limite, under the occurrence shown in
                ' lblJRNro.
                .Valor = Me.txJRQH.Text
                .Limite = Me.txJRDireito.Text
                .Salva()
                If .Retorno = 0 Then
                    lfModoEdicao = 0
                    ' After a successful save, edit mode is cleared, the boxes are emptied and
                    ' locked, and Grid2 is rebuilt.
                    Call cmdJRCancela_Click()
                    Me.txJRDescr.Enabled = False
                    Me.txJRDireito.Enabled = False
                    sMontaTelaJR()
                End If
            End With
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
            Exit Sub
' The label sits inside the privilege If, so it is only reachable after On Error GoTo has been set
' above.
ErrorHandler:
            oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Atualização")
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        End If
    End Sub


    Private Sub cmdOITCancela_Click() Handles cmdOITCancela.Click
        Me.cmdOITCancela.Enabled = False
        Me.cmdOITExclui.Enabled = False
        Me.cmdOITSalva.Enabled = False

        ' There are no fields to clear for this panel; only the buttons and flags are reset.
        lfLoading = True

        lfLoading = 0
        lfModoEdicao = 0

    End Sub
    Private Sub cmdOITExclui_Click() Handles cmdOITExclui.Click
        Dim liNroDesconto As Short

        If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.Excluir, 0) Then
            Exit Sub
        End If

        On Error Resume Next
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        If oErr.CR_Msg(12, 292, "Exclusão") = MsgBoxResult.Yes Then
            ' Unlike the other grids, Grid3 keeps the occurrence number in column 3.
            Me.Grid3.Col = 3
            liNroDesconto = Me.Grid3.Text
            With oParFer
                .NroParametro = 17
                .NroOcorPar = liNroDesconto
                ' Removes the parameter 17 record for that occurrence. Grid3 is rebuilt only when
                ' Retorno is 0.
                .Exclui()
                If .Retorno = 0 Then
                    sMontaTelaOIT()
                End If
            End With

        End If

        Call cmdOITCancela_Click()

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub
    Private Sub cmdOITInclui_Click() Handles cmdOITInclui.Click
        If CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.Incluir, 0) Then
            ' No occurrence number is reserved here; cmdOITSalva asks for one at save time.
            lfModoEdicao = 1
            Me.cmdOITSalva.Enabled = True
            Me.cmdOITCancela.Enabled = True
        End If
    End Sub
    Private Sub cmdOITSalva_Click() Handles cmdOITSalva.Click


        If CR_f76ChecaUsrPriv(Me.lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.Incluir, 0) Then

            On Error GoTo ErrorHandler
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
            With oParFer
                ''Filial
                .NroParametro = 17
                ' The occurrence comes from the next free number for parameter 17 at the moment of
                ' saving.
                .NroOcorPar = oParFer.ProximoRegistro(17)
                .Descricao = "OIT - Filial Participante"
                ' The value joins the company code and the first four characters of the combo
                ' text. For example, company "01" and entry "0002 - X" give "01-0002".
                .Valor = HSIS.CodEmpresa & "-" & Microsoft.VisualBasic.Left(Me.cbFilial.Text, 4)
                .Limite = 0
                ' When fBuscaChave finds a matching record, only a message is shown and Salva is
                ' not called.
                If .fBuscaChave Then
                    VBLibrary.VB6Methods.MsgBox6("Registro já existe!", MsgBoxStyle.Information, Nothing)
                Else
                    .Salva()
                End If
                If .Retorno = 0 Then
                    lfModoEdicao = 0
                    Call cmdOITCancela_Click()
                    sMontaTelaOIT()
                End If
            End With
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
            Exit Sub
ErrorHandler:
            oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Atualização")
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        End If
    End Sub

    ''' <summary>
    ''' No Handles clause is attached. Index 0 is the button for the absence rubric and 1 for the
    ''' deduction rubric, as the focus calls in cmdAtualiza show.
    ''' </summary>
    Private Sub cmdPlist_Click(ByRef Index As Short)
        Dim SQL As String
        SQL = ""
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With PL1

            .DBClasse = HSIS.BDClasse

            ' SetaConexao fills the pick list's connection before the query properties are set.
            SetaConexao(.DBConexao)

            .Tipo = crEnumTipoPickList.PL_Query
            ' The index is passed on so the pick list records which of the two buttons opened it.
            .Indice = Index

            .Titulo = "Rubricas"
            .Campo1 = "rubCodigoRubrica"
            .Campo2 = "rubDenominacao"

            ' The Sql property takes the table and WHERE part, and the ordering is supplied
            ' separately below. Single quotes in the company code are doubled so the literal stays
            ' intact.
            SQL = "RUBRICA WHERE rubCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"
            ' Only rubrics whose rubHabilitada is 0 or null are offered.
            SQL = SQL & " AND (rubHabilitada=0 or rubHabilitada is Null)"

            .Sql = SQL

            .SqlOrdCod = "ORDER BY rubCodigoRubrica ASC"
            .SqlOrdAlfa = "ORDER BY rubDenominacao ASC"

            ' Ativa is called only after all the properties above have been set.
            .Ativa()
        End With
    End Sub


    Private Sub cmdSalva_Click() Handles cmdSalva.Click
        If CR_f76ChecaUsrPriv(Me.lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.Incluir, 0) Then
            ' A blank txDirMax is rejected here too, switching to tab 0, because the reduction is
            ' compared with it below.
            If Trim(Me.txDirMax.Text) = "" Then
                oErr.CR_Msg(151, 16, "Crítica")
                Me.SSTab1.Tab = 0
                Me.txDirMax.SetFocus()
                Exit Sub
            ElseIf Trim(Me.txDescr.Text) = "" Then
                oErr.CR_Msg(152, 16, "Crítica")
                Me.txDescr.SetFocus()
                Exit Sub
            ElseIf Not VBLibrary.VB6Methods.IsNumeric6(Me.txLimit.Text) Then
                oErr.CR_Msg(168, 16, "Crítica")
                Me.txLimit.SetFocus()
                Exit Sub
            ElseIf Not VBLibrary.VB6Methods.IsNumeric6(Me.txRed.Text) Then
                oErr.CR_Msg(168, 16, "Crítica")
                Me.txRed.SetFocus()
                Exit Sub
            ElseIf Me.txRed.Text > Val(Me.txDirMax.Text) Then
                oErr.CR_Msg(153, 16, "Crítica")
                Me.txRed.SetFocus()
                Exit Sub
            End If

            On Error GoTo ErrorHandler
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
            With oParFer
                .NroParametro = 1
                .NroOcorPar = Me.lblNro.Caption
                .Descricao = Me.txDescr.Text
                ' The reduction goes into Valor and the limit into Limite for the occurrence
                ' reserved in lblNro.
                .Valor = Me.txRed.Text
                .Limite = Me.txLimit.Text
                .Salva()
                If .Retorno = 0 Then
                    lfModoEdicao = 0
                    ' On success the panel is reset through the cancel handler and Grid1 is
                    ' rebuilt.
                    Call cmdCancela_Click()
                    sMontaTela()
                End If
            End With
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
            Exit Sub
ErrorHandler:
            oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Atualização")
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        End If
    End Sub
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error Resume Next
        ' Only the SAI key is handled; it unloads the form. Any other toolbar key does nothing.
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
        End Select
    End Sub

End Class
