''' <summary>
''' Shows, for one competence month (yyyymm in txeCompet), the company's activities to execute in
''' grGrid and their operation history in grGrid2; the user can step between months, open a row for
''' editing, or in selection mode pick a row and return it through Selecao. oCadAtivExecuta.Carrega
''' and Carrega2 fill its Atividade list, and each entry's code is looked up through a local
''' o77CadAtiv to get the activity name before its row is written. The form-level fields carry state
''' between handlers: fLoading blocks the Change/Click handlers while code fills controls, iCodigo
''' holds the selected code, and pCodAtividade filters the loads. Form_Load must give
''' oCadAtivExecuta its BDClasse and connection before any load, and Exibe writes the grid headers
''' before loading both grids.
''' </summary>
Friend Class F77AtivExecuta
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Form_Load replaces this instance with a new one and sets it up for preview.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios 'Relatorio

    ''' <summary>
    ''' Raised only from grGrid_DblClick in selection mode. It passes oAtivExec, which the grid
    ''' loaders reassign as they iterate, not an object built from the clicked row.
    ''' </summary>
    Public Event Selecao(ByVal oAtivExec2 As o77AtivExecuta)

    ''' <summary>
    ''' Shared loader for both grids and the detail fields. Each Carrega or Carrega2 call refills
    ''' its Atividade list, so whichever load ran last decides what the list holds.
    ''' </summary>
    Dim oCadAtivExecuta As New o77CadAtivExecuta
    Dim oCadAtiv As New o77CadAtiv
    Dim oAtivExec As New o77AtivExecuta
    Dim oAtividade As New o77Atividade

    Dim oAudit As New CRAudit80.CRTrilhaAuditoria

    ''' <summary>
    ''' WithEvents lets fCadAtivCtrl_Selecao receive the activity picked in the lookup form that
    ''' cmdPlist opens.
    ''' </summary>
    Private WithEvents fCadAtivCtrl As F77CadAtivCtrl

    ''' <summary>
    ''' Filled in Form_Load from the activity-control privilege.
    ''' </summary>
    Dim sUsrPrivInd As String = "" 'Privilegio do Usuario

    ''' <summary>
    ''' fLoading is True while code fills controls, so the Change and Click handlers leave the
    ''' toolbar alone. fModoExibe is a one-shot flag: Exibe sets it, and the first load that finds
    ''' rows clears it.
    ''' </summary>
    Dim fLoading As Boolean, fInclusao As Boolean, fModoExibe As Boolean
    Dim lCodPessoa As Integer '//codigo de pessoa do employee
    Dim Atividade As o77Atividade
    Dim mNumero As String = ""
    Dim sTipoPessoa As String = ""
    Dim iNroPrepond As Short
    Dim iTotAdv As Short
    Dim scodAtividade As String = ""
    ''' <summary>
    ''' Code of the selected activity, or -1 after a click on the header or a blank row. Each load
    ''' compares it numerically with every code to find the row to reselect.
    ''' </summary>
    Dim iCodigo As Short
    ''' <summary>
    ''' When True, a double click raises Selecao and unloads the form instead of opening the edit
    ''' frame.
    ''' </summary>
    Dim fModoSelecao As Boolean
    Dim fAtiv As Boolean

    'Campos sendo utilizados
    Dim pCodAtividade As String = ""
    ''' <summary>
    ''' Passed to every Carrega and Carrega2 call. This form only reads it, so it stays 0.
    ''' </summary>
    Dim pTipoControle As Short
    Dim pDataOcorrencia As String = ""
    Dim pHoraOcorrencia As String = ""
    Dim pCompetencia As Integer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
        ' CRTBAR1 exists only after InitializeComponents, so its Clicado event is wired here
        ' rather than with a Handles clause.
        AddHandler CRTBAR1.Clicado, AddressOf CRTBAR1_Clicado
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdOper = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdOper_001})
        Me.ObjectIsInitializing = False
    End Sub

    Public WriteOnly Property NumeroAtividade() As String
        Set(ByVal Value As String)
            mNumero = Value
        End Set
    End Property

    ''''''''  <summary>
    ''''''''  Mostra-Esconde o Titulo da Barra de Tarefas
    ''''''''  </summary>
    ''''''''  <param name="Mostra"> Indica se mostra ou esconde o titulo da Barra de Tarefas </param>
    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    ''' <summary>
    ''' Entry point for callers. Example: Exibe(True, 12) sets fModoExibe and iCodigo 12, so the
    ''' first load that finds rows calls sCarregaObjeto, selects the row whose code is 12 and
    ''' presses the toolbar's Exibe button.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)
        CRTBAR1.CR_PermiteSelecao = ModoSelecao

        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)

        ' Same toolbar pattern as Form_Load uses and as a click on an empty row restores.
        CRTBAR1.CR_SetBarra("1222201")


        fModoSelecao = ModoSelecao
        ' Copies the mode into the one-shot flag; after one successful load the reselect no longer
        ' happens.
        fModoExibe = ModoSelecao
        iCodigo = pCodigo


        ' Row 0 holds the headers, written by moving the Row/Col cursor and setting Text. Column
        ' order must match what sCarregaGrade writes and what grGrid_DblClick reads back.
        With grGrid
            .Cols = 5
            .Row = 0
            .Col = 0
            .ColWidth(0) = 1800
            .ColAlignment(0) = 5
            .Text = "Cod Atividade"
            .Col = 1
            .ColWidth(1) = 4030
            .ColAlignment(1) = 4
            .Text = "Nome da Atividade"
            .Col = 2
            .ColWidth(2) = 1800
            .ColAlignment(2) = 5
            .Text = "Data Prevista"
            .Col = 3
            .ColWidth(3) = 1700
            .ColAlignment(3) = 5
            .Text = "Ativ. Realizada"
            .Col = 4
            .ColWidth(4) = 1800
            .ColAlignment(4) = 5
            .Text = "Data Realização"
        End With

        ' The history grid adds operation date, time and user ahead of the same activity columns,
        ' in the order sCarregaGrade2 writes them.
        With grGrid2
            .Cols = 8
            .Row = 0
            .Col = 0
            .ColWidth(0) = 1200
            .ColAlignment(0) = 5
            .Text = "Data Operação"
            .Col = 1
            .ColWidth(1) = 1200
            .ColAlignment(1) = 5
            .Text = "Hora Operação"
            .Col = 2
            .ColWidth(2) = 1200
            .ColAlignment(2) = 5
            .Text = "Usuário"
            .Col = 3
            .ColWidth(3) = 1200
            .ColAlignment(3) = 5
            .Text = "Cod. Atividade"
            .Col = 4
            .ColWidth(4) = 2500
            .ColAlignment(4) = 5
            .Text = "Nome da Atividade"
            .Col = 5
            .ColWidth(5) = 1200
            .ColAlignment(5) = 5
            .Text = "Data Prevista"
            .Col = 6
            .ColWidth(6) = 1200
            .ColAlignment(6) = 5
            .Text = "Ativ. Realizada"
            .Col = 7
            .ColWidth(7) = 1420
            .ColAlignment(7) = 5
            .Text = "Data Realização"
        End With
        ' The loaders shrink each grid to one row, keeping these headers, then add the data rows,
        ' so the headers must be set first.
        sCarregaGrade()
        sCarregaGrade2()
        ' Passing 0 shows the form modeless.
        Me.Show(0, Nothing)
    End Sub

    ''''''''  <summary>
    ''''''''  Marcou Trabalho Finalizado
    ''''''''  </summary>
    Private Sub ChkAtivRealizada_Click() Handles ChkAtivRealizada.Click
        ' Setting Value in code also fires Click, so the fLoading guard keeps loads from changing
        ' the toolbar or the date. Checking the box proposes today's date; unchecking clears the
        ' date and locks it.
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221101")
            If ChkAtivRealizada.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                txDataRealizacao.Enabled = True
                txDataRealizacao.Text = CStr(Today)
            Else
                txDataRealizacao.Enabled = False
                txDataRealizacao.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks GeraAtividade to generate entries for the company and the current competence, passing
    ''' code "0" and not done. It then steps one month forward and back, which leaves txeCompet
    ''' unchanged but reloads both grids, and reloads grGrid once more.
    ''' </summary>
    Private Sub cmdOper_Click(ByRef Index As Short)
        oAtivExec.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
        oAtivExec.Competencia = txeCompet.Text
        oAtivExec.TipoControle = 0
        oAtivExec.CodAtividade = CStr(0)
        oAtivExec.AtivRealizada = 0
        oCadAtivExecuta.GeraAtividade(oAtivExec)
        cmdSP1Dir_Click()
        cmdSp1Esq_Click()
        sCarregaGrade()
    End Sub

    Private Sub cmdSP1Dir_Click() Handles cmdSP1Dir.Click
        Dim dIniVigencia As Date
        Dim iUltDiaCompetencia As Short
        ' Example: competence 202402 gives month "02" and year "2024". The date string is built
        ' day/month/year from the returned day count, so CDate relies on the culture reading it in
        ' that order.
        iUltDiaCompetencia = CR77Lib.oLib.CR_fUltimoDiaMes(CShort(Strings.Right(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)), 2)), CShort(Strings.Left(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)), 4)))
        dIniVigencia = CDate(Strings.Right("00" & (CStr(iUltDiaCompetencia)), 2) & "/" & Strings.Right(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)), 2) & "/" & Strings.Left(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)), 4))
        ' Adding one day past that date always lands in the next month. Example: 29/02/2024
        ' becomes 01/03/2024, which gives "202403".
        dIniVigencia = VBLibrary.VB6VariantMethods.DateAdd6("d", 1, dIniVigencia)
        ' Rebuilds yyyymm from the date. This assumes the culture's short date string ends with
        ' the four-digit year.
        txeCompet.Text = Strings.Right(CStr(dIniVigencia), 4) & Strings.Right("00" & CStr(Month(dIniVigencia)), 2)
        sCarregaGrade()
        ' Refreshes the history grid for whatever row is still selected in grGrid.
        grGrid_Click()
    End Sub


    ''' <summary>
    ''' Taking the first of the month minus one day lands in the previous month, and the date
    ''' arithmetic handles the year change. Example: 202401 gives 01/01/2024, then 31/12/2023, then
    ''' "202312".
    ''' </summary>
    Private Sub cmdSp1Esq_Click() Handles cmdSp1Esq.Click
        Dim dIniVigencia As Date
        dIniVigencia = CDate("01" & "/" & Strings.Right(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)), 2) & "/" & Strings.Left(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)), 4))
        dIniVigencia = VBLibrary.VB6VariantMethods.DateAdd6("d", -1, dIniVigencia)
        txeCompet.Text = Strings.Right(CStr(dIniVigencia), 4) & Strings.Right("00" & CStr(Month(dIniVigencia)), 2)
        sCarregaGrade()
        grGrid_Click()
    End Sub

    ''' <summary>
    ''' Fills the detail fields from the first executed entry for the current filter. The local
    ''' oCadAtiv hides the form field of the same name.
    ''' </summary>
    Private Sub sCarregaObjeto()
        Dim oCadAtiv As New o77CadAtiv

        oCadAtiv.BDClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(oCadAtiv.BDConexao)

        Atividade = New o77Atividade

        ' Any error jumps to L1 and resumes at L0, so the cursor and fLoading are always restored
        ' and the error itself is dropped.
        On Error GoTo L1
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        With oCadAtivExecuta

            'Carrega objeto de atividades do empregado solicitado
            .Carrega(pCodAtividade, CR77LibLogin.HSIS.CodEmpresa, CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)), pTipoControle)

            If Not .Atividade Is Nothing Then

                oAtivExec = oCadAtivExecuta(1)
                ' Reloads filtered to that entry's code, so afterwards oCadAtivExecuta's list
                ' holds only that activity's rows.
                oCadAtivExecuta.Carrega(oAtivExec.CodAtividade, CR77LibLogin.HSIS.CodEmpresa, CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)), pTipoControle)
                oCadAtiv.Carrega(oAtivExec.CodAtividade)

                ' Every catalog match writes the same controls, so with several matches the last
                ' one's name is shown.
                For Each Atividade In oCadAtiv.Atividade
                    With oAtivExec
                        txcodAtividadeReal.Text = .CodAtividade
                        TxCompetencia.Text = .Competencia
                        TxDataPrevista.Text = .DataPrevista
                        txDataRealizacao.Text = .DataRealizacao
                        lblAtividade.Caption = Atividade.DenAtividade
                        ' Any nonzero value counts as done.
                        If .AtivRealizada <> 0 Then
                            ChkAtivRealizada.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
                        Else
                            ChkAtivRealizada.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                        End If
                    End With
                Next Atividade
            End If
        End With



        ' After an existing record is loaded, the lookup button is disabled, so its code can't be
        ' replaced from the catalog.
        cmdPlist.Enabled = False

L0:
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        Resume L0
    End Sub

    Private Sub sCarregaGrade()

        Dim iLinhaSel As Short

        On Error GoTo L1

        Dim iContador As Short
        Dim oCadAtiv As New o77CadAtiv

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With grGrid
            .Cols = 5
            .Rows = 1
            ' Pre-sizes the grid with blank rows to fill its height at 230 units per row. Example:
            ' height 3450 gives 15 rows, the header plus 14 blanks.
            .Rows = CInt(.Height / 230)
        End With

        iContador = 0

        oCadAtiv.BDClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(oCadAtiv.BDConexao)
        oAtivExec = New o77AtivExecuta
        ' This also becomes the filter for later sCarregaGrade2 calls, until a row click sets a
        ' specific code.
        pCodAtividade = oAtivExec.CodAtividade 'rotina exclusiva para carregar grade o codigo de atividade deve ser vazio

        Atividade = New o77Atividade

        With oCadAtivExecuta

            .Carrega(pCodAtividade, CR77LibLogin.HSIS.CodEmpresa, CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)), pTipoControle)


            Atividade = New o77Atividade
            ' The loop variable is the form-level oAtivExec, so after the loop it refers to the
            ' last entry loaded.
            For Each oAtivExec In oCadAtivExecuta.Atividade

                ' The counter advances before the catalog lookup. An entry whose code has no
                ' catalog match leaves its row blank, and several matches overwrite the same row.
                iContador = iContador + 1
                oCadAtiv.Carrega(oAtivExec.CodAtividade)

                For Each Atividade In oCadAtiv.Atividade

                    With grGrid

                        ' Grows the grid once data pass the pre-sized rows. Example: with 15 rows
                        ' (0 to 14), the 15th entry sets Rows to 16.
                        If iContador > .Rows - 1 Then
                            .Rows = iContador + 1
                        End If
                        .Row = iContador
                        .Col = 0
                        .CellAlignment = 5
                        .Text = oAtivExec.CodAtividade
                        ' Compared as numbers, so a code "007" matches iCodigo 7.
                        If CDbl(iCodigo) = CDbl(oAtivExec.CodAtividade) Then
                            iLinhaSel = iContador
                        End If
                        .Col = 1
                        .CellAlignment = 2
                        .Text = Atividade.DenAtividade
                        .Col = 2
                        .CellAlignment = 5
                        .Text = oAtivExec.DataPrevista
                        .Col = 3
                        .CellAlignment = 5
                        ' "Não" and "Sim" are the exact texts grGrid_DblClick tests to set the
                        ' checkbox.
                        If oAtivExec.AtivRealizada = False Then
                            .Text = "Não"
                        Else
                            .Text = "Sim"
                        End If
                        .Col = 4
                        .CellAlignment = 5
                        .Text = oAtivExec.DataRealizacao

                    End With

                    'Rotina que permite usuário controle sair da rotina de carga feita no calvivio QT-2372
                    VBLibrary.VB6Methods.DoEvents6()

                Next Atividade

            Next oAtivExec
        End With

        ' Reselect only on the first load after Exibe, and only when it asked for a code greater
        ' than 0.
        If iContador > 0 Then
            'Incluido codigo abaixo para resolver problema de exibição onde mesmo registro
            'em que foi dado alteração, ao sair da janela de cadastramento o grid não o exibe no local apropriado
            If fModoExibe And iCodigo > 0 Then
                sCarregaObjeto()
                grGrid.Row = iLinhaSel
                grGrid.Col = 0
                grGrid.ColSel = grGrid.Cols - 1
                ' Presses the toolbar's Exibe button in code, as if the user had clicked it on the
                ' reselected row.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crToolExibe)
            End If
            fModoExibe = False
        End If

L0:
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        Resume L0
        Resume
    End Sub

    ''' <summary>
    ''' Clears the detail fields under fLoading so their Change handlers don't switch the toolbar to
    ''' the edit pattern.
    ''' </summary>
    Private Sub sLimpaTela()

        On Error GoTo L1

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        fLoading = True
        TxCompetencia.Text = ""
        TxDataPrevista.Text = ""
        txDataRealizacao.Text = ""
        txcodAtividadeReal.Text = ""
        lblAtividade.Caption = ""
        ChkAtivRealizada.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked


L0:
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        Resume L0
    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        'Seta o Help On-Line deste Formularo
        CR77Lib.setaHelpContextID(Me)

        Me.Icon = CR77LibView.FMDI.Icon

        'Seta as propriedades do formulario de relatorios
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Cadastro de Atividades")

        Me.Left = 100
        Me.Top = 100

        ' Example: in March 2024 this gives "202403", displayed through the mask as "2024/03".
        txeCompet.Text = VBLibrary.VB6Methods.Format6(Year(Today) & Strings.Right("00" & CStr(Month(Today)), 2), "####\/##", 0, 0)

        sUsrPrivInd = F_REM.F_Priv.ControleAtividades

        ' These connection settings must be made before sCarregaGrade below, which loads through
        ' them.
        With PL1
            'copia da DBClasse e da DBConexao do formulario para o
            'controle PL1, que é o que terá, de fato, conexão com o BD
            .DBClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.DBConexao)
        End With

        'copia da DBClasse e da DBConexao do formulario para o
        'objeto oCadAtivExecuta(atividades executadas)
        With oCadAtivExecuta
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With

        ' Sets the initial toolbar pattern and fills grGrid for the current month.
        CRTBAR1.CR_SetBarra("1222201")
        sCarregaGrade()

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        ' Teardown ignores errors while it drops the references.
        On Error Resume Next

        oCadAtivExecuta = Nothing
        oAtivExec = Nothing

    End Sub

    ''' <summary>
    ''' Reads column 0 of the selected row. A header or blank row sets iCodigo to -1 and keeps the
    ''' previous filter. Otherwise the code becomes the filter, so sCarregaGrade2 shows only that
    ''' activity's history.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click

        With grGrid
            .Col = 0

            .Row = .RowSel

            If .Text = "" Or .Row <= 0 Then
                iCodigo = -1
                CRTBAR1.CR_SetBarra("1222201")
                .ColSel = 1
            Else
                iCodigo = CShort(.Text)
                txcodAtividadeReal.Text = CStr(iCodigo)
                CRTBAR1.CR_SetBarra("2112101")
                .Col = 0
                pCodAtividade = grGrid.Text
                grGrid.Col = 0
            End If
            sCarregaGrade2()
            ' Extends the selection over every column so the whole row is highlighted.
            .ColSel = .Cols - 1

        End With
    End Sub

    ''' <summary>
    ''' Copies the row's cells into the detail fields straight from the grid, without reloading from
    ''' the database.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick

        ' Enabled up front; the "Não" branch locks the date field again.
        txDataRealizacao.Enabled = True
        ChkAtivRealizada.Enabled = True

        With grGrid
            .Col = 0

            .Row = .RowSel

            If .Text = "" Or .Row <= 0 Then
                iCodigo = -1
                CRTBAR1.CR_SetBarra("1222201")
            Else
                CRTBAR1.CR_SetBarra("2112101")
                iCodigo = CShort(.Text)
                TxCompetencia.Text = txeCompet.Text
                txcodAtividadeReal.Text = CStr(iCodigo)
                .Col = 1
                lblAtividade.Caption = .Text
                .Col = 2
                TxDataPrevista.Text = .Text
                .Col = 3
                If .Text = "Sim" Then
                    ChkAtivRealizada.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
                    .Col = 4
                    txDataRealizacao.Text = .Text
                Else
                    ChkAtivRealizada.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                    .Col = 4
                    txDataRealizacao.Text = ""

                    txDataRealizacao.Enabled = False

                End If

                ' In selection mode the form reports the choice and closes. Otherwise it opens
                ' Frame2 for editing, locks the grid so the selection can't change, and clears
                ' fInclusao to mark an edit rather than an insert.
                If fModoSelecao Then
                    RaiseEvent Selecao(oAtivExec)
                    VBLibrary.VB6Methods.Unload6(Me)

                Else
                    .ColSel = .Cols - 1

                    Frame2.Visible = True

                    grGrid.Enabled = False
                    fInclusao = False


                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the activity lookup in selection mode; the picked activity comes back through
    ''' fCadAtivCtrl_Selecao.
    ''' </summary>
    Private Sub cmdPlist_Click() Handles cmdPlist.Click

        fCadAtivCtrl = New F77CadAtivCtrl
        VBLibrary.VB6Methods.Load6(fCadAtivCtrl)

        fAtiv = False

        fCadAtivCtrl.Ativo = True
        fCadAtivCtrl.Exibe(True, 0)

    End Sub
    ''' <summary>
    ''' Example: DiaPrevistoAtiv 5 with txeCompet showing "2024/03" gives "05/03/2024". This reads
    ''' the masked Text, whose first four and last two characters are still the year and the month.
    ''' </summary>
    Private Sub fCadAtivCtrl_Selecao(ByVal Atividade As o77Atividade) Handles fCadAtivCtrl.Selecao


        If Atividade.PesHabilitado = 0 Then 'verifica se a atividade esta habilitada
            txcodAtividadeReal.Text = Atividade.CodAtividade
            lblAtividade.Caption = Atividade.DenAtividade
            TxDataPrevista.Text = Strings.Right("00" & CStr(Atividade.DiaPrevistoAtiv), 2) & "/" & Strings.Right(txeCompet.Text, 2) & "/" & Strings.Left(txeCompet.Text, 4)
        Else
            VBLibrary.VB6Methods.MsgBox6("Esta atividade não está habilitada!", MsgBoxStyle.OkOnly, Nothing)
        End If

    End Sub

    Private Sub txcodAtivMitadex_Change()
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221101")
    End Sub

    ''' <summary>
    ''' A user edit switches the toolbar to the edit pattern that ChkAtivRealizada_Click also sets.
    ''' Loads skip this through fLoading.
    ''' </summary>
    Private Sub TxCodAtividadeReal_Change() Handles txcodAtividadeReal.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221101")
    End Sub

    Private Sub TxDiaPrevistoAtiv_Change()
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221101")
    End Sub

    Private Sub TxDenAtividade_Change()
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221101")
    End Sub

    Private Sub TxCompetencia_Change() Handles TxCompetencia.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221101")
    End Sub

    Private Sub TxDataPrevista_Change() Handles TxDataPrevista.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221101")
    End Sub

    Private Sub txDataRealizacao_Change() Handles txDataRealizacao.Change
        If Not fLoading Then CRTBAR1.CR_SetBarra("2221101")
    End Sub

    ''' <summary>
    ''' Same steps as sCarregaGrade, but for the history grid, loaded through Carrega2 with the
    ''' current pCodAtividade. That is the code of the last clicked row, or the reset value set by
    ''' sCarregaGrade.
    ''' </summary>
    Private Sub sCarregaGrade2()

        Dim iLinhaSel As Short

        On Error GoTo L1

        Dim iContador As Short
        Dim oCadAtiv As New o77CadAtiv

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With grGrid2
            .Cols = 8
            .Rows = 1
            .Rows = CInt(.Height / 230)
        End With

        iContador = 0

        oCadAtiv.BDClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(oCadAtiv.BDConexao)

        Atividade = New o77Atividade

        oAtivExec = New o77AtivExecuta

        With oCadAtivExecuta

            'Carrega objeto de grid
            .Carrega2(pCodAtividade, CR77LibLogin.HSIS.CodEmpresa, CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)), pTipoControle)

            Atividade = New o77Atividade
            ' As in sCarregaGrade, the form-level oAtivExec is the loop variable, and the counter
            ' advances before the catalog lookup.
            For Each oAtivExec In oCadAtivExecuta.Atividade

                iContador = iContador + 1
                oCadAtiv.Carrega(oAtivExec.CodAtividade)

                For Each Atividade In oCadAtiv.Atividade
                    With grGrid2

                        If iContador > .Rows - 1 Then
                            .Rows = iContador + 1
                        End If
                        .Row = iContador
                        .Col = 0
                        .CellAlignment = 5
                        .Text = oAtivExec.DataOperacao
                        .Col = 1
                        .CellAlignment = 5
                        .Text = oAtivExec.HoraOperacao
                        .Col = 2
                        .CellAlignment = 2
                        .Text = oAtivExec.CodUsuario
                        .Col = 3
                        .CellAlignment = 5
                        .Text = oAtivExec.CodAtividade
                        ' Numeric comparison, as in sCarregaGrade, to find the row to reselect.
                        If CDbl(iCodigo) = CDbl(oAtivExec.CodAtividade) Then
                            iLinhaSel = iContador
                        End If
                        .Col = 4
                        .CellAlignment = 2
                        .Text = Atividade.DenAtividade
                        .Col = 5
                        .CellAlignment = 5
                        .Text = oAtivExec.DataPrevista
                        .Col = 6
                        .CellAlignment = 5
                        If oAtivExec.AtivRealizada = False Then
                            .Text = "Não"
                        Else
                            .Text = "Sim"
                        End If
                        .Col = 7
                        .CellAlignment = 5
                        .Text = oAtivExec.DataRealizacao

                    End With

                    'Rotina que permite usuário controle sair da rotina de carga feita no calvivio QT-2372
                    VBLibrary.VB6Methods.DoEvents6()

                Next Atividade

            Next oAtivExec
        End With

        ' fModoExibe is shared with sCarregaGrade, which Exibe runs first and which clears it
        ' whenever it finds rows. On that path this block runs only when grGrid came up empty.
        If iContador > 0 Then
            'Incluido codigo abaixo para resolver problema de exibição onde mesmo registro
            'em que foi dado alteração, ao sair da janela de cadastramento o grid não o exibe no local apropriado
            If fModoExibe And iCodigo > 0 Then
                ' sCarregaObjeto calls Carrega again, replacing the history list just shown in
                ' oCadAtivExecuta.
                sCarregaObjeto()
                grGrid2.Row = iLinhaSel
                grGrid2.Col = 0
                grGrid2.ColSel = grGrid2.Cols - 1
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crToolExibe)
            End If
            fModoExibe = False
        End If

L0:
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        Resume L0
        Resume
    End Sub


End Class
