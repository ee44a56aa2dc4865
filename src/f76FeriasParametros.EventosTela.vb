' Backs the holiday-parameters form (férias): it reads every stored parameter record from oParFer
' and spreads them over three grids and a set of text boxes, checkboxes and options, then tracks
' user edits until they are saved. Form_Load sets up the grids, then runs sMontaTela, sMontaTelaJR
' and sMontaTelaOIT in that order; each loader walks the whole record set with MontaSet/LeProximo
' and picks the NroParametro values it owns. The shared flag lfLoading is set while controls are
' filled, so the Change/Click handlers ignore programmatic updates. Real edits either set
' lfAtualiza (general values, saved through cmdAtualiza) or set lfModoEdicao to 2 (grid rows,
' saved through cmdSalva or cmdJRSalva), and Form_QueryUnload checks both before letting the form
' close.
Partial Friend Class f76FeriasParametros
    Inherits VBLibrary.VB6Form

    Dim lsUsrPrivInd As String = ""

    ''' <summary>
    ''' Shared by all three loaders; each one calls TotalSet and MontaSet again, so every loader
    ''' reads the full record set from the start, whatever the others have read.
    ''' </summary>
    Dim oParFer As New oParamFerias

    'Required by the Windows Form Designer


    Private Sub Form_Load() Handles MyBase.Load

        ' Runs before the error handler is installed, so a failure here is not routed to L0.
        CR77Lib.setaHelpContextID(Me)

        ' Any later failure in the load is reported through CR_TrataErros and the form is unloaded
        ' instead of being shown half built.
        On Error GoTo L0

        Me.Top = 45
        Me.Left = 45

        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)

        CRTBAR1.CR_SetBarra("0000000")

        lsUsrPrivInd = F_REM.F_Priv.FerParam


        ' The connection must be set on oParFer.BD before any loader calls MontaSet on it.
        Call CR77LibLogin.SetaConexao(oParFer.BD)
        ' The branch combo filled here is the one Grid3_Click searches by its first four
        ' characters.
        Call CR77Lib.oModObj.CR_sCarregaFiliais(cbFilial, 2)

        ' Set so that the chkDedFaltas_Click call and any Change events raised while loading are
        ' not taken as user edits; sMontaTela clears it at its end.
        lfLoading = True

        Call chkDedFaltas_Click()

        lfModoEdicao = 0

        lfAtualiza = False
        lfFCUsuFrui = False
        lfFCLicRem = False

        ' chkDiaDaFalta is hidden for every other custom ID; sMontaTela can still make it visible
        ' when parameter 8 is stored nonzero and the deduction checkbox is checked.
        Select Case CR77LibLogin.HSIS.CustomID
            Case "CST0151", "CST0139", "CST0160", "CST0163"

            Case Else
                chkDiaDaFalta.Visible = False
        End Select

        'configuração do grid da tela de férias
        With Grid1
            ' Row count follows the grid height: a height of 2850 gives 10 rows. sMontaTela later
            ' resets Rows to 100 anyway.
            .Rows = Grid1.Height / 285
            .Cols = 4
            .FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftTop
            .FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .FixedAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom

            .ColWidth(0) = 900
            .ColWidth(1) = 2250
            .ColWidth(2) = 1500
            .ColWidth(3) = 1500

            .Row = 0
            .Col = 0
            .Text = "#"
            .Col = 1
            .Text = "Descrição"
            .Col = 2
            .Text = "Limite"
            .Col = 3
            .Text = "Redução"

        End With

        'configuração do grid da tela de férias
        With Grid2
            .Rows = Grid1.Height / 285
            .Cols = 4
            .FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftTop
            .FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .FixedAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom

            .ColWidth(0) = 900
            .ColWidth(1) = 2550
            .ColWidth(2) = 1500
            .ColWidth(3) = 1500

            .Row = 0
            .Col = 0
            .Text = "#"
            .Col = 1
            .Text = "Descrição"
            .Col = 2
            .Text = "CH.Sem"
            .Col = 3
            .Text = "Direito"

        End With

        'configuração do grid da tela de OIT
        With Grid3
            ' Temporary size; sMontaTela and sMontaTelaOIT both reset Grid3 to 100 rows.
            .Rows = 30
            .Cols = 4
            .FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

            .ColWidth(0) = 820
            .ColWidth(1) = 1000
            .ColWidth(2) = 900
            ' Zero width hides column 3, which holds NroOcorPar so a row can still be tied to its
            ' record.
            .ColWidth(3) = 0

            .Row = 0
            .Col = 0
            .Text = "UF"
            .Col = 1
            .Text = "Empresa"
            .Col = 2
            .Text = "Filial"
        End With

        ' Default before loading; parameter 18 in sMontaTelaJR may switch it to option 1.
        opLegisFer(0).Value = True


        ' Runs before sMontaTela, whose parameter 16 branch selects among entries already present
        ' in lstDados(2).
        Call sCarregaListPessoa()

        Call sMontaTela()

        Call sMontaTelaJR()

        ' Runs last, so its company-filtered rows replace whatever sMontaTela wrote into Grid3
        ' after clearing it.
        Call sMontaTelaOIT()

        SSTab1.Tab = 0

        ' Tab 4 is shown only for CST0139 and hidden for every other custom ID.
        Select Case CR77LibLogin.HSIS.CustomID
            Case "CST0139"
                SSTab1.TabVisible(4) = True
            Case Else
                SSTab1.TabVisible(4) = False
        End Select

        Exit Sub

L0:
        ' Error path for Form_Load: the error is shown under the title "Parâmetros de Férias" and
        ' the form is closed.
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Parâmetros de Férias")

        VBLibrary.VB6Methods.Unload6(Me)

    End Sub


    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload

        Dim lMsg As Short

        ' Any nonzero edit mode counts as a pending row edit (the text handlers set it to 2).
        If lfModoEdicao Then

            lMsg = CR77Lib.oErr.CR_Msg(1, 36, "Tabela de Redução")

            ' On a reply of 6 the close is cancelled and the row is saved; Exit Sub then skips the
            ' lfAtualiza check. Any other reply drops the edit and goes on to that check.
            If lMsg = 6 Then

                Cancel = True

                Call cmdSalva_Click()

                Exit Sub

            End If

        End If

        ' Pending general changes also block the close and are passed to cmdAtualiza_click.
        If lfAtualiza Then
            Cancel = True
            Call cmdAtualiza_click()
        End If

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        Exit Sub


    End Sub


    Private Sub Grid1_Click() Handles Grid1.Click

        With Grid1

            ' Column 0 holds the parameter number; an empty cell means the click hit one of the
            ' blank rows past the loaded data.
            .Col = 0

            If .Text = "" Then
                lblNro.Caption = ""
                txDescr.Text = ""
                txLimit.Text = ""
                txRed.Text = ""
                Call cmdCancela_Click()
            Else
                ' Set while the text boxes are filled, so their Change handlers do not switch to
                ' edit mode; a real keystroke afterwards does.
                lfLoading = True
                lblNro.Caption = Grid1.Text
                .Col = 1
                txDescr.Text = Grid1.Text

                .Col = 2
                txLimit.Text = Grid1.Text
                .Col = 3
                txRed.Text = Grid1.Text
                txDescr.Enabled = True
                txLimit.Enabled = True
                txRed.Enabled = True
                lfLoading = 0

                cmdExclui.Enabled = True
                cmdCancela.Enabled = True

            End If

        End With

    End Sub


    Private Sub Grid2_Click() Handles Grid2.Click

        With Grid2

            ' Same scheme as Grid1_Click for the Grid2 row editors; column 0 empty means a blank
            ' row.
            .Col = 0

            If .Text = "" Then
                lblJRNro.Caption = ""
                txJRDescr.Text = ""
                txJRQH.Text = ""
                txJRDireito.Text = ""
                Call cmdJRCancela_Click()
            Else
                lfLoading = True
                lblJRNro.Caption = Grid2.Text
                .Col = 1
                txJRDescr.Text = Grid2.Text

                .Col = 2
                txJRQH.Text = Grid2.Text
                .Col = 3
                txJRDireito.Text = Grid2.Text
                ' txJRQH is filled but not enabled here, unlike the description and entitlement
                ' boxes.
                txJRDescr.Enabled = True
                txJRDireito.Enabled = True
                lfLoading = 0

                cmdJRExclui.Enabled = True
                cmdJRCancela.Enabled = True

            End If

        End With

    End Sub

    Private Sub Grid3_Click() Handles Grid3.Click

        Dim l_i As Integer

        With Grid3

            ' Column 1 (company) decides whether the row is a loaded one; column 2 holds the
            ' branch code. For a Valor of "12-0003", column 2 holds "0003" and selects the first
            ' combo entry starting with "0003".
            .Col = 1

            If .Text = "" Then

                Call cmdOITCancela_Click()

            Else

                lfLoading = True

                .Col = 2
                For l_i = 0 To cbFilial.ListCount - 1

                    ' A combo entry matches when its first four characters equal the branch code
                    ' in column 2. Only the first match is selected.
                    If Strings.Left(cbFilial.List(l_i), 4) = .Text Then

                        cbFilial.ListIndex = l_i

                        Exit For

                    End If

                Next

                ' Filial
                .Col = 1

                lfLoading = 0

                cmdOITExclui.Enabled = True
                cmdOITCancela.Enabled = True

            End If

        End With

    End Sub

    ''' <summary>
    ''' Any click outside loading marks the general parameters as changed; parameter 16 is the one
    ''' loaded into lstDados(2).
    ''' </summary>
    Private Sub lstDados_Click(ByRef Index As Short)

        If Not lfLoading Then

            lfAtualiza = True

            cmdAtualiza.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Tab 3 is shown only while option 0 is selected, both when the user clicks and when
    ''' sMontaTelaJR sets the option from parameter 18.
    ''' </summary>
    Private Sub opLegisFer_Click(ByRef Index As Short)

        If Index = 0 Then

            SSTab1.TabVisible(3) = True

        Else

            SSTab1.TabVisible(3) = False

        End If

    End Sub

    Private Sub optFCUsufruicao_Click(ByRef Index As Short)
        If Not lfLoading Then
            lfAtualiza = True
            cmdAtualiza.Enabled = True
        End If
        ' lfFCUsuFrui tracks option 0 on every click, loading included, so it matches the loaded
        ' value as well as later user changes.
        If optFCUsufruicao(0).Value Then
            lfFCUsuFrui = True
        Else
            lfFCUsuFrui = False
        End If
    End Sub

    Private Sub chkFCLicRem_Click() Handles chkFCLicRem.Click
        If Not lfLoading Then
            lfAtualiza = True
            cmdAtualiza.Enabled = True
        End If
        ' Stored as the checkbox value (0/1): sMontaTela reads it back with CInt into Value.
        lfFCLicRem = chkFCLicRem.Value
    End Sub

    Private Sub sMontaTelaJR()

        Dim i As Short

        On Error Resume Next

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With Grid2
            ' Shrinking to 1 row drops every data row below the header; growing back to 100 gives
            ' empty rows to fill.
            .Rows = 1
            .Rows = 100
        End With

        lfLoading = True

        txJRDescr.Text = ""
        txJRDireito.Text = ""

        ' Defaults that stay only when parameters 11 and 12 are absent from the set.
        txJRMaxFaltas.Text = 7
        txJRRedDireito.Text = 50

        With oParFer
            .TotalSet = True
            .MontaSet()

            If .Retorno = 0 Then

                i = 1

                Do While .Retorno = 0

                    ' Parameter 10 records become Grid2 rows: Valor goes to the CH.Sem column and
                    ' Limite to the Direito column, the reverse of the column order in Grid1.
                    If .NroParametro = 10 Then

                        Grid2.Row = i
                        Grid2.Col = 0
                        Grid2.Text = .NroOcorPar
                        Grid2.Col = 1
                        Grid2.Text = .Descricao
                        Grid2.Col = 2
                        Grid2.Text = .Valor
                        'ADEQUAÇÃO À PORTRARIA 312
                        Grid2.Col = 3
                        Grid2.Text = .Limite

                        i = i + 1

                        ' Keeps a blank row after the last filled one: with 100 rows, writing row
                        ' 99 makes i 100, so Rows grows to 101.
                        If i > Grid2.Rows - 1 Then
                            Grid2.Rows = i + 1
                        End If

                    ElseIf .NroParametro = 11 Then

                        txJRMaxFaltas.Text = Trim(.Valor)

                    ElseIf .NroParametro = 12 Then

                        txJRRedDireito.Text = Trim(.Valor)

                    ElseIf .NroParametro = 18 Then

                        ' A Val of 0, which includes empty or non-numeric text, selects option 0;
                        ' any other number selects option 1.
                        If Val(.Valor) = 0 Then
                            opLegisFer(0).Value = True
                        Else
                            opLegisFer(1).Value = True
                        End If
                    End If

                    .LeProximo()

                Loop

            End If

        End With


        Me.Refresh()  'é carregado errado senão

        lfLoading = 0

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault


        Exit Sub


    End Sub

    Private Sub sMontaTelaOIT()

        Dim i As Short

        On Error Resume Next

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With Grid3
            .Rows = 1
            .Rows = 100
        End With

        lfLoading = True

        With oParFer
            .TotalSet = True
            .MontaSet()

            If .Retorno = 0 Then

                i = 1

                Do While .Retorno = 0

                    ' Parameter 17 Valor is read as company and branch split at the first "-";
                    ' only rows whose company part, trimmed, equals the logged company's code are
                    ' listed. "12-0003" shows company "12", branch "0003" when CodEmpresa is "12".
                    If .NroParametro = 17 Then
                        If Trim(Strings.Left(.Valor, InStr(.Valor, "-") - 1)) = CR77LibLogin.HSIS.CodEmpresa Then
                            Grid3.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                            Grid3.ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                            Grid3.ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

                            Grid3.Row = i
                            Grid3.Col = 0
                            ' The UF column comes from the full Valor, not from the split parts.
                            Grid3.Text = CR77Lib.oModObj.CR_fGetUFfilial(.Valor)
                            Grid3.Col = 1
                            Grid3.Text = Trim(Strings.Left(.Valor, InStr(.Valor, "-") - 1))
                            Grid3.Col = 2
                            Grid3.Text = Mid(.Valor, InStr(.Valor, "-") + 1)
                            Grid3.Col = 3
                            Grid3.Text = .NroOcorPar
                            i = i + 1

                            ' Same growth rule as in Grid2: one blank row always follows the last
                            ' listed entry.
                            If i > Grid3.Rows - 1 Then
                                Grid3.Rows = i + 1
                            End If
                        End If

                    End If
                    .LeProximo()

                Loop

            End If

        End With


        Me.Refresh()  'é carregado errado senão

        lfLoading = 0

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault


        Exit Sub


    End Sub

    Private Sub sMontaTela()

        Dim i As Short, j As Short

        Dim iVisible As Short

        On Error Resume Next

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        iVisible = 0

        ' Both grids are cleared here; Grid3's rows filled below are cleared again by
        ' sMontaTelaOIT, which runs later.
        Grid1.Rows = 1
        Grid1.Rows = 100  'maior número de parâmetros

        Grid3.Rows = 1
        Grid3.Rows = 100  'maior número de parâmetros

        lfLoading = True

        txDescr.Text = ""
        txLimit.Text = ""
        txRed.Text = ""

        ' Default of 2 kept only when no parameter 9 record exists.
        txDiasAntes.Text = 2

        With oParFer
            .TotalSet = True
            .MontaSet()

            If .Retorno = 0 Then


                i = 1
                j = 1

                Do While .Retorno = 0

                    ' Parameter 1 records become Grid1 rows: number, description, Limite into the
                    ' Limite column, Valor into the Redução column.
                    If .NroParametro = 1 Then

                        Grid1.Row = i
                        Grid1.Col = 0
                        Grid1.Text = .NroOcorPar
                        Grid1.Col = 1
                        Grid1.Text = .Descricao
                        Grid1.Col = 2
                        Grid1.Text = .Limite
                        Grid1.Col = 3
                        Grid1.Text = .Valor

                        i = i + 1

                        If i > Grid1.Rows - 1 Then
                            Grid1.Rows = i + 1
                        End If

                    ElseIf .NroParametro = 3 Then

                        txDirMax.Text = Trim(.Valor)

                    ElseIf .NroParametro = 4 Then

                        txRubFaltas.Text = Trim(.Valor)

                    ElseIf .NroParametro = 5 Then

                        ' Records that parameter 5 exists; without it both deduction checkboxes
                        ' are forced unchecked after the loop.
                        iVisible = 1
                        If .Valor = 0 Then
                            chkDedFaltas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                        Else
                            chkDedFaltas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
                        End If

                    ElseIf .NroParametro = 6 Then

                        ' Stored 0 selects option 1 and any other value option 0, the reverse of
                        ' parameter 18's mapping.
                        If Val(.Valor) = 0 Then
                            optFCUsufruicao(1).Value = True
                        Else
                            optFCUsufruicao(0).Value = True
                        End If

                    ElseIf .NroParametro = 7 Then

                        ' CInt raises an error on text that is not a number; under Resume Next the
                        ' loop then continues with the next record.
                        chkFCLicRem.Value = CInt(.Valor)

                    ElseIf .NroParametro = 8 Then
                        ' The stored value is used only when chkDedFaltas is already checked, so
                        ' the result depends on parameter 5 having been read earlier in the set.
                        If chkDedFaltas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
                            chkDiaDaFalta.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                        Else
                            chkDiaDaFalta.Value = CInt(.Valor)
                            If Not chkDiaDaFalta.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then chkDiaDaFalta.Visible = True
                        End If
                    ElseIf .NroParametro = 9 Then

                        txDiasAntes.Text = (.Valor)

                    ElseIf .NroParametro = 13 Then

                        txRubDedFaltas.Text = Trim(.Valor)

                    ElseIf .NroParametro = 14 Then

                        txeDataInicio.Text = Trim(.Valor)

                    ElseIf .NroParametro = 15 Then

                        ' Only the exact text "1" selects option 0; every other value, blanks
                        ' included, selects option 1.
                        If Trim(.Valor) = "1" Then
                            optRetorno(0).Value = True
                        Else
                            optRetorno(1).Value = True
                        End If

                    ElseIf .NroParametro = 16 Then

                        ' Every list entry whose text before its first "-" equals the stored value
                        ' is checked, so several parameter 16 records can each check an item.
                        For i = 0 To lstDados(2).ListCount - 1

                            If Trim(Strings.Left(lstDados(2).List(i), InStr(lstDados(2).List(i), "-") - 1)) = Trim(.Valor) Then
                                lstDados(2).Selected(i) = True
                            End If

                        Next

                        lstDados(2).Visible = True

                        ' Moves the cursor to the first entry without changing which items are
                        ' checked.
                        If lstDados(2).ListCount > 0 Then
                            lstDados(2).ListIndex = 0
                        End If

                    ElseIf .NroParametro = 17 Then

                        Grid3.Row = j
                        Grid3.Col = 0
                        Grid3.Text = .NroOcorPar
                        Grid3.Col = 1
                        Grid3.Text = .Descricao
                        Grid3.Col = 2
                        Grid3.Text = .Limite
                        Grid3.Col = 3
                        Grid3.Text = .Valor
                        j = j + 1

                        If j > Grid3.Rows - 1 Then
                            Grid3.Rows = j + 1
                        End If

                    End If

                    .LeProximo()

                Loop

            Else
                ' Reached only when MontaSet reports no records at all, so the maximum falls back
                ' to 10.
                txDirMax.Text = 10
            End If

        End With

        If iVisible = 0 Then
            chkDedFaltas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            chkDiaDaFalta.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        End If

        Me.Refresh()  'é carregado errado senão

        ' Stepping to the previous tab and back re-enters the current tab after the reload; on tab
        ' 0 nothing is done.
        If SSTab1.Tab > 0 Then

            SSTab1.Tab = SSTab1.Tab - 1
            SSTab1.Tab = SSTab1.Tab + 1

        End If

        ' Loading ends only after the tab switch, so events it raises are not taken as edits.
        lfLoading = 0

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        Exit Sub

    End Sub

    Private Sub optRetorno_Click(ByRef Index As Short)

        ' These options belong to the general parameters, saved through cmdAtualiza rather than
        ' through the row editors.
        If Not lfLoading Then
            'Mudanças têm que ser salvas - menu Férias
            lfAtualiza = True
            cmdAtualiza.Enabled = True
        End If

    End Sub

    Private Sub PL1_Change(Indice As Short, Status As Boolean) Handles PL1.Change

        ' Status True copies the picked code into the field chosen by Indice (0 absence code, 1
        ' deduction code); False clears that same field. The pointer is reset in both cases.
        If Status = True Then
            If Indice = 0 Then

                txRubFaltas.Text = PL1.Retorno1

            ElseIf Indice = 1 Then

                txRubDedFaltas.Text = PL1.Retorno1

            End If

        Else
            'foi selecionado um tipo de rubrica que não pode ser verba...

            If Indice = 0 Then
                txRubFaltas.Text = ""

            ElseIf Indice = 1 Then
                txRubDedFaltas.Text = ""

            End If
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub PL1_TrapError(Tipo As Short, CodErro As Integer, Descricao As String, OndeOcorreu As String) Handles PL1.TrapError
        ' Picklist errors go to the common handler with 16 and the title "Picklist", and the
        ' pointer is reset so the form does not stay busy.
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub txDescr_Change() Handles txDescr.Change

        If Not lfLoading Then

            ' Edit mode 2 is set only if the mode is not already 1; either way the row's save and
            ' cancel buttons stay tied to Grid1.
            If lfModoEdicao <> 1 Then
                lfModoEdicao = 2

                cmdSalva.Enabled = True
                cmdCancela.Enabled = True

            End If

        End If

    End Sub

    Private Sub txDiasAntes_Change() Handles txDiasAntes.Change

        If Not lfLoading Then

            ' Text fields outside the grids feed lfAtualiza, which Form_QueryUnload checks before
            ' closing.
            lfAtualiza = True

            cmdAtualiza.Enabled = True

        End If

    End Sub

    Private Sub txDirMax_Change() Handles txDirMax.Change

        If Not lfLoading Then

            lfAtualiza = True

            cmdAtualiza.Enabled = True

        End If

    End Sub

    Private Sub txeDataInicio_Change() Handles txeDataInicio.Change

        If Not lfLoading Then

            lfAtualiza = True

            cmdAtualiza.Enabled = True

        End If

    End Sub

    Private Sub txJRDescr_Change() Handles txJRDescr.Change

        If Not lfLoading Then

            ' Grid2's editors share lfModoEdicao with Grid1's, so a pending edit in either one
            ' blocks the close in Form_QueryUnload.
            If lfModoEdicao <> 1 Then

                lfModoEdicao = 2

                cmdJRSalva.Enabled = True
                cmdJRCancela.Enabled = True

            End If

        End If

    End Sub

    Private Sub txJRDireito_Change() Handles txJRDireito.Change

        If Not lfLoading Then

            If lfModoEdicao <> 1 Then

                lfModoEdicao = 2

                cmdJRSalva.Enabled = True
                cmdJRCancela.Enabled = True

            End If

        End If

    End Sub

    Private Sub txJRMaxFaltas_Change() Handles txJRMaxFaltas.Change

        If Not lfLoading Then

            lfAtualiza = True

            cmdAtualiza.Enabled = True

        End If

    End Sub

    Private Sub txJRMaxFaltas_KeyPress(ByRef KeyAscii As Short) Handles txJRMaxFaltas.KeyPress

        ' Enter (13) is swallowed, and a typed "." (46) is turned into "," (44), so decimals are
        ' always entered with a comma.
        If KeyAscii = 13 Then

            KeyAscii = 0

        End If

        If KeyAscii = 46 Then

            KeyAscii = 44

        End If

    End Sub

    Private Sub txJRQH_Change() Handles txJRQH.Change

        If Not lfLoading Then

            If lfModoEdicao <> 1 Then

                lfModoEdicao = 2

                cmdJRSalva.Enabled = True
                cmdJRCancela.Enabled = True

            End If

        End If

    End Sub

    Private Sub txJRRedDireito_Change() Handles txJRRedDireito.Change

        If Not lfLoading Then

            lfAtualiza = True

            cmdAtualiza.Enabled = True

        End If

    End Sub

    Private Sub txJRRedDireito_KeyPress(ByRef KeyAscii As Short) Handles txJRRedDireito.KeyPress

        ' Same key filter as txJRMaxFaltas: Enter dropped, "." replaced by ",".
        If KeyAscii = 13 Then

            KeyAscii = 0

        End If

        If KeyAscii = 46 Then

            KeyAscii = 44

        End If

    End Sub

    Private Sub txLimit_Change() Handles txLimit.Change

        If Not lfLoading Then

            If lfModoEdicao <> 1 Then

                lfModoEdicao = 2

                cmdSalva.Enabled = True
                cmdCancela.Enabled = True

            End If

        End If

    End Sub

    Private Sub txRed_Change() Handles txRed.Change

        If Not lfLoading Then

            If lfModoEdicao <> 1 Then

                lfModoEdicao = 2

                cmdSalva.Enabled = True
                cmdCancela.Enabled = True

            End If

        End If

    End Sub

    Private Sub txRubDedFaltas_Change() Handles txRubDedFaltas.Change

        If Not lfLoading Then

            lfAtualiza = True

            cmdAtualiza.Enabled = True

        End If

    End Sub

    Private Sub txRubFaltas_Change() Handles txRubFaltas.Change

        If Not lfLoading Then

            lfAtualiza = True

            cmdAtualiza.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' After the designer controls exist, the control arrays are built; each index follows its
    ''' place in the array literal, so frm(0) is frm_004, optRetorno(0) is optRetorno_001 and
    ''' optFCUsufruicao(0) is optFCUsufruicao_001, while opLegisFer(0) is opLegisFer_000.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        frm = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Frame)(New VBLibrary.VB6Frame() {frm_004, frm_003, frm_002, frm_001, frm_000})
        lstDados = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckedListBox)(New VBLibrary.VB6CheckedListBox() {lstDados_002})
        optRetorno = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optRetorno_001, optRetorno_000})
        optFCUsufruicao = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optFCUsufruicao_001, optFCUsufruicao_000})
        opLegisFer = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opLegisFer_000, opLegisFer_001})
        cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlist_001, cmdPlist_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The base Dispose runs in Finally, so it is still called when disposing the components
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
