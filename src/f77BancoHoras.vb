' Builds a filter form for hour-bank ("banco de horas") processing and runs it from the toolbar.
' At load, vFiltros describes each tab, and the helper routines ending in 77 fill each tab's
' controls. After that, clicks, picklist returns and competência edits reload only the tabs they
' affect, and bLoad keeps the load from triggering those reloads itself. On the Imprime button the
' form checks the competência, the ticked folhas and the group code. It then reads the matching
' rows ordered by company, filial, lotação and person, adds up each person's values per subgroup
' into one o76BancoHoras record per person, sets the report formulas and runs the report.
Option Strict Off
Option Explicit On

''' <summary>
''' Folha selection lives in column 6 of msfFolha: a row counts as selected when its CellPicture is
''' the same object as picOk.Picture. sCarregaVetorFolha77 copies that state into the vector that
''' fQtdVetorFolha77 counts.
''' </summary>
Friend Class f77BancoHoras
    Inherits VBLibrary.VB6Form
    '-- Array com a Estrutura dos Filtros
    Private vFiltros() As TEstruturaFiltros77

    ''' <summary>
    ''' Tab positions of the banco, folha and rubrica tabs inside vFiltros and TabStrip1. They are
    ''' passed to sAjustaControles77 together with vFiltros at load and are used afterwards to send
    ''' the user back to the right tab.
    ''' </summary>
    Dim iIdxBanco As Short
    Dim iIdxFolha As Short
    Dim iIdxRubri As Short
    ''' <summary>
    ''' Number of selected folhas seen on the last visit to a Dados 10 or 11 tab, compared with the
    ''' current count in TabStrip1_Click.
    ''' </summary>
    Dim iQtdFolha As Short
    ''' <summary>
    ''' Code returned by the lotação-structure picklist (index 2), kept as a Short.
    ''' </summary>
    Dim iNroPrm As Short
    Dim iNroPoslot As Short

    '-- Variável auxiliar para identificar o 1o Load
    Dim bLoad As Boolean
    Private sQuebra As String = ""

    ''' <summary>
    ''' Reloads the filter tab whose checkbox was clicked, but only after the first load, because
    ''' Form_Load fills every tab itself.
    ''' </summary>
    Private Sub ChkHabilitado_Click(ByRef Index As Short)

        '-- Quando a Opção Contas Banco é "Selecionada" e configurar

        If Not bLoad Then
            sCarregaDados77(Me, vFiltros, vFiltros(Index).Dados, False)
        End If


    End Sub


    ''' <summary>
    ''' Sets the hourglass pointer, which PL1_Change or PL1_TrapError restore. It then configures
    ''' one shared picklist for the requested lookup. PL1.Indice carries the button index so
    ''' PL1_Change knows where to put the result.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        '----------------------------------------------------------------------
        'Objetivo   : Ativar a PickList e identificar o controle em uso
        'Parâmetro  : Index
        'Retorno    : Nenhum.
        'Observação : Método template gerado pelo assistente de objetos e controles.
        '----------------------------------------------------------------------
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' Every picklist lookup runs on the application's database class and connection before its
        ' table-specific settings are applied.
        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)
        PL1.Tipo = CRPLst80.crEnumTipoPickList.pckALFANUMERICOS

        PL1.Indice = Index
        ' Index 1 looks up groups (GRUPO) and index 2 looks up the lotação structure. Both can be
        ' ordered by code or by name.
        Select Case Index
            Case 1
                PL1.Titulo = "Grupamento"
                PL1.Campo1 = "grpCodGrupo"
                PL1.Campo2 = "grpDenominacao"
                PL1.Sql = "GRUPO"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
                PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"
            Case 2
                PL1.Titulo = "Estrutura Lotação"
                PL1.Campo1 = "eslLotacaoNroSeql"
                PL1.Campo2 = "eslLotacaoDenominacao"
                PL1.Sql = "ESTRUTURA_LOTACAO"
                PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
                PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"
        End Select

        PL1.Ativa()

    End Sub

    ''' <summary>
    ''' For the folha tab, it clears the column-6 picture on every data row and then rebuilds the
    ''' selection vector. On any other tab, it unticks every item in that tab's list.
    ''' </summary>
    Private Sub cmdTodDes_Click(ByRef Index As Short)
        '----------------------------------------------------------------------
        'Objetivo   : Desfazer todas as seleções da lista
        'Parâmetro  : Nenhum.
        'Retorno    : Nenhum.
        'Observação : Método template gerado pelo assistente de objetos e controles.
        '----------------------------------------------------------------------
        Dim I As Short
        If iIdxFolha = Index Then
            ' Starts at row 1 so the header row is left alone. A row with empty column 0 holds no
            ' folha and is skipped.
            For I = 1 To CType(msfFolha.Rows - 1, Short)
                msfFolha.Row = I : msfFolha.Col = 0 : If msfFolha.Text <> "" Then
                    msfFolha.Col = 6 : msfFolha.CellPicture = VBLibrary.VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
                End If
            Next I
            ' Without this call, fQtdVetorFolha77 would still count the folhas that were just
            ' cleared.
            sCarregaVetorFolha77(Me)
        Else
            sMarcaDesmarcaTodos(lstDados(CInt(Index)), False)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of cmdTodDes_Click: it puts picOk.Picture on every data row of the folha grid, or
    ''' ticks every item of the tab's list.
    ''' </summary>
    Private Sub cmdTodSel_Click(ByRef Index As Short)
        '----------------------------------------------------------------------
        'Objetivo   : Selecionar todas as contas da lista
        'Parâmetro  : Nenhum.
        'Retorno    : Nenhum.
        'Observação : Método template gerado pelo assistente de objetos e controles.
        '----------------------------------------------------------------------
        Dim I As Short
        If iIdxFolha = Index Then
            For I = 1 To CType(msfFolha.Rows - 1, Short)
                msfFolha.Row = I : msfFolha.Col = 0 : If msfFolha.Text <> "" Then
                    msfFolha.Col = 6 : msfFolha.CellPicture = picOk.Picture
                End If
            Next I
            sCarregaVetorFolha77(Me)
        Else
            sMarcaDesmarcaTodos(lstDados(CInt(Index)), True)
        End If
    End Sub

    ''' <summary>
    ''' Handles the toolbar buttons. Only SAI and IMPRIME do anything. SAI unloads the form and
    ''' leaves at once, before the cleanup block. IMPRIME ends, on every path, at Trata_Sai, which
    ''' stops the progress display and releases the recordset.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        '----------------------------------------------------------------------
        'Objetivo   : Tratar as diversas funções da Tool Bar
        'Parâmetro  : cmdTlb.Button(Button.Index).Key
        'Retorno    : Nenhum.
        'Observação : Método template gerado pelo assistente de objetos e controles.
        '----------------------------------------------------------------------
        Dim PRINT_RR As CRRelMgr80.CRGerenciadorRelatorios
        Dim iValor As Short
        Dim iRetorno As Short
        Dim Filtros As String
        Dim Ordem As String
        Dim nPercent, nPercentB As Object
        Dim CodEmpresaB As String
        Dim vCodPessoaB As Integer
        Dim rsB As ADODB.Recordset
        ' A single o76BancoHoras object is reused for every company delete and every person saved.
        ' Its properties are overwritten before each call.
        Dim BancoH As New o76BancoHoras

        On Error GoTo Trata_Erro

        Dim vCodLotacao As String
        Dim vNroFilial As Short
        Dim vCodCargo As String
        Dim vTipoPessoa As String
        Select Case Button.Key
            Case "SAI"
                '-- Botão Sai na ToolBar
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "INCLUI"
                '-- Botão Inclui na ToolBar
            Case "EXCLUI"
                '-- Botão Exclui na ToolBar
            Case "EDITA"
                '-- Botão Edita na ToolBar
            Case "SALVA"
                '-- Botão Salva na ToolBar
            Case "CANCELA"
                '-- Botão Cancela na ToolBar
            Case "IMPRIME"

                '-- Botão Imprime na ToolBar
                PRINT_RR = New CRRelMgr80.CRGerenciadorRelatorios
                ' The report manager is set up and logged on before validation, so a validation
                ' failure still leaves it created but unused.
                CR_s77SetRPreviewDim(PRINT_RR, "Banco de Horas")

                PRINT_RR.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

                ' A non-zero result from the competência check stops printing. The user is sent to
                ' the folha tab, where the competência field is.
                If oLib.CR_fValidaCompetencia(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetencia))) <> 0 Then
                    MsgBox("Competência inválida ou faltando!", MsgBoxStyle.Critical, "Aviso")
                    Me.TabStrip1.SelectedItem = (Me.TabStrip1.Tabs.Item(iIdxFolha))
                    mskCompetencia.SetFocus()
                    Exit Select
                End If

                ' Uses the selection vector kept by sCarregaVetorFolha77, not the grid pictures.
                If fQtdVetorFolha77() < 1 Then
                    MsgBox("Nenhuma folha selecionada!", MsgBoxStyle.Critical, "Aviso")
                    Me.TabStrip1.SelectedItem = (Me.TabStrip1.Tabs.Item(iIdxFolha))
                    Exit Select
                End If

                ' A missing or zero group code moves the user to the rubrica tab and the group
                ' field without showing a message.
                If Val(txtCodGrupo(1).Text) = 0 Then
                    Me.TabStrip1.SelectedItem = (Me.TabStrip1.Tabs.Item(iIdxRubri))
                    txtCodGrupo(1).SetFocus()
                    Exit Select
                End If

                ' Passes the position of the first ticked break option to the report as the OptQbr
                ' formula.
                For iValor = 0 To optQbr.Count - 1
                    If optQbr(iValor).Value = True Then
                        PRINT_RR.SetFormula("OptQbr = " & iValor, 1S)
                        Exit For
                    End If
                Next iValor

                With BancoH
                    SetaConexao(.BDConexao)
                    .BDClasse = HSIS.BDClasse
                End With

                ' Filtros is the FROM clause plus the WHERE fragment from every filter tab. The
                ' same text is reused for the count and for the detail query, so both see the same
                ' rows.
                Filtros = fgetFROM77()

                For iValor = 1 To VBLibrary.VB6ArrayMethods.UBound6(vFiltros, 1)
                    Filtros = Filtros & fMontaFiltroVB77(Me, vFiltros, vFiltros(iValor).Dados, False)
                Next iValor

                Ordem = "SELECT COUNT(*) As TotReg"
                Ordem = Ordem & Filtros
                rsB = HSIS.BDConexao.Execute(Ordem, , 0)

                ' A zero count ends printing before any hour-bank data is deleted or written.
                If rsB.Fields("TotReg").Value = 0 Then
                    VBLibrary.VB6Methods.MsgBox6("Nenhum Registro encontrado com os filtros selecionados!", MsgBoxStyle.Critical, "Crítica")
                    Exit Select
                End If

                ' Percentage step per row. For example, 200 matching rows give 0.5, so after the
                ' 50th row the progress bar shows 25.
                nPercent = 100 / rsB.Fields("TotReg").Value

                Ordem = "Select fihNroFilial, fihCodLotacao, fihCodEmpresa, grrCodSubGrupo, finValorMonetario, fihCodPessoa,"
                Ordem = Ordem & " fihCodCargo, fihTipoPessoa, grrFatorDivisao,"
                Ordem = Ordem & " finValorReferencia, grrFatorMultipl, grrFatorDivisao"
                Ordem = Ordem & Filtros
                ' This ordering matters: the loop below deletes per company when the company value
                ' changes, and it treats consecutive rows of one person as that person's group.
                Ordem = Ordem & " ORDER BY fihCodEmpresa, fihNroFilial, fihCodLotacao, fihCodPessoa ASC"

                rsB.Close()
                rsB = HSIS.BDConexao.Execute(Ordem, , 0)

                Dim Dif As Double
                Dim DifA As Double
                Dim DifB As Double
                Dim DifC As Double
                Dim Dif1 As Double

                nPercentB = 0
                CodEmpresaB = ""

                Do While rsB.EOF = False

                    DifA = 0
                    DifB = 0
                    DifC = 0
                    Dif1 = 0

                    ' Since rows come sorted by company, this runs once per company, before any of
                    ' that company's people are saved. It sets CodEmpresa and calls Exclui for
                    ' that company.
                    If CodEmpresaB <> rsB.Fields("fihCodEmpresa").Value Then
                        BancoH.CodEmpresa = CStr(rsB.Fields("fihCodEmpresa").Value)
                        BancoH.Exclui()
                        CodEmpresaB = rsB.Fields("fihCodEmpresa").Value

                    End If

                    ' Filial, lotação, cargo and tipo are taken from the person's first row and
                    ' used for the saved record even if later rows differ.
                    vCodPessoaB = rsB.Fields("fihCodPessoa").Value
                    vCodLotacao = Trim(rsB.Fields("fihCodLotacao").Value)
                    vNroFilial = rsB.Fields("fihNroFilial").Value
                    vCodCargo = rsB.Fields("fihCodCargo").Value
                    vTipoPessoa = rsB.Fields("fihTipoPessoa").Value

                    ' Collects all consecutive rows of the same person. After MoveNext at end of
                    ' data, the condition would read Fields with no current row, so the loop
                    ' leaves at EOF before testing it again.
                    Do While vCodPessoaB = rsB.Fields("fihCodPessoa").Value

                        nPercentB = nPercentB + 1
                        oProgresso.CR_SetProgresso("Banco de Horas", nPercentB * nPercent)

                        ' Each row adds to one of four totals by subgroup. A subgroup outside 1 to
                        ' 4 adds nothing. The value is referência × multiplier ÷ divisor; for
                        ' example 10 × 1.5 ÷ 2 = 7.5, which is formatted as 7.5000 and added to
                        ' DifA.
                        Select Case rsB.Fields("grrcodsubgrupo").Value
                            Case 1
                                Dif = oLib.CR_fFormataValor(rsB.Fields("finValorReferencia").Value) * oLib.CR_fFormataValor(rsB.Fields("grrFatorMultipl").Value) / oLib.CR_fFormataValor(rsB.Fields("grrFatorDivisao").Value)
                                DifA = DifA + VBLibrary.VB6Methods.Format6(Dif, "##########,##0.0000", 0, 0)
                            Case 2
                                Dif = oLib.CR_fFormataValor(rsB.Fields("finValorReferencia").Value) * oLib.CR_fFormataValor(rsB.Fields("grrFatorMultipl").Value) / oLib.CR_fFormataValor(rsB.Fields("grrFatorDivisao").Value)
                                DifB = DifB + VBLibrary.VB6Methods.Format6(Dif, "##########,##0.0000", 0, 0)
                            Case 3
                                Dif = oLib.CR_fFormataValor(rsB.Fields("finValorReferencia").Value) * oLib.CR_fFormataValor(rsB.Fields("grrFatorMultipl").Value) / oLib.CR_fFormataValor(rsB.Fields("grrFatorDivisao").Value)
                                DifC = DifC + VBLibrary.VB6Methods.Format6(Dif, "##########,##0.0000", 0, 0)
                            ' For subgroup 4, chkGeraRef decides whether the referência or the
                            ' monetary value is multiplied. This total is rounded to two decimals,
                            ' while subgroups 1 to 3 keep four.
                            Case 4
                                If chkGeraRef.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                                    Dif = oLib.CR_fFormataValor(rsB.Fields("finValorReferencia").Value) * oLib.CR_fFormataValor(rsB.Fields("grrFatorMultipl").Value) / oLib.CR_fFormataValor(rsB.Fields("grrFatorDivisao").Value)
                                Else
                                    Dif = oLib.CR_fFormataValor(rsB.Fields("finValorMonetario").Value) * oLib.CR_fFormataValor(rsB.Fields("grrFatorMultipl").Value) / oLib.CR_fFormataValor(rsB.Fields("grrFatorDivisao").Value)
                                End If
                                Dif1 = Dif1 + VBLibrary.VB6Methods.Format6(Dif, "##########,##0.00", 0, 0)
                        End Select

                        rsB.MoveNext()
                        If rsB.EOF Then Exit Do
                    Loop

                    ' One record per person is written with the four totals formatted to four
                    ' decimals. A Retorno of 2 from Salva stops the loop and skips the report, and
                    ' control then falls into the cleanup block.
                    With BancoH
                        .CodEmpresa = CodEmpresaB
                        .DataCompet = CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetencia)
                        .CodPessoa = vCodPessoaB
                        .NroFilial = vNroFilial
                        .CodLotacao = vCodLotacao
                        .CodCargo = vCodCargo
                        .TipoPessoa = vTipoPessoa
                        .NroMatrExterno = 0
                        .TotalSub1 = VBLibrary.VB6Methods.Format6(DifA, "##0.0000", 0, 0)
                        .TotalSub2 = VBLibrary.VB6Methods.Format6(DifB, "##0.0000", 0, 0)
                        .TotalSub3 = VBLibrary.VB6Methods.Format6(DifC, "##0.0000", 0, 0)
                        .TotalSub4 = VBLibrary.VB6Methods.Format6(Dif1, "##0.0000", 0, 0)
                        .Salva(1)

                        If .Retorno = 2 Then
                            Exit Select
                        End If
                    End With


                Loop 'rsB.EOF = False


                ' The typed competência text, mask included, goes to the report between single
                ' quotes.
                PRINT_RR.SetFormula("Competencia='" & mskCompetencia.Text & "'", 1S)

                ' Formula slots 2 to 4 carry the break choice. Only option 2 passes on the
                ' lotação-grouping and new-page checkboxes; options 0 and 1 set both to 0. If no
                ' option is ticked, these slots are not set.
                If optQbr(0).Value = True Then
                    PRINT_RR.SetFormula("Quebra = 0", 2S)
                    PRINT_RR.SetFormula("AgrupLotac = 0", 3S)
                    PRINT_RR.SetFormula("PaginaNova = 0", 4S)
                ElseIf optQbr(1).Value = True Then
                    PRINT_RR.SetFormula("Quebra = 1", 2S)
                    PRINT_RR.SetFormula("AgrupLotac = 0", 3S)
                    PRINT_RR.SetFormula("PaginaNova = 0", 4S)
                ElseIf optQbr(2).Value = True Then
                    PRINT_RR.SetFormula("Quebra = 2", 2S)
                    If chkAgrupLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                        PRINT_RR.SetFormula("AgrupLotac = 1", 3S)
                    Else
                        PRINT_RR.SetFormula("AgrupLotac = 0", 3S)
                    End If
                    If chkPaginaNova.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                        PRINT_RR.SetFormula("PaginaNova = 1", 4S)
                    Else
                        PRINT_RR.SetFormula("PaginaNova = 0", 4S)
                    End If

                End If

                ' The report file name is built from the fixed base name passed to
                ' CR_f76MontaNomeExterno. If Action(1) fails, the report manager's own error code
                ' and message are shown.
                PRINT_RR.ReportFileName = CR_f76MontaNomeExterno("rrbchr", False, 0)
                If Not PRINT_RR.Action(1S) Then
                    iRetorno = oErr.CR_ExibeErros(PRINT_RR.CodErro, PRINT_RR.MsgErro, (16S), "Impressão", 0S)
                End If
        End Select

' Shared exit point for normal completion, validation exits from the Select and errors routed
' here. It stops the progress display, restores the pointer and releases the recordset and the
' BancoH object.
Trata_Sai:

        oProgresso.CR_Termina()
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        CR77Lib.CR_ReleaseObject(rsB)
        BancoH = Nothing
        Exit Sub

Trata_Erro:

        ' Error number 32755 goes straight to cleanup without a message. Any other error is shown
        ' with the button key. A reply of 5 resumes at the next statement, and any other reply
        ' goes to cleanup.
        If Err.Number = 32755 Then Resume Trata_Sai
        iRetorno = oErr.CR_ExibeErros(Err.Number, Err.Description, (16S), "Sub: CRTBAR1_Clicado - Botão: " & Button.Key, 0S)
        If iRetorno = 5 Then
            Resume Next
        Else
            Resume Trata_Sai
        End If

    End Sub

    ''' <summary>
    ''' Sets the window, toolbar and restrictions, builds vFiltros and fills every tab once. bLoad
    ''' stays True for the whole fill so the change and click handlers fired by it do not reload
    ''' tabs again.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        '----------------------------------------------------------------------
        'Objetivo   : Carregar o form
        'Parâmetro  : Nenhum.
        'Retorno    : Nenhum.
        'Observação : Método template gerado pelo assistente de objetos e controles.
        '----------------------------------------------------------------------
        Dim I As Short
        setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        Me.Top = 100
        Me.Left = 100

        ' CR_SetBarra receives a fixed seven-character flag string for the toolbar.
        CRTBAR1.CR_SetBarra("0000001")

        bLoad = True

        ' The EFL restriction setup runs only when CR_f77ExisteColunaTabela reports success for
        ' SIS_RESTRICAO_EFL_USR with "*".
        If oModObj.CR_f77ExisteColunaTabela("SIS_RESTRICAO_EFL_USR", "*") Then
            sMonta_Restricao_EFL_Novo77(Me, True)
            oErr.CR_HideStaticMsg("")
        End If

        ' vFiltros must exist before sAjustaControles77 and any handler that indexes it. Loops
        ' over it start at 1.
        vFiltros = fMontaEstruturaGuias77(Me, False)

        sAjustaControles77(Me, vFiltros, iIdxFolha, iIdxBanco, iIdxRubri)

        For I = 1 To VBLibrary.VB6ArrayMethods.UBound6(vFiltros, 1)
            ' bLoad is passed as True here, so sCarregaDados77 knows it is filling for the first
            ' time.
            sCarregaDados77(Me, vFiltros, vFiltros(I).Dados, bLoad)
        Next I
        bLoad = False
        ' Shows the first tab's frame on top once loading ends.
        Me.fraDados(1).ZOrder(0)
    End Sub


    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        '----------------------------------------------------------------------
        'Objetivo   : Sair do formulário
        'Parâmetro  : Cancel padrão VBRUN
        'Retorno    : Nenhum.
        'Observação : Método template gerado pelo assistente de objetos e controles.
        '----------------------------------------------------------------------

    End Sub


    ''' <summary>
    ''' When the list of the filter whose Dados is 1 changes, it reloads every tab flagged Empresa,
    ''' but not during the first load.
    ''' </summary>
    Private Sub lstDados_Click(ByRef Index As Short)

        '-- Quando o Filtro for Altereado, na guia de Empresa
        '-- Recaregar os dados da guia Estrutura


        Select Case vFiltros(Index).Dados
            Case 1
                For I As Short = 1 To VBLibrary.VB6ArrayMethods.UBound6(vFiltros, 1)
                    If vFiltros(I).Empresa = True And Not bLoad Then
                        sCarregaDados77(Me, vFiltros, vFiltros(I).Dados, False)
                    End If
                Next I
        End Select


    End Sub

    ''' <summary>
    ''' On the rubrica tab, when its filter has the Grupo flag set, an item the user tries to untick
    ''' is selected again, so the list cannot be reduced by hand.
    ''' </summary>
    Private Sub lstDados_ItemCheck(ByRef Index As Short, ByRef Item As Short)
        '----------------------------------------------------------------------
        'Objetivo   : Configurar a guia que deve ser aberta
        'Parâmetro  : Index, ?            '          : Item, ?
        'Retorno    : ?
        'Observação : Método template gerado pelo assistente de objetos e controles.
        '----------------------------------------------------------------------

        If iIdxRubri = Index And vFiltros(iIdxRubri).Grupo Then
            lstDados(iIdxRubri).Selected(Item) = True
        End If

    End Sub


    ''' <summary>
    ''' Toggles the selection of the clicked folha row by swapping the column-6 picture between
    ''' picOk.Picture and an empty picture, then rebuilds the selection vector. Clicks on rows with
    ''' an empty column 0 change nothing.
    ''' </summary>
    Private Sub msfFolha_Click() Handles msfFolha.Click
        '----------------------------------------------------------------------
        'Objetivo   : Configurar a definição de selecionar ou remover seleção
        'Parâmetro  : Nenhum.
        'Retorno    : Nenhum.
        'Observação : Método template gerado pelo assistente de objetos e controles.
        'Macete:    : Não fazer click no cabeçalho
        '----------------------------------------------------------------------
        msfFolha.Col = 0
        If msfFolha.Text <> "" Then
            msfFolha.Col = 6
            ' Uses a reference comparison, so only the exact picOk.Picture object counts as
            ' selected.
            If msfFolha.CellPicture Is picOk.Picture Then
                msfFolha.CellPicture = VBLibrary.VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
            Else
                msfFolha.CellPicture = picOk.Picture
            End If
            sCarregaVetorFolha77(Me)
        End If

    End Sub



    ''' <summary>
    ''' Any value that is not six characters long, such as a partly typed competência, clears the
    ''' folha grid instead of loading it. A full value is validated first, and only a valid one
    ''' reloads the folha tab.
    ''' </summary>
    Private Sub mskCompetencia_Change() Handles mskCompetencia.Change
        '----------------------------------------------------------------------
        'Objetivo   : 05
        'Parâmetro  : Nenhum.
        'Retorno    : Nenhum.
        'Observação : Método template gerado pelo assistente de objetos e controles.
        '----------------------------------------------------------------------
        If VBLibrary.VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetencia)) <> 6 Then
            CR_sLimpaGrid(msfFolha)
            Exit Sub
        End If
        If oLib.CR_fValidaCompetencia(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetencia))) <> 0 Then
            MsgBox("Competência inválida ou faltando!", MsgBoxStyle.Critical, "Aviso")
            Me.TabStrip1.SelectedItem = (Me.TabStrip1.Tabs.Item(iIdxFolha))
            mskCompetencia.SetFocus()
            Exit Sub
        End If

        sCarregaDados77(Me, vFiltros, vFiltros(iIdxFolha).Dados, False)

    End Sub

    Private Sub mskCompetencia_GotFocus() Handles mskCompetencia.GotFocus
        ' The mask is set again on every focus, so the field always shows its slash separator
        ' while being edited.
        mskCompetencia.Mask = "####\/##"
    End Sub


    ''' <summary>
    ''' Reloads only the first filter whose Dados is 11 so that list follows the chosen order. It
    ''' does nothing during the first load.
    ''' </summary>
    Private Sub optOrdem_Click(ByRef Index As Short)
        '----------------------------------------------------------------------
        'Objetivo   : Alinhar uma lista de selecionáveis com a ordem de dados
        '           : nos seguintes critérios.
        'Parâmetro  : Index, ?
        'Retorno    : Nenhum.
        'Observação : Método template gerado pelo assistente de objetos e controles.
        '----------------------------------------------------------------------
        Dim I As Short
        If Not bLoad Then
            For I = 1 To VBLibrary.VB6ArrayMethods.UBound6(vFiltros, 1)
                If vFiltros(I).Dados = 11 Then
                    sCarregaDados77(Me, vFiltros, vFiltros(I).Dados, False)
                    Exit For
                End If
            Next I
        End If

    End Sub


    ''' <summary>
    ''' When Status is True, index 1 shows the chosen group code and name and reloads the first
    ''' filter whose Dados is 10. Index 2 stores the lotação code in iNroPrm, shows its name and
    ''' ticks chkSubDivisao. The pointer is restored even when the picklist was cancelled.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        '----------------------------------------------------------------------
        'Objetivo   : Retornar os dados selecionados da pick list para um
        '           : local específico a tratado aqui.
        'Parâmetro  : Indice, ?            '          : Status, Se o retorno veio com dados ou foi cancelada.
        'Retorno    : Nenhum.
        'Observação : Método template gerado pelo assistente de objetos e controles.
        '----------------------------------------------------------------------
        Dim I As Short
        Dim Idx As Short
        If Status Then
            Select Case Indice
                Case 1
                    txtCodGrupo(CInt(Indice)).Text = CStr(PL1.Retorno1)
                    lblDenominacaoGrupo(CInt(Indice)).Caption = CStr(PL1.Retorno2)
                    lblDenominacaoGrupo(CInt(Indice)).Visible = True
                    For I = 1 To VBLibrary.VB6ArrayMethods.UBound6(vFiltros, 1)
                        If vFiltros(I).Dados = 10 Then
                            Idx = I
                            Exit For
                        End If
                    Next I
                    ' If no filter has Dados 10, Idx keeps its initial 0.
                    sCarregaDados77(Me, vFiltros, vFiltros(Idx).Dados, bLoad)
                Case 2
                    iNroPrm = CShort(PL1.Retorno1)
                    txSubDvLot.Text = CStr(PL1.Retorno2)
                    chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
            End Select
        End If
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Routes picklist errors to the common error handler and restores the pointer set in
    ''' cmdPLst_Click.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        '----------------------------------------------------------------------
        'Objetivo   : Programar tratamentos de erro específico.
        'Parâmetro  : Tipo, Tipo de Pick Configurada.
        '           : CodErro, Número do Erro de Programa
        '           : Descricao, Descrição da Mensagem de Erro
        '           : OndeOcorreu, Local onde ocorreu o Erro
        'Retorno    : Nenhum
        'Observação : Método template gerado pelo assistente de objetos e controles.
        '----------------------------------------------------------------------
        oErr.CR_TrataErros(CodErro, Descricao, 16S, "Picklist")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub


    ''' <summary>
    ''' Brings the chosen tab's frame forward. For tabs whose Dados is 10 or 11, it first checks the
    ''' prerequisites and then reloads the data. With no selected tab, iIdx stays 0.
    ''' </summary>
    Private Sub TabStrip1_Click() Handles TabStrip1.Click
        '----------------------------------------------------------------------
        'Objetivo   : Exibir os dados da Aba Selecionada
        'Parâmetro  : Nenhum.
        'Retorno    : Nenhum.
        'Observação : Método template gerado pelo assistente de objetos e controles.
        '----------------------------------------------------------------------
        Dim TotReg As Short
        Dim I As Short
        Dim iIdx As Short
        Dim iSel As Short
        Dim iCon As Short
        Dim blAleatorio As Boolean = False

        iIdx = 0
        If TabStrip1.SelectedIndex >= 0 Then
            iIdx = TabStrip1.SelectedItem.Index
        End If

        Select Case vFiltros(iIdx).Dados
            Case 9
                mskCompetencia.SetFocus()
            Case 10, 11
                ' A Dados 11 tab needs a group code. Otherwise, for Dados 10, or 11 with a group,
                ' the folha tab (if there is one) must have at least one row whose column-6
                ' picture is picOk.Picture, or the user is sent back.
                If Val(txtCodGrupo(CInt(1)).Text) = 0 And vFiltros(iIdx).Dados = 11 Then
                    TotReg = oErr.CR_Msg(126, 16S, "Crítica")
                    Me.TabStrip1.SelectedItem = (Me.TabStrip1.Tabs.Item(iIdxRubri))
                    txtCodGrupo(1).SetFocus()
                    Exit Sub
                ElseIf iIdxFolha > -1 Then

                    For I = 1 To msfFolha.Rows - 1
                        msfFolha.Row = I
                        msfFolha.Col = 6
                        If msfFolha.CellPicture Is picOk.Picture Then
                            iSel = iSel + 1
                        End If
                    Next I
                    If iSel = 0 Then
                        MsgBox("Nenhuma folha selecionada!", MsgBoxStyle.Critical, "Aviso")
                        Me.TabStrip1.SelectedItem = (Me.TabStrip1.Tabs.Item(iIdxFolha))
                        mskCompetencia.SetFocus()
                        Exit Sub
                    End If
                End If

                ' Counts the selection vector and keeps that count in iQtdFolha for the next
                ' visit. blAleatorio is True when a Dados 10 tab is revisited with the same count.
                iCon = fQtdVetorFolha77()
                If vFiltros(iIdx).Dados = 10 And iQtdFolha = iCon Then blAleatorio = True
                iQtdFolha = iCon

                ' The frame is raised and DoEvents lets it repaint before sCarregaDados77 runs, so
                ' the tab appears while its data loads.
                fraDados(CInt(iIdx)).ZOrder(0)
                VBLibrary.VB6Methods.DoEvents6()
                sCarregaDados77(Me, vFiltros, vFiltros(iIdx).Dados, bLoad)
        End Select

        ' Runs for every tab, including those the Select does not handle, so any selection brings
        ' its frame to the front.
        fraDados(CInt(iIdx)).ZOrder(0)

    End Sub

    ''' <summary>
    ''' Index 1 clears the group name when the code is blank, and on every edit reloads the first
    ''' filter whose Dados is 10, passing the current bLoad. Index 2 only clears its name when the
    ''' code is blank.
    ''' </summary>
    Private Sub txtCodGrupo_Change(ByRef Index As Short)
        '----------------------------------------------------------------------
        'Objetivo   : Configurar as guias de acordo com os campos preenchidos
        'Parâmetro  : Index, componente
        'Retorno    : Nenhum.
        'Observação : Método template gerado pelo assistente de objetos e controles.
        '----------------------------------------------------------------------
        Dim I As Short
        Dim Idx As Short

        Select Case Index
            Case 1
                If Trim(txtCodGrupo(CInt(Index)).Text) = "" Then
                    lblDenominacaoGrupo(CInt(Index)).Caption = ""
                End If

                '-- Invocar GUIA Rubricas
                For I = 1 To VBLibrary.VB6ArrayMethods.UBound6(vFiltros, 1)
                    If vFiltros(I).Dados = 10 Then
                        Idx = I
                        Exit For
                    End If
                Next I
                sCarregaDados77(Me, vFiltros, vFiltros(Idx).Dados, bLoad)

            Case 2
                If Trim(txtCodGrupo(CInt(Index)).Text) = "" Then
                    lblDenominacaoGrupo(CInt(Index)).Caption = ""
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Both indexes have empty cases, so KeyAscii goes back unchanged and every key is accepted.
    ''' </summary>
    Private Sub txtCodGrupo_KeyPress(ByRef Index As Short, ByRef KeyAscii As Short)
        '----------------------------------------------------------------------
        'Objetivo   : Configurar as guias de acombnação de teclas
        'Parâmetro  : Index, componente
        ' : KeyASCII, caracter
        'Retorno    : Nenhum.
        'Observação : Método template gerado pelo assistente de objetos e controles.
        '----------------------------------------------------------------------
        Select Case Index
            Case 1
            Case 2
        End Select
    End Sub

End Class
