' Event handlers for a report-options form. They configure a shared pick-list control for each
' lookup button and manage a grid of folhas whose column 2 holds a check picture as the selection
' mark. They also load the initial layout and combos, and keep dependent option groups and
' checkboxes consistent. The groups are the break criterion (opCriQbr), report type (opRel),
' OptAb, totals level (opRes), ordering (opOrdem) and selection scope (optOpc). No state is held
' in fields: each handler reads the current values of the other groups, so the final enabled and
' checked states depend on the order of clicks. Printing is passed to sImprime through the
' toolbar.
Imports VBLibrary
Imports ADODB
Imports CRSql80
Imports CRHstSal80
Imports CRResMgr80
Imports CRProg80
Imports CRLibFAD80
Imports CRDater80
Imports CRPLst80
Imports CRToolBar80
Imports CRSelMat80
Imports CRRelMgr80
Imports CRCadPes80
Imports CRPDR80
Imports CROpcMgr80
Imports CRSegMgr80
Imports CRRegMgr80
Imports CRLgnMgr80
Imports CRAudit80
Imports CRCldar80
Imports CREmpMgr80
Imports CRErro80
Imports CRLib80
Imports CRCnxMgr80
Imports CRLicMgr80
Imports CRCustom80

Partial Friend Class f76ResumosGrupoRubricasImp2
    Inherits VB6Form

    ''' <summary>
    ''' Index picks the lookup. PL1 gets the table and optional WHERE fragment in .Sql, and its code
    ''' and name columns plus the ordering clauses as separate properties, then Ativa opens it. An
    ''' Index outside 0 to 6 still calls Ativa with only the common properties set. Cases 2 and 4 do
    ''' not assign SqlOrdAlfa.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        With PL1
            .DBClasse = HSIS.BDClasse
            SetaConexao(.DBConexao)
            .Tipo = CRPLst80.crEnumTipoPickList.crPickNone
            .Indice = Index
            Select Case Index
                Case 0
                    ' The same button serves Lotação or Time, depending on which break criterion
                    ' is currently chosen.
                    If opCriQbr(0).Value Then
                        .Titulo = "Lotação"
                        .Campo1 = "lotCodLotacao"
                        .Campo2 = "lotDenominacao"
                        ' Values placed inside quoted SQL literals have each apostrophe doubled,
                        ' so a code such as A'B is sent as 'A''B'.
                        .Sql = "LOTACAO WHERE lotCodEmpresa='" & Replace(P_EmpLotac, "'", "''") & "' AND lotHabilitado=0"
                        .SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                        .SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
                    Else
                        .Titulo = "Times"
                        .Campo1 = "CodTime"
                        .Campo2 = "Denominacao"
                        .Sql = " PROJETO_TIME WHERE (Habilitado = 0 OR Habilitado Is Null)"
                        .SqlOrdCod = "ORDER BY CodTime ASC"
                        .SqlOrdAlfa = "ORDER BY Denominacao ASC"
                    End If
                Case 1 'Estrutura Lotação
                    .Titulo = "Estrutura Lotação"
                    .Campo1 = "eslLotacaoNroSeql"
                    .Campo2 = "eslLotacaoDenominacao"
                    .Sql = "ESTRUTURA_LOTACAO"
                    .SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
                    .SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"
                Case 2 'Ind Econ
                    .Titulo = "Indic. Econômicos"
                    .Campo1 = "iecCodIndicEconomico"
                    .Campo2 = "iecDenominacao"
                    .Sql = "INDIC_ECONOMICO"
                    .SqlOrdCod = "ORDER BY iecCodIndicEconomico ASC"
                Case 3   'Centro de Custo
                    .Titulo = "Centro de Custo"
                    .Campo1 = "ccuCodCentroCusto"
                    .Campo2 = "ccuDenominacao"
                    .Sql = "CENTRO_CUSTO WHERE ccuCodEmpresa='" & Replace(P_EmpCCusto, "'", "''") & "'"
                    .SqlOrdCod = "ORDER BY ccuCodCentroCusto ASC"
                    .SqlOrdAlfa = "ORDER BY ccuDenominacao ASC"
                Case 4 'Grupo de Rubricas
                    .Titulo = "Grupos de Rubricas"
                    .Campo1 = "grpCodGrupo"
                    .Campo2 = "grpDenominacao"
                    ' For module 20 with that custom ID, the lookup is narrowed to groups 16 and
                    ' 23 only.
                    If HSIS.NroModulo = 20 And HSIS.CustomID = "CST0080" Then
                        .Sql = "GRUPO WHERE grpCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "' and (grpCodGrupo = 16 or grpCodGrupo = 23)"
                    Else
                        .Sql = "GRUPO WHERE grpCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"
                    End If
                    .SqlOrdCod = "ORDER BY grpCodGrupo ASC"
                Case 5
                    .Titulo = "Estrutura Centro de Custo"
                    .Campo1 = "escCentrCusNroSeql"
                    .Campo2 = "escCentrCusDenominacao"
                    .Sql = "ESTRUTURA_CENTRO_CUSTO"
                    .SqlOrdCod = "ORDER BY escCentrCusNroSeql ASC"
                    .SqlOrdAlfa = "ORDER BY escCentrCusDenominacao ASC"
                Case 6 'Gps
                    .Titulo = "Gps"
                    .Campo1 = "grpCodGRPS"
                    .Campo2 = "grpDenominacao"
                    ' This filters by HSIS.CodEmpresa, not by one of the P_Emp values used in the
                    ' other cases.
                    .Sql = "GPRS WHERE grpCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                    .SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                    .SqlOrdAlfa = "ORDER BY grpDenominacao ASC"

            End Select
            .Ativa()
        End With

    End Sub

    ''' <summary>
    ''' Row 0 is the header, so the loop starts at 1. Only rows with a folha code in column 0 are
    ''' marked, which leaves the blank padding rows created in Form_Load untouched. This handler
    ''' only sets marks and never clears them.
    ''' </summary>
    Private Sub CmdSelTodasFolhas_Click() Handles CmdSelTodasFolhas.Click
        Dim lLin As Short

        For lLin = 1 To grCot.Rows - 1
            grCot.Row = lLin
            grCot.Col = 0
            If grCot.Text <> "" Then
                grCot.Col = 2
                grCot.CellPicture = picOk.Picture
            End If
        Next

    End Sub

    ''' <summary>
    ''' Button keys are trimmed before matching, and unknown keys do nothing. Because of Resume
    ''' Next, an error that sImprime does not handle returns here and is passed over.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VB6Button) Handles CRTBAR1.Clicado
        On Error Resume Next

        Select Case Trim(Button.Key)
            Case "SAI"
                VB6Methods.Unload6(Me)
            Case "IMPRIME"
                Call sImprime()
        End Select

    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Dim sSql As String
        Dim lRst As Recordset
        Dim iOpcao As Short
        Dim sResp As String
        CR77Lib.setaHelpContextID(Me)

        Me.Icon = FMDI.Icon
        Me.Top = 0
        Me.Left = 45
        FMDI.WindowState = System.Windows.Forms.FormWindowState.Maximized

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        SetaConexao(oGrupam.BD)

        ' sSql starts empty because it is built by appending pieces.
        sSql = ""
        ' The subdivision checkbox and the group combo only appear for CST0003. They start
        ' disabled until opEstrLot(1) or optOpc(3) enables them.
        If HSIS.CustomID <> "CST0003" Then
            chkSubDiv.Visible = False
            cbGrupo.Visible = False
        Else
            chkSubDiv.Visible = True
            chkSubDiv.Enabled = False
            cbGrupo.Visible = True
            cbGrupo.Enabled = False
            sSql = sSql & "Select Distinct parEmpConteudoParam FROM PARAMETRO_EMPRESA"
            sSql = sSql & " Where parEmpNroSequencial = 100"
            sSql = sSql & " ORDER BY parEmpConteudoParam ASC"
            lRst = HSIS.BDConexao.Execute(sSql)
            cbGrupo.AddItem("TODOS")
            While Not lRst.EOF
                cbGrupo.AddItem(lRst.Fields("parEmpConteudoParam").Value)
                lRst.MoveNext()
            End While
            lRst.Close()
            cbGrupo.ListIndex = 0
        End If
        ' The fourth selection option is only available when CR_Restricao is 0.
        If oSegMgr.CR_Restricao = 0 Then optOpc(3).Enabled = True Else optOpc(3).Enabled = False


        ' For other custom IDs the two export checkboxes move up to Top 310, taking the place of
        ' the hidden chkExpAbs.
        If HSIS.CustomID <> "CST0059" Then
            chk19Colunas.Top = 310
            ChkExpTxt.Top = 310
            chkExpAbs.Visible = False
        End If

        With grCot
            ' The row count fills the visible height at 235 per row. For example, a height of 4800
            ' gives 4800/235 = 20.4, which CInt turns into 20 rows: one header and 19 data rows.
            .Rows = CInt(CType(grCot, VB6Control).Height / 235)
            .Cols = 7
            .ColWidth(0) = 600
            .ColWidth(1) = 3830
            .ColWidth(2) = 375
            .ColWidth(3) = 850
            .ColWidth(4) = 1125
            .ColWidth(5) = 1125
            .ColWidth(6) = 800

            .FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

            ' Column 2 has the header "?" and holds the picOk picture that the click handlers use
            ' as the selection mark.
            .Row = 0
            .Col = 0 : .Text = "Folha"
            .Col = 1 : .Text = "Denominação"
            .Col = 2 : .Text = "?"
            .Col = 3 : .Text = "Compet."
            .Col = 4 : .Text = "Inic. Vig."
            .Col = 5 : .Text = "Fim Vig."
            .Col = 6 : .Text = "Carac."
        End With
        oModObj.CR_sCarregaFiliais(cbFilial, 2)
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR_s77SetRPreviewDim(Report1, Me.Caption)

        optOpc(0).Value = True
        ' Module option 6/13 is read as text and trimmed; "1" or "2" gives a nonzero iOpcao and
        ' anything else gives 0. Only zero versus nonzero matters below.
        Call oFAD.CR_fGetOpcaoModulo(6, 13, sResp)
        sResp = Trim(sResp)
        If sResp = "1" Then
            iOpcao = 1
        ElseIf sResp = "2" Then
            iOpcao = 2
        Else
            iOpcao = 0
        End If
        ' The Time break criterion is shown only when I_PacRelTime is nonzero and the module
        ' option is 1 or 2.
        If I_PacRelTime = 0 Or iOpcao = 0 Then
            opCriQbr(3).Visible = False
        Else
            opCriQbr(3).Visible = True
            chkPagNova.Text = "Página Nova na Quebra da Lotação/Time"
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
    End Sub

    ''' <summary>
    ''' The toggle works on the grid's current Row. Column 0 is checked first so empty padding rows
    ''' cannot be marked. The picture is compared by reference with Is, and unmarking assigns an
    ''' empty picture. The handler leaves Col at 2.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click
        grCot.Col = 0
        If grCot.Text <> "" Then
            grCot.Col = 2
            If grCot.CellPicture Is picOk.Picture Then
                grCot.CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
            Else
                grCot.CellPicture = picOk.Picture
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index is the break criterion just chosen: 0 Lotação, 1 GPS, 2 C.Custo, 3 Time, as the
    ''' captions set below show. Both branches reset ChkDesprezaFilial to 0, so it is enabled only
    ''' for C.Custo with opRes(2) and always starts unchecked.
    ''' </summary>
    Private Sub opCriQbr_Click(ByRef Index As Short)

        If opRes(2).Value And Index = 2 Then
            ChkDesprezaFilial.Value = 0
            ChkDesprezaFilial.Enabled = True
        Else
            ChkDesprezaFilial.Value = 0
            ChkDesprezaFilial.Enabled = False
        End If
        ' CPF grouping needs both ordering 2 and the C.Custo break, the same rule that
        ' opOrdem_Click and OptAb_Click apply.
        If opOrdem(2).Value And Index = 2 Then
            ChkAgrupCPF.Enabled = True
        Else
            ChkAgrupCPF.Enabled = False
            ChkAgrupCPF.Value = 0
        End If
        ' Each branch relabels the specific-selection option and the totals level to match the
        ' criterion. If the specific option is selected but its code field is empty, the selection
        ' falls back to optOpc(1).
        If Index = 0 Then  'por lotacao
            lblLotacaoTime.Text = "Lotação"
            chkMO.Value = 0
            chkMO.Enabled = False
            optOpc(2).Caption = "Lotação Específica"
            opRes(2).Caption = "Lotação"
            If Trim(txNomeLotacao.Text) = "" And optOpc(2).Value Then
                optOpc(1).Value = True
            End If
            opRel(1).Enabled = True
        ElseIf Index = 2 Then
            optOpc(2).Caption = "C.Custo Específico"
            opRes(2).Caption = "C.Custo"
            If Trim(txNomeCentroCusto.Text) = "" And optOpc(2).Value Then
                optOpc(1).Value = True
            End If
            opRel(0).Value = True
            opRel(1).Enabled = False
            chkMO.Enabled = True
        ElseIf Index = 1 Then
            chkMO.Value = 0
            chkMO.Enabled = False
            optOpc(2).Caption = "GPS Específica"
            opRes(2).Caption = "GPS"
            If Trim(txCodGRPS.Text) = "" And optOpc(2).Value Then
                optOpc(1).Value = True
            End If
            opRel(0).Value = True
            opRel(1).Enabled = False
            'por Time
        ElseIf Index = 3 Then
            lblLotacaoTime.Text = "Time"
            chkMO.Value = 0
            chkMO.Enabled = False
            optOpc(2).Caption = "Time Específico"
            opRes(2).Caption = "Time"
            ' Time reuses the lotação text field, which is why lblLotacaoTime is relabeled.
            If Trim(txNomeLotacao.Text) = "" And optOpc(2).Value Then
                optOpc(1).Value = True
            End If
            opRel(1).Enabled = True
        End If

        ' This page-break block is repeated in opRel_Click, OptAb_Click and opRes_Click,
        ' so keep them in step. Detail (opRel(1)) defaults the break on. Summary with OptAb(1)
        ' defaults it off and offers it only for Lotação or GPS.
        If opRes(2).Value And opRel(1).Value Then
            chkPagNova.Caption = "Página Nova na Quebra da Lotação"
            chkPagNova.Enabled = True
            chkPagNova.Value = 1
        ElseIf opRes(2).Value And OptAb(1).Value And opRel(0).Value Then
            If opCriQbr(0).Value Then
                chkPagNova.Caption = "Página Nova na Quebra da Lotação"
                chkPagNova.Enabled = True
                chkPagNova.Value = 0
            ElseIf opCriQbr(1).Value Then
                chkPagNova.Caption = "Página Nova na Quebra da GPS"
                chkPagNova.Enabled = True
                chkPagNova.Value = 0
            Else
                chkPagNova.Enabled = False
            End If
        Else
            chkPagNova.Enabled = False
        End If

        ' The export checkboxes are offered only for the Lotação and Time breaks, and chkExpAbs
        ' additionally needs OptAb(1). Every other criterion clears and disables all three. In
        ' cases 0 and 3, ChkExpTxt keeps whatever state it had.
        Select Case Index
            Case 0, 3
                chk19Colunas.Enabled = True
                If OptAb(1).Value = True Then
                    chkExpAbs.Enabled = True
                Else
                    chkExpAbs.Value = 0
                    chkExpAbs.Enabled = False
                End If
            Case Else
                chk19Colunas.Value = 0
                chk19Colunas.Enabled = False
                ChkExpTxt.Value = 0
                ChkExpTxt.Enabled = False
                chkExpAbs.Value = 0
                chkExpAbs.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' This handler only acts for CST0003. chkSubDiv is enabled for Index 1 but keeps its value
    ''' when disabled.
    ''' </summary>
    Private Sub opEstrLot_Click(ByRef Index As Short)
        '  Criterio de Exibicao da Estrutura de Lotacao
        If HSIS.CustomID = "CST0003" Then
            If Index = 1 Then
                chkSubDiv.Enabled = True
            Else
                chkSubDiv.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The checkbox value is not cleared here when it becomes disabled.
    ''' </summary>
    Private Sub opOrdem_Click(ByRef Index As Short)
        If opOrdem(2).Value And opCriQbr(2).Value Then
            Me.ChkAgrupCPF.Enabled = True
        Else
            Me.ChkAgrupCPF.Enabled = False
        End If
    End Sub

    Private Sub opRel_Click(ByRef Index As Short)

        ' Index 1 forces OptAb(1) and locks OptAb(0). It clears the subtitle and all cotation
        ' fields, disables the alternative-currency frame, and removes totals.
        If Index = 1 Then
            OptAb(1).Value = True
            OptAb(0).Enabled = False
            subTitulo.Text = ""
            Label14.Visible = False
            subTitulo.Visible = False
            txCodIndic.Text = ""
            txNomeIndic.Text = ""
            txeDataCotac.Text = ""
            txValorCotac.Text = ""
            txMultiplCotac.Text = ""
            txDivisCotac.Text = ""
            frMoedaAlt.Enabled = False
            ' Orderings 2 and 3 are not allowed for this report type, so a current choice of
            ' either moves to ordering 0 before both are disabled.
            If opOrdem(2).Value Then
                opOrdem(0).Value = True
            End If

            'Se o relatorio selecionado for Resumo (Qualquer Nivel),
            'caso a Op??o de Ordena??o Selecionada for por (CPF ou CBO Ocupacao) ele deve ser convertido
            'para Ordem por Nome da Folha
            If opOrdem(3).Value Then
                opOrdem(0).Value = True
            End If
            opOrdem(2).Enabled = False
            opOrdem(3).Enabled = False
            chkTotal.Value = 0
            chkTotal.Enabled = False
        Else
            ' Orderings 2 and 3 come back only if OptAb(1) is selected. chkTotal is set back to 1
            ' each time, whatever the user chose before.
            OptAb(0).Enabled = True
            Label14.Visible = True
            subTitulo.Visible = True
            frMoedaAlt.Enabled = True
            If OptAb(1).Value Then
                opOrdem(2).Enabled = True
                opOrdem(3).Enabled = True
            End If
            chkTotal.Value = 1
            chkTotal.Enabled = True
        End If

        If opRes(2).Value And opRel(1).Value Then
            chkPagNova.Caption = "Página Nova na Quebra da Lotação"
            chkPagNova.Enabled = True
            chkPagNova.Value = 1
        ElseIf opRes(2).Value And OptAb(1).Value And opRel(0).Value Then
            If opCriQbr(0).Value Then
                chkPagNova.Caption = "Página Nova na Quebra da Lotação"
                chkPagNova.Enabled = True
                chkPagNova.Value = 0
            ElseIf opCriQbr(1).Value Then
                chkPagNova.Caption = "Página Nova na Quebra da GPS"
                chkPagNova.Enabled = True
                chkPagNova.Value = 0
            Else
                chkPagNova.Enabled = False
            End If
        Else
            chkPagNova.Enabled = False
        End If

        ' Index 0 enables chk19Colunas without checking the break criterion. chkExpAbs follows
        ' OptAb(1) as in opCriQbr_Click.
        Select Case Index
            Case 0  'Resumo
                chk19Colunas.Enabled = True
                If OptAb(1).Value = True Then
                    chkExpAbs.Enabled = True
                Else
                    chkExpAbs.Value = 0
                    chkExpAbs.Enabled = False
                End If
            Case Else
                chk19Colunas.Value = 0
                chk19Colunas.Enabled = False
                ChkExpTxt.Value = 0
                ChkExpTxt.Enabled = False
                chkExpAbs.Value = 0
                chkExpAbs.Enabled = False
        End Select


    End Sub

    ''' <summary>
    ''' Besides the shared page-break rule, ChkDesprezaFilial is enabled only when opRes(2),
    ''' opRel(0) and the C.Custo break are all selected. It is reset to 0 on every path.
    ''' </summary>
    Private Sub opRes_Click(ByRef Index As Short)
        If opRes(2).Value And opRel(1).Value Then
            chkPagNova.Caption = "Página Nova na Quebra da Lotação"
            chkPagNova.Enabled = True
            chkPagNova.Value = 1
        ElseIf opRes(2).Value And OptAb(1).Value And opRel(0).Value Then
            If opCriQbr(0).Value Then
                chkPagNova.Caption = "Página Nova na Quebra da Lotação"
                chkPagNova.Enabled = True
                chkPagNova.Value = 0
            ElseIf opCriQbr(1).Value Then
                chkPagNova.Caption = "Página Nova na Quebra da GPS"
                chkPagNova.Enabled = True
                chkPagNova.Value = 0
            Else
                chkPagNova.Enabled = False
                ChkDesprezaFilial.Enabled = False
                ChkDesprezaFilial.Value = 0
            End If
        Else
            chkPagNova.Enabled = False
        End If
        If opRes(2).Value And opRel(0).Value Then
            If opCriQbr(2).Value Then
                ChkDesprezaFilial.Enabled = True
                ChkDesprezaFilial.Value = 0
            Else
                ChkDesprezaFilial.Enabled = False
                ChkDesprezaFilial.Value = 0
            End If
        Else
            ChkDesprezaFilial.Enabled = False
            ChkDesprezaFilial.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' OptAb(0) disables every ordering option and clears CPF grouping and chkExpAbs. It does not
    ''' change which ordering is selected.
    ''' </summary>
    Private Sub OptAb_Click(ByRef Index As Short)

        If OptAb(0).Value Then
            opOrdem(0).Enabled = False
            opOrdem(1).Enabled = False
            opOrdem(2).Enabled = False
            opOrdem(3).Enabled = False
            ChkAgrupCPF.Enabled = False
            ChkAgrupCPF.Value = 0
            chkExpAbs.Value = 0
            chkExpAbs.Enabled = False
        Else
            ' With OptAb(1), orderings 0 and 1 are always available, while 2 and 3 stay locked
            ' when opRel(1) is selected. If ordering 2 is already chosen, CPF grouping is enabled
            ' only under the C.Custo break and is unchecked.
            opOrdem(0).Enabled = True
            opOrdem(1).Enabled = True
            If opRel(1).Value = True Then
                opOrdem(2).Enabled = False
                opOrdem(3).Enabled = False
            ElseIf opOrdem(2).Value = True Then
                Me.ChkAgrupCPF.Enabled = opCriQbr(2).Value
                ChkAgrupCPF.Value = 0
                opOrdem(2).Enabled = True
                opOrdem(3).Enabled = True
            Else
                opOrdem(2).Enabled = True
                opOrdem(3).Enabled = True
            End If
            ' Here chkExpAbs is enabled for OptAb(1) whatever the break criterion is.
            chkExpAbs.Enabled = True
        End If
        If opRes(2).Value And opRel(1).Value Then
            chkPagNova.Caption = "Página Nova na Quebra da Lotação"
            chkPagNova.Enabled = True
            chkPagNova.Value = 1
        ElseIf opRes(2).Value And OptAb(1).Value And opRel(0).Value Then
            If opCriQbr(0).Value Then
                chkPagNova.Caption = "Página Nova na Quebra da Lotação"
                chkPagNova.Enabled = True
                chkPagNova.Value = 0
            ElseIf opCriQbr(1).Value Then
                chkPagNova.Caption = "Página Nova na Quebra da GPS"
                chkPagNova.Enabled = True
                chkPagNova.Value = 0
            Else
                chkPagNova.Enabled = False
            End If
        Else
            chkPagNova.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' For CST0003 the group combo is usable only with option 3, which Form_Load enables only
    ''' without restriction.
    ''' </summary>
    Private Sub optOpc_Click(ByRef Index As Short)
        If HSIS.CustomID = "CST0003" Then
            If Index = 3 Then
                cbGrupo.Enabled = True
            Else
                cbGrupo.Enabled = False
            End If
        End If
        ' The selection scope limits the totals levels: options 0 and 3 allow all three, option 1
        ' removes level 0 and moves a level-0 choice to level 1, and option 2 allows and selects
        ' only level 2.
        If Index = 0 Or Index = 3 Then
            opRes(0).Enabled = True
            opRes(1).Enabled = True
            opRes(2).Enabled = True
        ElseIf Index = 1 Then
            opRes(0).Enabled = False
            opRes(1).Enabled = True
            opRes(2).Enabled = True
            If opRes(0).Value Then opRes(1).Value = True
        ElseIf Index = 2 Then
            opRes(0).Enabled = False
            opRes(1).Enabled = False
            opRes(2).Enabled = True
            opRes(2).Value = True
        End If
    End Sub


End Class
