' Shows, for the company and the typed period, the payroll-loan instalments of one payment report,
' and sends the notifications for the pending ones to the external service. When the form is first
' shown, the two required parameters are checked, the business object is created, and the grid is
' built and filled. That load path goes through CarregaDadosGrid into PreencheGrid, which also
' fills the lot, due-date and total labels and warns about divergences. The lot id label written
' there is what the send button later reads, so sending depends on a prior successful load.
Imports ConsigaLinx.API
Imports VBLibrary

Partial Class f77ConsigaLinxVisualizarParcelas

    ''' <summary>
    ''' Business object used for every read and check against the payment report; it is created in
    ''' InicializaConexoes, so it is Nothing until the form has been shown.
    ''' </summary>
    Private informePagamentoBLL As InformePagamentoBLL
    ''' <summary>
    ''' Token read from global parameter 99 during validation and later handed to the service client
    ''' when notifications are sent.
    ''' </summary>
    Private ApiToken As String

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub

    Private Sub InicializaConexoes()
        informePagamentoBLL = New InformePagamentoBLL(CR77LibLogin.HSIS.BDConexao, CR77LibLogin.HSIS.BDClasse)
    End Sub

    Private Sub Form_Load() Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' The order of steps matters: validation must pass before anything else, and the connections
    ''' must exist before CarregaTela, because CarregaDadosGrid calls into informePagamentoBLL.
    ''' </summary>
    Private Sub f77ConsigaLinxAprovaParcelas_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try

            If Not ValidaParametrosIniciais() Then
                Unload6(Me)
                Exit Sub
            End If

            CRTBAR1.CR_SetBarra("0000001")
            ' The period box starts from PC_lCompetencia, and that period is the one the first
            ' query uses.
            txeCompet.Text = PC_lCompetencia

            InicializaConexoes()

            CarregaTela()

        Catch exc As Exception
            ' Only the message is kept: the original exception is wrapped in a new one without its
            ' type or stack.
            Throw New Exception(exc.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fills ApiToken from global parameter 99 and the paying branch code from company parameter
    ''' 87. If either is empty, it explains which parameter to fix and returns False, and the caller
    ''' then closes the form.
    ''' </summary>
    Private Function ValidaParametrosIniciais() As Boolean

        Dim strCodFilial As String = String.Empty

        oFAD.CR_fGetParametrosSistema(0, "", 0, 99, ApiToken)
        ' The branch code is read only for this check and is not kept.
        oFAD.CR_fGetParametrosSistema(1, HSIS.CodEmpresa, 0, 87, strCodFilial)

        If String.IsNullOrEmpty(ApiToken) Then
            MsgBox("É necessário informar o código Token para continuar." & vbCrLf &
                    "Verifique o parâmetro global 99 no módulo de Cadastros Gerais.", vbInformation, "AVISO")

            Return False
        End If

        If String.IsNullOrEmpty(strCodFilial) Then
            MsgBox("É necessário informar o código da Filial pagadora." & vbCrLf &
                   "Verifique o parâmetro de empresa 87 no módulo de Cadastros Gerais.", vbInformation, "AVISO")

            Return False
        End If

        Return True

    End Function

    Private Sub CRTBAR1_Clicado(Button As VB6Button) Handles CRTBAR1.Clicado

        Cursor = Cursors.WaitCursor

        Try

            ' "INCLUI", "EDITA" and "EXCLUI" are deliberately ignored. "CANCELA" rebuilds the
            ' columns and reloads the data.
            Select Case Button.Key
                Case "SAI"
                    Unload6(Me)
                Case "INCLUI", "EDITA", "EXCLUI"
                Case "CANCELA"
                    CarregaTela()
                Case "IMPRIME"
                    Dim objRel = New CRRelMgr80.CRGerenciadorRelatorios()

                    CR_s77SetRPreviewDim(objRel, "Parcelas Consiga Linx")
                    objRel.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
                    ' The report is filtered by company and by the period currently in txeCompet.
                    ' The period is appended without quotes, so the formula treats it as a number,
                    ' while the company code is quoted as text.
                    objRel.SelectionFormula = "{CONSIGALINX_INFORME_HEADER.IPHCODEMPRESA} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
                    objRel.SelectionFormula = objRel.SelectionFormula & " And {CONSIGALINX_INFORME_HEADER.IPHCOMPETENCIA} = " + CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
                    objRel.ReportFileName = CR_f76MontaNomeExterno("rrclParcelas.rpt", True, 0)

                    ' Action(1) returns False on failure, and the report's own error code and
                    ' message are then shown.
                    If Not objRel.Action(1) Then
                        oErr.CR_ExibeErros(objRel.CodErro, objRel.MsgErro, 16, "Impressão", 0)
                    End If

            End Select

        Catch exc As Exception
            oErr.CR_ExibeErros(0, exc.Message, 16, "Operação", 0)
        Finally
            Cursor = Cursors.Arrow
        End Try

    End Sub

    ''' <summary>
    ''' Columns must exist before rows are added, because PreencheGrid passes its values by
    ''' position.
    ''' </summary>
    Private Sub CarregaTela()

        MontaCabecalhoGrid()
        CarregaDadosGrid()

    End Sub

    ''' <summary>
    ''' Lookup from the report's notification code to its display text. A code with no entry here
    ''' yields Nothing and leaves the cell blank.
    ''' </summary>
    Private Function GetStatusNotificacaoRepasse() As IEnumerable(Of Object)

        Return {
        New With {.Codigo = 1, .Nome = "Descontado"},
        New With {.Codigo = 2, .Nome = "Não Pagou Salario"},
        New With {.Codigo = 3, .Nome = "Desligado"},
        New With {.Codigo = 4, .Nome = "Margem Excedida"},
        New With {.Codigo = 5, .Nome = "Outros Motivos"},
        New With {.Codigo = 6, .Nome = "Afastado"},
        New With {.Codigo = 7, .Nome = "Falecido"}
        }.ToList()

    End Function

    ''' <summary>
    ''' Lookup from the discount status code to its text. For example, StatusDesconto 3 shows "Não
    ''' Descontado", and 0 shows "Não processado", which grGrid_CellFormatting paints red.
    ''' </summary>
    Private Function GetStatusDesconto() As IEnumerable(Of Object)

        Return {
            New With {.Codigo = 0, .Nome = "Não processado"},
            New With {.Codigo = 1, .Nome = "Descontado"},
            New With {.Codigo = 2, .Nome = "Descontado Parcial"},
            New With {.Codigo = 3, .Nome = "Não Descontado"}
        }.ToList()

    End Function

    ''' <summary>
    ''' Clears the rows and the columns, then rebuilds the eight columns. The order of the Add calls
    ''' defines the positional order PreencheGrid relies on. The names "StatusDesconto" and
    ''' "Repassado" are looked up by grGrid_CellFormatting, so renaming them breaks the colouring.
    ''' </summary>
    Private Sub MontaCabecalhoGrid()

        Try

            grGrid.SuspendLayout()
            grGrid.Rows.Clear()
            grGrid.Columns.Clear()

            Dim newColumn As New DataGridViewTextBoxColumn()

            newColumn.Name = "Matricula"
            newColumn.HeaderText = "Matrícula"
            newColumn.ToolTipText = "Matrícula Do Colaborador"
            newColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            newColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            newColumn.Width = 70
            grGrid.Columns.Add(newColumn)

            newColumn = New DataGridViewTextBoxColumn()
            newColumn.Name = "Nome"
            newColumn.HeaderText = "Nome"
            newColumn.ToolTipText = "Nome Do Colaborador"
            newColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            newColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            newColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            grGrid.Columns.Add(newColumn)

            newColumn = New DataGridViewTextBoxColumn()
            newColumn.Name = "IdContrato"
            newColumn.HeaderText = "Contrato"
            newColumn.ToolTipText = "Contrato da Parcela"
            newColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            newColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            newColumn.Width = 100
            grGrid.Columns.Add(newColumn)

            newColumn = New DataGridViewTextBoxColumn()
            newColumn.Name = "StatusDesconto"
            newColumn.HeaderText = "Status"
            newColumn.ToolTipText = "Status da Parcela no Mitadex"
            newColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            newColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            newColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            grGrid.Columns.Add(newColumn)

            newColumn = New DataGridViewTextBoxColumn()
            newColumn.Name = "StatusNotificacaoRepasse"
            newColumn.HeaderText = "Motivo"
            newColumn.ToolTipText = "Notificação que será repassado ao Consiga Linx. Em caso de Não Descontado ou Descontado Parcialmente na Folha."
            newColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            newColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            newColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            grGrid.Columns.Add(newColumn)

            newColumn = New DataGridViewTextBoxColumn()
            newColumn.Name = "Repassado"
            newColumn.HeaderText = "Repassado?"
            newColumn.ToolTipText = "Parcela repassada ao Consiga Linx?"
            newColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            newColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            newColumn.Width = 70
            grGrid.Columns.Add(newColumn)

            newColumn = New DataGridViewTextBoxColumn()
            newColumn.Name = "ValorParcela"
            newColumn.HeaderText = "Valor da Parcela R$"
            newColumn.ToolTipText = "Valor Original da Parcela"
            newColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            newColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            newColumn.Width = 140
            grGrid.Columns.Add(newColumn)

            newColumn = New DataGridViewTextBoxColumn()
            newColumn.Name = "ValorParcelaFolha"
            newColumn.HeaderText = "Valor Descontado R$"
            newColumn.ToolTipText = "Valor da Parcela Incluído na Folha para Desconto"
            newColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            newColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            newColumn.Width = 140
            grGrid.Columns.Add(newColumn)

            grGrid.ResumeLayout()

        Catch exc As Exception
            oErr.CR_ExibeErros(0, exc.Message, 16, "Montagem da Lista", 0)
        Finally
            ' MousePointer is reset here, while CarregaDadosGrid manages Cursor instead.
            MousePointer = 0
        End Try

    End Sub

    ''' <summary>
    ''' Loads the report for the company and the typed period and hands it to PreencheGrid. This is
    ''' the single refresh path for the Shown event, the search button, the Enter key and a
    ''' successful send.
    ''' </summary>
    Private Sub CarregaDadosGrid()

        Try

            Cursor = Cursors.WaitCursor

            Dim informe As InformePagamentoModel
            informe = informePagamentoBLL.BuscaInforme(HSIS.CodEmpresa, CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet))
            PreencheGrid(informe)

        Catch exc As Exception
            ' Rethrows to the caller, which decides how the error is shown.
            Throw exc
        Finally
            Cursor = Cursors.Arrow
        End Try

    End Sub

    ''' <summary>
    ''' All four totals are computed over every instalment before any row is added. Example:
    ''' instalments of 100 (Descontado, 100 on payroll), 80 (DescontadoParcial, 50 on payroll) and
    ''' 60 (NaoDescontado). This gives a received total of 240, a consigned total of 100 + 50 = 150
    ''' and a not-consigned total of 60. Note that the not-consigned figure uses the original Valor,
    ''' not the payroll amount.
    ''' </summary>
    Private Sub PreencheGrid(informe As InformePagamentoModel)

        grGrid.Rows.Clear()

        Dim ValorTotalConsigado As Decimal = informe.Parcelas.Sum(Function(x) x.Valor)
        Dim ValorTotalConsigadoDescontado As Decimal = informe.Parcelas.Where(Function(x) x.StatusDesconto = EInformeStatusDesconto.Descontado).Sum(Function(x) x.ValorIncluidoNaFolha)
        Dim ValorTotalConsigadoNaoDescontado As Decimal = informe.Parcelas.Where(Function(x) x.StatusDesconto = EInformeStatusDesconto.DescontadoParcial).Sum(Function(x) x.ValorIncluidoNaFolha)
        Dim ValorTotalNaoConsigadoDescontado As Decimal = informe.Parcelas.Where(Function(x) x.StatusDesconto = EInformeStatusDesconto.NaoDescontado).Sum(Function(x) x.Valor)

        For Each parcela In informe.Parcelas
            Dim statusNotificacaoRepasse As String = ""
            Dim repassado As String = ""

            ' The reason and the "Repassado?" text are filled only when the instalment carries a
            ' notification code. Otherwise both cells stay empty. When filled, a pending
            ' instalment shows "Não" and any other shows "Sim".
            If parcela.StatusNotificacaoRepasse.HasValue Then
                statusNotificacaoRepasse = GetStatusNotificacaoRepasse().Where(Function(x) x.Codigo = parcela.StatusNotificacaoRepasse).FirstOrDefault()?.Nome
                repassado = IIf(parcela.PendenteRepasseConsigaLinx, "Não", "Sim")
            End If

            ' The values are positional and must follow the column order built in
            ' MontaCabecalhoGrid.
            grGrid.Rows.Add(
                parcela.Matricula,
                parcela.Nome,
                parcela.IdContrato,
                GetStatusDesconto().Where(Function(x) x.Codigo = parcela.StatusDesconto).FirstOrDefault()?.Nome,
                statusNotificacaoRepasse,
                repassado,
                Format6(parcela.Valor, "#,##0.00", 0, 0),
                Format6(parcela.ValorIncluidoNaFolha, "#,##0.00", 0, 0)
            )
        Next

        ' The lot id shown here is the value btnEnviarNotificacoes_Click later checks and filters
        ' by.
        lblIdLote.Text = informe.IdLote
        ' The due date is taken from the first instalment only. With no instalments, the label is
        ' left empty instead of failing.
        lblDataVencimentoParcela.Text = informe.Parcelas.FirstOrDefault()?.DataVencimento?.ToString("dd/MM/yyyy")

        lblValorTotalRecebido.Text = String.Format("R$ {0}", Format6(ValorTotalConsigado, "#,##0.00", 0, 0))
        lblValorTotalConsignado.Text = String.Format("R$ {0}", Format6(ValorTotalConsigadoDescontado + ValorTotalConsigadoNaoDescontado, "#,##0.00", 0, 0))
        lblValorTotalNaoConsignado.Text = String.Format("R$ {0}", Format6(ValorTotalNaoConsigadoDescontado, "#,##0.00", 0, 0))

        ' Compares the sum of the instalment values with the total announced in the report. Any
        ' difference, even of one cent, raises the warning.
        If ValorTotalConsigado <> informe.TotalPrevisto Then
            Dim strMensagem As String = ""
            strMensagem = strMensagem & String.Format("Total previsto pelo Consiga Linx: R$ {0}", Format6(informe.TotalPrevisto, "#,##0.00", 0, 0)) & Environment.NewLine
            strMensagem = strMensagem & String.Format("Total recebido pelo Mitadex:     R$ {0}", Format6(ValorTotalConsigado, "#,##0.00", 0, 0)) & Environment.NewLine & Environment.NewLine
            strMensagem = strMensagem & "Os valores não coincidem. Entre em contato com o suporte."

            Dim tituloMensagem As String = "Parcelas Consignado - Divergência de valores"

            MsgBox(strMensagem, vbExclamation, tituloMensagem)
        End If

        ' With a count of 1 the message reads "Existe 1 parcela não descontada ou descontada
        ' parcialmente". With 3 it reads "Existem 3 parcelas não descontadas ou descontadas
        ' parcialmente", because plu1 adds "m" and plu2 adds each "s".
        Dim intNotPlanConsigDown = informe.Parcelas.Where(Function(x) x.PendenteRepasseConsigaLinx = True).Count()
        If intNotPlanConsigDown > 0 Then
            Dim plu1 As String = IIf(intNotPlanConsigDown > 1, "m", "")
            Dim plu2 As String = IIf(intNotPlanConsigDown > 1, "s", "")
            MsgBox(String.Format("Existe{0} {1} parcela{2} não descontada{3} ou descontada{4} parcialmente. Clique no botão 'Enviar Notificações' para repassar ao Consiga Linx.", plu1, intNotPlanConsigDown, plu2, plu2, plu2), vbInformation, "Repasse Consiga Linx")
        End If

    End Sub

    ''' <summary>
    ''' Walks every row on each formatting event rather than only the cell being formatted. A status
    ''' of "Não processado", or a "Não" in Repassado, turns the status red, and "Não" also turns the
    ''' Repassado cell red.
    ''' </summary>
    Private Sub grGrid_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles grGrid.CellFormatting

        For Each row As DataGridViewRow In grGrid.Rows
            If row.Cells("StatusDesconto").Value = "Não processado" Then
                row.Cells("StatusDesconto").Style.ForeColor = Drawing.Color.Red
            End If
            If row.Cells("Repassado").Value = "Não" Then
                row.Cells("Repassado").Style.ForeColor = Drawing.Color.Red
                row.Cells("StatusDesconto").Style.ForeColor = Drawing.Color.Red
            End If
        Next

    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        CarregaDadosGrid()
    End Sub

    ''' <summary>
    ''' Key code 13 is Enter, so pressing it in the period box reloads like the search button.
    ''' </summary>
    Private Sub txeCompet_KeyDown(ByRef keyCode As Short, ByRef shift As Short) Handles txeCompet.KeyDown

        If keyCode = 13 Then
            CarregaDadosGrid()
        End If

    End Sub

    ''' <summary>
    ''' Async handler that runs four guards in order: a loaded lot id, no instalments still
    ''' unprocessed by payroll, the fetched list, and a non-empty list after filtering. Each Exit
    ''' Sub still passes through Finally, which restores the button text, re-enables it and resets
    ''' the cursor.
    ''' </summary>
    Private Async Sub btnEnviarNotificacoes_Click(sender As Object, e As EventArgs) Handles btnEnviarNotificacoes.Click

        Try

            btnEnviarNotificacoes.Text = "Processando..."
            btnEnviarNotificacoes.Enabled = False
            Cursor = Cursors.WaitCursor

            ' An empty label means no report has been loaded, so there is no lot to send.
            If String.IsNullOrEmpty(lblIdLote.Text) Then
                MsgBox("Id do Lote não identificado", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            End If

            If informePagamentoBLL.ExistemParcelasNaoProcessadas(lblIdLote.Text) Then
                MsgBox("Existem parcelas que ainda não foram processadas pela folha. Finalize o processamento para continuar.", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            End If

            Dim listaNotificacoes As List(Of InformeNotificacaoModel)
            ' The list is fetched by company and the period typed in txeCompet, then narrowed to
            ' the lot shown in lblIdLote, the one the pending check above used.
            listaNotificacoes = informePagamentoBLL.BuscarParcelasParaRepasseConsigaLinx(HSIS.CodEmpresa, CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet))
            listaNotificacoes = listaNotificacoes.Where(Function(x) x.IdLote.ToString() = lblIdLote.Text).ToList()
            ' From here on the list has at least one item, which the error branch below relies on
            ' when it reads the first lot id.
            If listaNotificacoes.Count = 0 Then
                MsgBox("Não existem parcelas pendentes para repassar ao Consiga Linx.", MsgBoxStyle.Information, "Aviso")
                Exit Sub
            End If

            ' The client is built with the token read at validation. Using disposes it after the
            ' awaited call, whether or not the call succeeds.
            Using processosApi = New ServicosConsigaLinx(HSIS.BDConexao, HSIS.BDClasse, ApiToken, EOrigemServico.PRO)

                ' The list and its count are both passed to the service call.
                Dim repasse = Await processosApi.InformePagamentoEnviaNotificacao(listaNotificacoes, listaNotificacoes.Count, Nothing)

                If (repasse.Sucesso) Then

                    MsgBox("As Parcelas foram repassadas com Sucesso ao Consiga Linx.", vbInformation, "Sucesso!")

                    ' Each sent instalment is written to the audit log only after the service
                    ' reports success.
                    For Each notificao As InformeNotificacaoModel In listaNotificacoes
                        oAudit.CR_Registra($"ConsigaLinx - Confirmação informe de pagamento : CodPessoa: {notificao.CodPessoa} - Id Lote: {notificao.IdLote} - Id Parcela: {notificao.IdParcela} - Status: {notificao.StatusNotificacao.ToString()} - Valor Pago: {Format6(notificao.ValorIncluidoNaFolha, "#,##0.00", 0, 0)}")
                    Next

                    ' Reloading refreshes the "Repassado?" column and re-runs the pending-count
                    ' message in PreencheGrid.
                    CarregaDadosGrid()

                Else
                    ' On failure, nothing is audited and the grid is not reloaded. The message
                    ' shows the lot id and the error list formatted by
                    ' Helpers.FormataMensagemRetornoAPI.
                    MsgBox("Ocorreu um erro ao tentar repassar a confirmação das parcelas: " & vbNewLine & vbNewLine &
                    $"Id Lote: {listaNotificacoes.FirstOrDefault().IdLote}" & vbNewLine &
                    $"{Helpers.FormataMensagemRetornoAPI(repasse.ListaErros)}", vbInformation, "AVISO")
                End If

            End Using

        Catch exc As Exception
            oErr.CR_ExibeErros(0, exc.Message, 16, "Envia Notificações ao Consiga Linx", 0)
        Finally
            btnEnviarNotificacoes.Text = "Enviar Notificações"
            btnEnviarNotificacoes.Enabled = True
            Cursor = Cursors.Arrow
        End Try

    End Sub

End Class
