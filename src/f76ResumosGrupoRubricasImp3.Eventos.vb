' Drives a report-options form: it fills a grid of folhas that the user marks or unmarks with a
' picture, opens pick lists chosen by index, and keeps a set of option buttons and check boxes
' consistent with each other. Form_Load sets the connection, the optional grupo combo, the grid
' headings, the filial combo and the report manager, and only then selects the first optOpc. Each
' option-button handler reads the current Value of the other arrays and enables, disables, checks
' or re-selects dependent controls, so the final state depends on the order of clicks. Nearly the
' same chkPagNova rule is repeated in four handlers and must be kept in step. Printing is handed
' to sImprime from the toolbar.
Partial Class f76ResumosGrupoRubricasImp3
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Option-button arrays whose Index is passed to the matching _Click handler. The handlers read
    ''' each other's arrays by fixed positions (for example opRes(2), opRel(1), optOpc(4)), so those
    ''' positions must keep their meaning.
    ''' </summary>
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public OptAb As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opCriQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opRel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opRes As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    ''' <summary>
    ''' Clears the selection picture in column 2 for every grid row that has a folha code in column
    ''' 0. Row 0 holds the headings and is skipped, and blank rows are left alone.
    ''' </summary>
    Private Sub CmdDesTodasFolhas_Click() Handles CmdDesTodasFolhas.Click
        ' Short is enough here because the grid's row count comes from its height and stays small.
        Dim iRow As Short
        With grCot
            For iRow = 1 To .Rows - 1
                .Row = iRow
                .Col = 0
                If .Text <> "" Then
                    .Col = 2
                    .CellPicture = VBLibrary.VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' Sets up the shared pick list PL1 for the list picked by Index and then activates it. Index 0
    ''' to 7 selects the table, the code and description columns and the filters. Any other value
    ''' matches no case, so the title and SQL already on PL1 stay as they were. The wait cursor set
    ''' first is not restored in this method.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        MousePointer = 11
        With PL1
            'variaveis de uso comum (Utilizadas por diferentes OBJETOS).
            '----------------------------------------------------------
            .DBClasse = HSIS.BDClasse
            CR77LibLogin.SetaConexao(PL1.DBConexao)
            '----------------------------------------------------------

            .Tipo = CRPLST80.crEnumTipoPickList.crPickList_Normal
            .Indice = Index
            Select Case Index
                Case 0 'Lotação
                    .Titulo = "Lotação"
                    .Campo1 = "lotCodLotacao"
                    .Campo2 = "lotDenominacao"
                    ' Replace doubles each single quote in the empresa value so that the value
                    ' stays inside the quoted SQL literal. Only enabled lotações (lotHabilitado=0)
                    ' are listed.
                    .Sql = "LOTACAO WHERE lotCodEmpresa='" & Replace(P_EmpLotac, "'", "''") & "' AND lotHabilitado=0"
                    .SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                    .SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
                Case 1 'Estrutura Lotação
                    .Titulo = "Estrutura Lotação"
                    .Campo1 = "eslLotacaoNroSeql"
                    .Campo2 = "eslLotacaoDenominacao"
                    .Sql = "ESTRUTURA_LOTACAO"
                    .SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
                    .SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"
                Case 2 'Indicadores Econômicos
                    .Titulo = "Indic. Econômicos"
                    .Campo1 = "iecCodIndicEconomico"
                    .Campo2 = "iecDenominacao"
                    ' No alphabetic ordering is set for this list, so only code order is given to
                    ' PL1.
                    .Sql = "INDIC_ECONOMICO"
                    .SqlOrdCod = "ORDER BY iecCodIndicEconomico ASC"
                Case 3 'Centro de Custo
                    .Titulo = "Centro de Custo"
                    .Campo1 = "ccuCodCentroCusto"
                    .Campo2 = "ccuDenominacao"
                    .Sql = "CENTRO_CUSTO WHERE ccuCodEmpresa='" & Replace(P_EmpCCusto, "'", "''") & "'"
                    .SqlOrdCod = "ORDER BY ccuCodCentroCusto ASC"
                    .SqlOrdAlfa = "ORDER BY ccuDenominacao ASC"
                Case 4 'Grupos de Rubrica
                    .Titulo = "Grupos de Rubricas"
                    .Campo1 = "grpCodGrupo"
                    .Campo2 = "grpDenominacao"
                    ' With module 20 and this custom ID, the list is narrowed to grupos 16 and 23.
                    ' Otherwise every grupo of the empresa is listed.
                    If (HSIS.NroModulo = 20) And (HSIS.CustomID = "CST0080") Then
                        .Sql = "GRUPO WHERE grpCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "' and (grpCodGrupo = 16 or grpCodGrupo = 23)"
                    Else
                        .Sql = "GRUPO WHERE grpCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"
                    End If
                    ' As with indicators, only code order is set for grupos.
                    .SqlOrdCod = "ORDER BY grpCodGrupo ASC"
                Case 5 'Estrutura Centro de Custo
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
                    ' The filter uses HSIS.CodEmpresa, not one of the P_Emp values used by the
                    ' other lists. Rows where the enabled flag is 0 or Null are both kept.
                    .Sql = "GPRS WHERE grpCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                    .SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                    .SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
                Case 7 'Unidade de Negocio 
                    .Titulo = "Unidade de Negócio"
                    .Campo1 = "CodUnidade"
                    .Campo2 = "Denominacao"
                    .Sql = "UNIDADE_NEGOCIO WHERE CodEmpresaLotacao = '" & Replace(P_EmpLotac, "'", "''") & "'"
                    .SqlOrdCod = "ORDER BY CodUnidade ASC"
                    .SqlOrdAlfa = "ORDER BY Denominacao ASC"
            End Select
            .Ativa()
        End With
    End Sub
    ''' <summary>
    ''' Mirror of CmdDesTodasFolhas_Click. It puts picOk's picture in column 2 of each row with a
    ''' folha code, which grCot_Click later compares by reference.
    ''' </summary>
    Private Sub CmdSelTodasFolhas_Click() Handles CmdSelTodasFolhas.Click
        Dim iRow As Short
        With grCot
            For iRow = 1 To .Rows - 1
                .Row = iRow
                .Col = 0
                If .Text <> "" Then
                    .Col = 2
                    .CellPicture = picOk.Picture
                End If
            Next
        End With
    End Sub
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        ' Errors raised while unloading or printing are skipped silently. Any key other than SAI
        ' or IMPRIME does nothing.
        On Error Resume Next
        Select Case Button.Key
            Case "SAI" : VBLibrary.VB6Methods.Unload6(Me)

            Case "IMPRIME" : sImprime()
        End Select
    End Sub
    ''' <summary>
    ''' The order matters. The connection is set first, the custom-only combo is filled, optOpc(3)
    ''' is gated by the restriction level, and the grid is laid out. The initial option is chosen
    ''' only at the end, once every control it affects is ready.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        Me.Top = 45
        Me.Left = 45
        FMDI.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")
        CR77LibLogin.SetaConexao(oGrupam.BD)

        Dim p As String
        Dim adoRS As ADODB.Recordset
        p = ""
        ' chkSubDiv and cbGrupo exist only for custom ID CST0003. They start disabled and are
        ' enabled later by opEstrLot_Click and optOpc_Click.
        If HSIS.CustomID <> "CST0003" Then
            chkSubDiv.Visible = False
            cbGrupo.Visible = False
        Else
            chkSubDiv.Visible = True
            chkSubDiv.Enabled = False
            cbGrupo.Visible = True
            cbGrupo.Enabled = False
            p = "Select Distinct parEmpConteudoParam FROM PARAMETRO_EMPRESA"
            p = p & " Where parEmpNroSequencial = 100"
            p = p & " ORDER BY parEmpConteudoParam ASC"
            adoRS = HSIS.BDConexao.Execute(p)
            cbGrupo.AddItem("TODOS", -1)
            While Not adoRS.EOF
                cbGrupo.AddItem(adoRS.Fields("parEmpConteudoParam").Value, -1)
                adoRS.MoveNext()
            End While
            adoRS.Close()
            cbGrupo.ListIndex = 0
        End If

        ' Option 3 of optOpc can be chosen only when the security manager reports no restriction
        ' (0).
        If CR77Lib.oSegMgr.CR_Restricao = 0 Then
            optOpc(3).Enabled = True
        Else
            optOpc(3).Enabled = False
        End If

        With grCot
            ' The row count follows the grid's height. For example, a height of 4700 gives 4700 /
            ' 235 = 20 rows, including the heading row 0.
            .Rows = .Height / 235
            .Cols = 7
            .ColWidth(0) = 600
            .ColWidth(1) = 5500
            .ColWidth(2) = 375
            .ColWidth(3) = 850
            .ColWidth(4) = 1125
            .ColWidth(5) = 1125
            .ColWidth(6) = 800
            .FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(5) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(6) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .Row = 0
            .Col = 0
            .Text = "Folha"
            .Col = 1
            .Text = "Denominação"
            .Col = 2
            ' Column 2 holds no text. It shows the picOk picture that marks a folha as selected.
            .Text = "?"
            .Col = 3
            .Text = "Compet."
            .Col = 4
            .Text = "Inic. Vig."
            .Col = 5
            .Text = "Fim Vig."
            .Col = 6
            .Text = "Carac."
        End With

        ' Popula o combo de filiais.
        oModObj.CR_sCarregaFiliais(cbFilial, 2)

        ' A new report manager is created on each load and gets the form caption for its preview.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        optOpc(0).Value = True
    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
    End Sub
    ''' <summary>
    ''' Toggles the selection mark on the clicked row, but only if that row has a folha code. The
    ''' check uses reference identity with picOk.Picture, so a cell set from any other picture
    ''' object counts as unmarked and becomes marked.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click
        With grCot
            .Col = 0
            If .Text <> "" Then
                .Col = 2
                If .CellPicture Is picOk.Picture Then
                    .CellPicture = VBLibrary.VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
                Else
                    .CellPicture = picOk.Picture
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Index 0, 1 and 2 are the lotação, GPS and centro de custo break criteria, as the captions
    ''' set below show. Every branch recomputes the dependent controls from the current values of
    ''' the other arrays.
    ''' </summary>
    Private Sub opCriQbr_Click(ByRef Index As Short)
        ' ChkDesprezaFilial is always unchecked here. It stays enabled only for the centro de
        ' custo break while opRes(2) is selected.
        If opRes(2).Value And Index = 2 Then
            ChkDesprezaFilial.Value = System.Windows.Forms.CheckState.Unchecked
            ChkDesprezaFilial.Enabled = True
        Else
            ChkDesprezaFilial.Value = System.Windows.Forms.CheckState.Unchecked
            ChkDesprezaFilial.Enabled = False
        End If


        ' ChkAgrupCPF needs both ordering option 2 and the centro de custo break. In any other
        ' combination it is disabled and unchecked.
        If opOrdem(2).Value And Index = 2 Then
            ChkAgrupCPF.Enabled = True
        Else
            ChkAgrupCPF.Enabled = False
            ChkAgrupCPF.Value = System.Windows.Forms.CheckState.Unchecked
        End If

        If Index = 0 Then
            'por lotação
            chkMO.Value = System.Windows.Forms.CheckState.Unchecked
            chkMO.Enabled = False
            optOpc(2).Caption = "Lotação Específica"
            opRes(2).Caption = "Lotação"
            ' If a specific item is selected but no item has been filled in for the new criterion,
            ' the selection falls back to optOpc(1).
            If Trim(txNomeLotacao.Text) = "" And optOpc(2).Value = True Then
                optOpc(1).Value = True
            End If
            opRel(1).Enabled = True
        ElseIf Index = 2 Then
            'por c. custo
            optOpc(2).Caption = "C.Custo Específico"
            opRes(2).Caption = "C.Custo"
            If Trim(txNomeCentroCusto.Text) = "" And optOpc(2).Value = True Then
                optOpc(1).Value = True
            End If
            ' The GPS and centro de custo breaks force opRel(0) and lock opRel(1). Only the
            ' lotação break leaves opRel(1) available.
            opRel(0).Value = True
            opRel(1).Enabled = False
            chkMO.Enabled = True
        ElseIf Index = 1 Then
            chkMO.Value = System.Windows.Forms.CheckState.Unchecked
            chkMO.Enabled = False
            optOpc(2).Caption = "GPS Específica"
            opRes(2).Caption = "GPS"
            If Trim(txCodGRPS.Text) = "" And optOpc(2).Value = True Then
                optOpc(1).Value = True
            End If
            opRel(0).Value = True
            opRel(1).Enabled = False
        End If

        ' The same chkPagNova rule appears in opRel_Click, opRes_Click and OptAb_Click. With
        ' opRes(2) and opRel(1), the box is checked with the lotação caption. With opRes(2),
        ' OptAb(1) and opRel(0), it is offered unchecked, and its caption follows opCriQbr 0 or 1.
        ' In all other cases it is disabled, but its check state is left unchanged.
        If opRes(2).Value = True And opRel(1).Value = True Then
            chkPagNova.Caption = "Página Nova na Quebra da Lotação"
            chkPagNova.Enabled = True
            chkPagNova.Value = System.Windows.Forms.CheckState.Checked
        ElseIf opRes(2).Value = True And OptAb(1).Value = True And opRel(0).Value = True Then
            If opCriQbr(0).Value = True Then
                chkPagNova.Caption = "Página Nova na Quebra da Lotação"
                chkPagNova.Enabled = True
                chkPagNova.Value = System.Windows.Forms.CheckState.Unchecked
            ElseIf opCriQbr(1).Value = True Then
                chkPagNova.Caption = "Página Nova na Quebra da GPS"
                chkPagNova.Enabled = True
                chkPagNova.Value = System.Windows.Forms.CheckState.Unchecked
            Else
                chkPagNova.Enabled = False
            End If
        Else
            chkPagNova.Enabled = False
        End If

        ' The 19-column and text-export options exist only for the lotação break. Other breaks
        ' clear and lock both.
        Select Case Index
            Case 0
                chk19Colunas.Enabled = True
            Case Else
                chk19Colunas.Value = System.Windows.Forms.CheckState.Unchecked
                chk19Colunas.Enabled = False

                ChkExpTxt.Value = System.Windows.Forms.CheckState.Unchecked
                ChkExpTxt.Enabled = False
        End Select

        ' opRes(3) is allowed only with the lotação break. If it was selected under another break,
        ' the selection moves to opRes(2).
        If Index <> 0 Then
            opRes(3).Enabled = False
            If Index <> 0 And opRes(3).Value = True Then
                opRes(2).Value = True

            End If
        Else
            opRes(3).Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Takes effect only for custom ID CST0003, where chkSubDiv is enabled just for Index 1. For
    ''' other IDs the handler changes nothing.
    ''' </summary>
    Private Sub opEstrLot_Click(ByRef Index As Short)
        If HSIS.CustomID = "CST0003" Then
            If Index = 1 Then
                chkSubDiv.Enabled = True
            Else
                chkSubDiv.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same rule as in opCriQbr_Click: ChkAgrupCPF is enabled only when opOrdem(2) and opCriQbr(2)
    ''' are both selected. Unlike there, its check state is not cleared here.
    ''' </summary>
    Private Sub opOrdem_Click(ByRef Index As Short)
        If opOrdem(2).Value Then
            If opCriQbr(2).Value Then
                ChkAgrupCPF.Enabled = True
            Else
                ChkAgrupCPF.Enabled = False
            End If
        Else
            ChkAgrupCPF.Enabled = False
        End If
    End Sub
    Private Sub opRel_Click(ByRef Index As Short)
        ' Choosing opRel(1) forces OptAb(1), hides and clears the subtitle, and empties the
        ' indicator and rate fields. Ordering options 2 and 3 are moved back to 0 and locked, and
        ' the total box is cleared and disabled.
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
            If opOrdem(2).Value Then
                opOrdem(0).Value = True
            End If

            If opOrdem(3).Value Then
                opOrdem(0).Value = True
            End If
            opOrdem(2).Enabled = False
            opOrdem(3).Enabled = False
            chkTotal.Value = System.Windows.Forms.CheckState.Unchecked
            chkTotal.Enabled = False
        Else
            ' Going back to opRel(0) re-enables those controls. Ordering options 2 and 3 return
            ' only if OptAb(1) is selected, and chkTotal is checked again, so any earlier manual
            ' choice is overwritten.
            OptAb(0).Enabled = True
            Label14.Visible = True
            subTitulo.Visible = True
            frMoedaAlt.Enabled = True
            If OptAb(1).Value Then
                opOrdem(2).Enabled = True
                opOrdem(3).Enabled = True
            End If
            chkTotal.Value = System.Windows.Forms.CheckState.Checked
            chkTotal.Enabled = True
        End If

        ' Same chkPagNova rule as in opCriQbr_Click. It is repeated here because changing opRel
        ' changes its inputs.
        If opRes(2).Value = True And opRel(1).Value = True Then
            chkPagNova.Caption = "Página Nova na Quebra da Lotação"
            chkPagNova.Enabled = True
            chkPagNova.Value = System.Windows.Forms.CheckState.Checked
        ElseIf opRes(2).Value = True And OptAb(1).Value = True And opRel(0).Value = True Then
            If opCriQbr(0).Value = True Then
                chkPagNova.Caption = "Página Nova na Quebra da Lotação"
                chkPagNova.Enabled = True
                chkPagNova.Value = System.Windows.Forms.CheckState.Unchecked
            ElseIf opCriQbr(1).Value = True Then
                chkPagNova.Caption = "Página Nova na Quebra da GPS"
                chkPagNova.Enabled = True
                chkPagNova.Value = System.Windows.Forms.CheckState.Unchecked
            Else
                chkPagNova.Enabled = False
            End If
        Else
            chkPagNova.Enabled = False
        End If

        ' As with the lotação break, the 19-column and text-export options are allowed only for
        ' Index 0 and are cleared for any other.
        Select Case Index
            Case 0
                'Analítico
                chk19Colunas.Enabled = True

            Case Else
                'Resumido
                chk19Colunas.Value = System.Windows.Forms.CheckState.Unchecked
                chk19Colunas.Enabled = False

                ChkExpTxt.Value = System.Windows.Forms.CheckState.Unchecked
                ChkExpTxt.Enabled = False
        End Select
    End Sub
    Private Sub opRes_Click(ByRef Index As Short)
        ' Same chkPagNova rule as the other handlers, except that this last fallback also clears
        ' and disables ChkDesprezaFilial.
        If opRes(2).Value = True And opRel(1).Value = True Then
            chkPagNova.Caption = "Página Nova na Quebra da Lotação"
            chkPagNova.Enabled = True
            chkPagNova.Value = System.Windows.Forms.CheckState.Checked
        ElseIf opRes(2).Value = True And OptAb(1).Value = True And opRel(0).Value = True Then
            If opCriQbr(0).Value = True Then
                chkPagNova.Caption = "Página Nova na Quebra da Lotação"
                chkPagNova.Enabled = True
                chkPagNova.Value = System.Windows.Forms.CheckState.Unchecked
            ElseIf opCriQbr(1).Value = True Then
                chkPagNova.Caption = "Página Nova na Quebra da GPS"
                chkPagNova.Enabled = True
                chkPagNova.Value = System.Windows.Forms.CheckState.Unchecked
            Else
                chkPagNova.Enabled = False
                ChkDesprezaFilial.Enabled = False
                ChkDesprezaFilial.Value = System.Windows.Forms.CheckState.Unchecked
            End If
        Else
            chkPagNova.Enabled = False
        End If

        ' ChkDesprezaFilial is offered, unchecked, only for opRes(2) with opRel(0) and the centro
        ' de custo break. It is unchecked in every path.
        If opRes(2).Value = True And opRel(0).Value = True Then
            If opCriQbr(2).Value Then
                ChkDesprezaFilial.Enabled = True
                ChkDesprezaFilial.Value = System.Windows.Forms.CheckState.Unchecked
            Else
                ChkDesprezaFilial.Enabled = False
                ChkDesprezaFilial.Value = System.Windows.Forms.CheckState.Unchecked
            End If
        Else
            ChkDesprezaFilial.Enabled = False
            ChkDesprezaFilial.Value = System.Windows.Forms.CheckState.Unchecked
        End If

        ' opRes(3) overrides the caption set above. The box is enabled only when OptAb(1) is
        ' selected. Frame10 is locked and both export boxes are cleared, just as for optOpc 4 and
        ' 5.
        If opRes(3).Value Then
            chkPagNova.Caption = "Página Nova na Quebra da Unidade de Negócio"

            If OptAb(1).Value Then
                chkPagNova.Enabled = True
                chkPagNova.Value = System.Windows.Forms.CheckState.Unchecked
            End If

            Frame10.Enabled = False
            chk19Colunas.Value = System.Windows.Forms.CheckState.Unchecked
            ChkExpTxt.Value = System.Windows.Forms.CheckState.Unchecked

        ElseIf optOpc(4).Value Or optOpc(5).Value Then
            Frame10.Enabled = False
            chk19Colunas.Value = System.Windows.Forms.CheckState.Unchecked
            ChkExpTxt.Value = System.Windows.Forms.CheckState.Unchecked

        Else
            Frame10.Enabled = True
        End If
    End Sub
    Private Sub OptAb_Click(ByRef Index As Short)
        ' OptAb(0) locks all four ordering options and clears ChkAgrupCPF. OptAb(1) unlocks
        ' options 0 and 1, and options 2 and 3 only when opRel(1) is not selected.
        If OptAb(0).Value Then
            opOrdem(0).Enabled = False
            opOrdem(1).Enabled = False
            opOrdem(2).Enabled = False
            opOrdem(3).Enabled = False
            ChkAgrupCPF.Enabled = False
            ChkAgrupCPF.Value = System.Windows.Forms.CheckState.Unchecked
        Else
            opOrdem(0).Enabled = True
            opOrdem(1).Enabled = True
            If opRel(1).Value Then
                opOrdem(2).Enabled = False
                opOrdem(3).Enabled = False
            Else
                If opOrdem(2).Value Then
                    ' When ordering option 2 is already selected, the CPF grouping box follows the
                    ' centro de custo break and is reset to unchecked.
                    ChkAgrupCPF.Enabled = opCriQbr(2).Value
                    ChkAgrupCPF.Value = System.Windows.Forms.CheckState.Unchecked
                    opOrdem(2).Enabled = True
                    opOrdem(3).Enabled = True
                Else
                    opOrdem(2).Enabled = True
                    opOrdem(3).Enabled = True
                End If
            End If
        End If

        ' Same chkPagNova rule, with one more case. opRes(3) with OptAb(1) offers the unidade de
        ' negócio page break, unchecked.
        If opRes(2).Value = True And opRel(1).Value = True Then
            chkPagNova.Caption = "Página Nova na Quebra da Lotação"
            chkPagNova.Enabled = True
            chkPagNova.Value = System.Windows.Forms.CheckState.Checked
        ElseIf opRes(2).Value = True And OptAb(1).Value = True And opRel(0).Value = True Then
            If opCriQbr(0).Value = True Then
                chkPagNova.Caption = "Página Nova na Quebra da Lotação"
                chkPagNova.Enabled = True
                chkPagNova.Value = System.Windows.Forms.CheckState.Unchecked
            ElseIf opCriQbr(1).Value = True Then
                chkPagNova.Caption = "Página Nova na Quebra da GPS"
                chkPagNova.Enabled = True
                chkPagNova.Value = System.Windows.Forms.CheckState.Unchecked
            Else
                chkPagNova.Enabled = False
            End If
        ElseIf opRes(3).Value = True And OptAb(1).Value = True Then
            chkPagNova.Caption = "Página Nova na Quebra da Unidade de Negócio"
            chkPagNova.Enabled = True
            chkPagNova.Value = System.Windows.Forms.CheckState.Unchecked
        Else
            chkPagNova.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' For custom ID CST0003, cbGrupo is enabled only with Index 3. Each index then decides which
    ''' opRes choices are available and may move the current selection.
    ''' </summary>
    Private Sub optOpc_Click(ByRef Index As Short)
        If HSIS.CustomID = "CST0003" Then
            If Index = 3 Then
                cbGrupo.Enabled = True
            Else
                cbGrupo.Enabled = False
            End If
        End If
        If Index = 0 Or Index = 3 Then
            'TODAS
            opRes(0).Enabled = True
            opRes(1).Enabled = True
            opRes(2).Enabled = True
            opRes(3).Enabled = True
        End If

        ' For Index 1, opRes(0) is locked and a selection there moves to opRes(1). opRes(3) is
        ' left as it was.
        If Index = 1 Then
            'Lotações
            opRes(0).Enabled = False
            opRes(1).Enabled = True
            opRes(2).Enabled = True
            If opRes(0).Value = True Then
                opRes(1).Value = True
            End If
        End If

        ' For Index 2, opRes(2) is the only choice left, and it is selected.
        If Index = 2 Then
            'C.Custos
            opRes(0).Enabled = False
            opRes(1).Enabled = False
            opRes(2).Enabled = True
            opRes(3).Enabled = False
            opRes(2).Value = True
        End If

        Select Case Index
            ' Indexes 4 and 5 force the lotação break and lock Frame6 and Frame10 with both export
            ' boxes cleared. Index 4 also limits opRes to 2 and 3 and selects 3.
            Case 4, 5 'gps e Unid Neg
                opCriQbr(0).Value = True
                Frame6.Enabled = False
                Frame10.Enabled = False

                chk19Colunas.Value = System.Windows.Forms.CheckState.Unchecked
                ChkExpTxt.Value = System.Windows.Forms.CheckState.Unchecked
                If Index = 4 Then
                    opRes(0).Enabled = False
                    opRes(1).Enabled = False
                    opRes(2).Enabled = True
                    opRes(3).Enabled = True
                    opRes(3).Value = True
                ElseIf Index = 5 Then
                    opRes(0).Enabled = True
                    opRes(1).Enabled = True
                    opRes(2).Enabled = True
                    opRes(3).Enabled = True
                End If

        End Select

        ' Any other index unlocks both frames again, so leaving option 4 or 5 undoes the lock set
        ' above.
        If Index <> 4 And Index <> 5 Then
            Frame6.Enabled = True
            Frame10.Enabled = True
        End If

    End Sub
End Class
