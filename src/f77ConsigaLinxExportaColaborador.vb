' Lists employee records in a grid, lets the user mark rows, validates the marked records and
' sends each one to the Consiga Linx service. The constructor builds ColaboradorBLL and points
' oFad at the session database, while isLoading stays false until after InitializeComponent so
' that grid reloads only run once the form is built. On Shown, ValidaParametrosIniciais reads
' ApiToken, and the form closes if a required parameter is blank. A row counts as marked when its
' Selecionado cell holds the same object as picOk.Picture. Export reloads the marked records by
' CodPessoa, runs ValidaDados, then awaits one send per marked row and writes each result back
' into that row.
Imports CR77Lib
Imports CRLibFAD80
Imports VBLibrary
Imports CRProg80
Imports CRResMgr80
Imports ConsigaLinx.API
Imports CR77LibLogin
Imports System.ComponentModel

Partial Friend Class f77ConsigaLinxExportaColaborador

    ''' <summary>
    ''' Reads system parameters in ValidaParametrosIniciais; InicializaConexoes sets its database
    ''' class and connection string.
    ''' </summary>
    Private oFad As CRFncAccessoDados = New CRFncAccessoDados()

    ''' <summary>
    ''' Recreated on every ValidaDados call, so each validation run writes its own summary.
    ''' </summary>
    Private oResumo As CRGerenciadorResumos

    Private ColaboradorBLL As ColaboradorBLL

    ''' <summary>
    ''' Filled on Shown by ValidaParametrosIniciais and handed to the Consiga Linx service when
    ''' exporting.
    ''' </summary>
    Private ApiToken As String
    ''' <summary>
    ''' State of the select-all toggle only; it does not track single-row clicks, so the next press
    ''' marks or clears every row whatever was clicked by hand.
    ''' </summary>
    Dim AcaoSelecionarTodos As Boolean = False

    ''' <summary>
    ''' Stays false until after InitializeComponent. Any CheckedChanged events raised while the
    ''' designer sets up controls reach CarregaDadosGrid, which does nothing until this flag is
    ''' true.
    ''' </summary>
    Dim isLoading As Boolean = False

    Sub New()
        Try
            ' Built before InitializeComponent; if this or the connection setup throws, the error
            ' is shown and the form is unloaded.
            ColaboradorBLL = New ColaboradorBLL(HSIS.BDConexao, HSIS.BDClasse, EOrigemServico.Enviar)

            InicializaConexoes()
        Catch ex As Exception
            oErr.CR_ExibeErros(0, ex.Message, 16, "Consiga Linx - Exportação de Colaboradores", 0)
            VB6Methods.Unload6(Me)
        Finally
            MousePointer = MousePointerConstants.vbDefault
        End Try

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        isLoading = True
    End Sub

    ''' <summary>
    ''' Uses the session's database class and connection string, so parameter reads go to the same
    ''' database as the rest of the session.
    ''' </summary>
    Private Sub InicializaConexoes()
        With oFad
            .CR_ClasseBD = HSIS.BDClasse
            .CR_StrConexao = HSIS.BDCnxString
        End With
    End Sub

    ''' <summary>
    ''' Runs after the constructor has set isLoading, so this first call fills the grid.
    ''' </summary>
    Private Sub Form_Load() Handles Me.Load
        CarregaDadosGrid()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on the radio being unchecked as well as on the one being checked; the
    ''' Checked test makes a switch reload the grid once instead of twice.
    ''' </summary>
    Private Sub rbExibirTodos_CheckedChanged(sender As Object, e As EventArgs) Handles rbExibirTodos.CheckedChanged
        If rbExibirTodos.Checked Then
            CarregaDadosGrid()
        End If

    End Sub


    Private Sub rbExibirJaEnviados_CheckedChanged(sender As Object, e As EventArgs) Handles rbExibirJaEnviados.CheckedChanged
        If rbExibirJaEnviados.Checked Then
            CarregaDadosGrid()
        End If
    End Sub

    Private Sub rbExibirNaoEnviados_CheckedChanged(sender As Object, e As EventArgs) Handles rbExibirNaoEnviados.CheckedChanged
        If rbExibirNaoEnviados.Checked Then
            CarregaDadosGrid()
        End If
    End Sub

    ''' <summary>
    ''' The parameter call is relied on to fill ApiToken, which is then tested for empty. The paying
    ''' branch is read into a local variable and is only checked for presence.
    ''' </summary>
    Private Function ValidaParametrosIniciais() As Boolean
        Dim mMensagem As String = String.Empty

        ' Token
        oFad.CR_fGetParametrosSistema(crEnumFAD_TipoGEF.GLOBAL, "", 0, 99, ApiToken)

        If String.IsNullOrEmpty(ApiToken) Then
            MsgBox("É necessário informar o código Token para continuar." & vbNewLine & "Verifique o parâmetro global 99 no módulo de Cadastros Gerais.", MsgBoxStyle.Information, "AVISO")
            Return False
        End If

        ' Filial Pagadora
        Dim FilialPagadora As String
        oFad.CR_fGetParametrosSistema(crEnumFAD_TipoGEF.EMPRESA, HSIS.CodEmpresa, 0, 87, FilialPagadora)

        If String.IsNullOrEmpty(FilialPagadora) Then
            MsgBox("É necessário informar o código da filial pagadora para continuar." & vbNewLine & "Verifique o parâmetro de empresa 87 no módulo de Cadastros Gerais.", MsgBoxStyle.Information, "AVISO")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Runs once the form is visible; a blank token or paying branch unloads the form.
    ''' </summary>
    Private Sub f77ConsigaLinxExportaColaborador_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Not ValidaParametrosIniciais() Then
            VB6Methods.Unload6(Me)
        End If

        CRTBAR1.CR_SetBarra("00")
    End Sub

    Private Sub f77ConsigaLinxExportaColaborador_Unload(ByRef value As Short) Handles Me.Unload
    End Sub

    ''' <summary>
    ''' Only the "SAI" key is handled; any other toolbar button does nothing.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        Try
            Select Case Button.Key
                Case "SAI"
                    VB6Methods.Unload6(Me)
            End Select
        Catch ex As Exception
            oErr.CR_ExibeErros(0, ex.Message, 16, "Operação", 0)
        Finally
            MousePointer = MousePointerConstants.vbDefault
        End Try
    End Sub

    ''' <summary>
    ''' Clears rows and columns and rebuilds every column on each reload. The column order must
    ''' match the positional values passed to Rows.Add in CarregaDadosGrid; StatusAPI and
    ''' Selecionado get no value there and start empty.
    ''' </summary>
    Private Sub MontaCabecalhoGrid()

        Try
            grGrid.SuspendLayout()

            grGrid.Rows.Clear()
            grGrid.Columns.Clear()

            Dim column As DataGridViewTextBoxColumn

            column = New DataGridViewTextBoxColumn()
            column.Name = "CodPessoa"
            column.HeaderText = "Cod. Pessoa"
            column.Visible = False
            grGrid.Columns.Add(column)

            column = New DataGridViewTextBoxColumn()
            column.Name = "Empresa"
            column.HeaderText = "Empresa"
            ' The company column is shown only in all-companies mode, when rows from several
            ' companies can appear.
            column.Visible = IIf(chkTodasEmpresas.Checked = True, True, False)
            grGrid.Columns.Add(column)

            column = New DataGridViewTextBoxColumn()
            column.Name = "FilialPagadora"
            column.HeaderText = "Filial Pagadora"
            grGrid.Columns.Add(column)

            column = New DataGridViewTextBoxColumn()
            column.Name = "NroMatricula"
            column.HeaderText = "Matrícula"
            grGrid.Columns.Add(column)

            column = New DataGridViewTextBoxColumn()
            column.Name = "Nome"
            column.HeaderText = "Nome"
            column.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            grGrid.Columns.Add(column)

            column = New DataGridViewTextBoxColumn()
            column.Name = "CPF"
            column.HeaderText = "CPF"
            column.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            grGrid.Columns.Add(column)

            column = New DataGridViewTextBoxColumn()
            column.Name = "EmailCorporativo"
            column.HeaderText = "E-mail"
            column.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            grGrid.Columns.Add(column)

            column = New DataGridViewTextBoxColumn()
            column.Name = "DataAdmissao"
            column.HeaderText = "Data de Admissao"
            ' The date format applies only when the cell holds a date value, not text.
            column.DefaultCellStyle.Format = "dd/MM/yyyy"
            grGrid.Columns.Add(column)

            column = New DataGridViewTextBoxColumn()
            column.Name = "TipoPessoa"
            column.HeaderText = "Tipo Pessoa"
            grGrid.Columns.Add(column)

            column = New DataGridViewTextBoxColumn()
            column.Name = "Gestor"
            column.HeaderText = "Gestor?"
            grGrid.Columns.Add(column)

            column = New DataGridViewTextBoxColumn()
            column.Name = "OutroConsignado"
            column.HeaderText = "Outro Consignado?"
            grGrid.Columns.Add(column)

            column = New DataGridViewTextBoxColumn()
            column.Name = "UltimoEnvio"
            column.HeaderText = "Ultimo Envio"
            grGrid.Columns.Add(column)

            column = New DataGridViewTextBoxColumn()
            column.Name = "StatusAPI"
            column.HeaderText = "Status"
            grGrid.Columns.Add(column)

            Dim columnImg As DataGridViewImageColumn = New DataGridViewImageColumn()
            columnImg.Name = "Selecionado"
            columnImg.HeaderText = "#"
            ' With no null image, unmarked rows show a blank cell, and marked rows are recognised
            ' by reference equality with picOk.Picture.
            columnImg.DefaultCellStyle.NullValue = Nothing
            grGrid.Columns.Add(columnImg)

            grGrid.ScrollBars = ScrollBars.Both

            grGrid.ResumeLayout()

        Catch ex As Exception
            oErr.CR_ExibeErros(0, ex.Message, 16, "Montagem da Lista", 0)
        Finally
            MousePointer = MousePointerConstants.vbDefault
        End Try

    End Sub

    ''' <summary>
    ''' Does nothing until isLoading is set. Otherwise it rebuilds the columns, loads records, drops
    ''' invalid ones, applies the radio-button filter and adds one row per record.
    ''' </summary>
    Private Sub CarregaDadosGrid()
        If isLoading Then
            ' MONTAGEM DO CABECALHO
            MontaCabecalhoGrid()

            ' Passes an empty company code when all companies is ticked, otherwise the session's
            ' company code.
            Dim codEmpresa As String = IIf(chkTodasEmpresas.Checked = True, "", HSIS.CodEmpresa)

            Dim ListaGeral As List(Of ColaboradorModel) = ColaboradorBLL.BuscaColaboradores(codEmpresa)

            ' Records with any MotivoInvalido entry never reach the grid.
            Dim ListaFiltrada As List(Of ColaboradorModel) = ListaGeral.Where(Function(x) x.MotivoInvalido.Count = 0).ToList

            ' Takes the name of the checked radio button. If none is checked, ?. yields Nothing,
            ' no case matches and nothing more is filtered, which is the same as rbExibirTodos.
            Select Case boxRbModoVisualizacao.Controls.OfType(Of RadioButton)().FirstOrDefault(Function(x) x.Checked)?.Name
                Case "rbExibirJaEnviados"
                    ' A record counts as already sent when it has an IdConsigaLinx.
                    ListaFiltrada = ListaFiltrada.Where(Function(x) Not String.IsNullOrEmpty(x.IdConsigaLinx)).ToList()
                Case "rbExibirNaoEnviados"
                    ListaFiltrada = ListaFiltrada.Where(Function(x) String.IsNullOrEmpty(x.IdConsigaLinx)).ToList()
            End Select

            For Each Colaborador As ColaboradorModel In ListaFiltrada
                ' Values are positional and follow the column order. Codes are padded to three
                ' digits, so company 7 with name X shows as "007 - X".
                grGrid.Rows.Add(
                        Colaborador.CodPessoa,
                        $"{Colaborador.CodEmpresa.ToString.PadLeft(3, "0"c)} - {Colaborador.NomeEmpresa}",
                        $"{Colaborador.CodFilial.ToString.PadLeft(3, "0"c)} - {Colaborador.NomeFilial}",
                        Colaborador.NroMatricula,
                        Colaborador.Nome,
                        CR77Lib.oLib.CR_FormataCPF(Colaborador.CPF),
                        Colaborador.Email,
                        Colaborador.DataAdmissao,
                        Colaborador.NomeTipoPessoa,
                        IIf(Colaborador.Gestor = True, "Sim", "Não"),
                        IIf(Colaborador.PossuiOutroConsignado = True, "Sim", "Não"),
                        Colaborador.UltimoEnvio
                    )
            Next

        End If
    End Sub

    ''' <summary>
    ''' Adds the reported step to the bar and resets it to zero once it would pass 100. For example,
    ''' at 90 with a step of 20, 110 exceeds 100, so the bar goes back to 0 instead of adding.
    ''' </summary>
    Private Sub ReportProgress(sender As Object, porcentagem As Integer)
        If ProgressBar.Value >= 100 Or
                ProgressBar.Value + porcentagem > 100 Then
            ProgressBar.Value = 0
            Return
        End If

        ProgressBar.Value += porcentagem
    End Sub

    ''' <summary>
    ''' Bound to CellClick with a plain EventArgs signature, so the cast is needed to read RowIndex;
    ''' -1 is the header row, which is skipped. Each click toggles the mark between picOk.Picture
    ''' and Nothing.
    ''' </summary>
    Private Sub grGrid_Click(sender As Object, e As EventArgs) Handles grGrid.CellClick
        If (CType(e, DataGridViewCellEventArgs).RowIndex <> -1) Then
            If grGrid.CurrentRow.Cells.Item("Selecionado").Value Is picOk.Picture Then
                grGrid.CurrentRow.Cells.Item("Selecionado").Value = Nothing
            Else
                grGrid.CurrentRow.Cells.Item("Selecionado").Value = picOk.Picture
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flips the toggle first, then applies the new state to every row and changes the button
    ''' caption to the opposite action.
    ''' </summary>
    Private Sub btnSelecionarTodos_Click(sender As Object, e As EventArgs) Handles btnSelecionarTodos.Click

        If AcaoSelecionarTodos = False Then
            AcaoSelecionarTodos = True
            btnSelecionarTodos.Text = "Desmarcar Todos"
        Else
            AcaoSelecionarTodos = False
            btnSelecionarTodos.Text = "Selecionar Todos"
        End If

        For Each Linha As DataGridViewRow In grGrid.Rows
            Linha.Cells("Selecionado").Value = IIf(AcaoSelecionarTodos = True, picOk.Picture, Nothing)
        Next

    End Sub

    ''' <summary>
    ''' Returns False when any marked record has notifications, and then shows a summary listing
    ''' them. The progress step is 100 divided by the marked count. For example, 4 marked rows
    ''' advance 25 each and 3 rows advance 33.33 each. The caller checks for at least one marked row
    ''' before calling, which keeps the divisor above zero.
    ''' </summary>
    Function ValidaDados(Colaboradores As List(Of ColaboradorModel)) As Boolean
        Dim LimiteMaximoContador As Integer = grGrid.Rows.Cast(Of DataGridViewRow).Where(Function(x) x.Cells.Item("Selecionado").Value Is picOk.Picture).Count
        Dim Resultado As Boolean = True
        Dim Contador As Integer
        Dim Porcentagem As Double = 100 / LimiteMaximoContador

        With CR77Lib.oProgresso
            .CR_iPermiteInterromper = False
            .CR_iTituloJanela = "Validando os Cadastros..."
            .CR_iTituloProcesso = "Validando os Cadastros..."
        End With

        oResumo = New CRGerenciadorResumos()

        With oResumo
            .CR_DirTemp = HSIS.DiretorioTemp
            .CR_Formato = crEnumRESNomeArquivo.SemData
            .CR_NomeArquivo = "ConsigaLinxValidaColaborador"
            .CR_NroEstacao = HSIS.NroEstacao
            .CR_Titulo = "Registro da Validação do Cadastro de Colaborador"
            .CR_GravaTexto("--------------------------------------------------")
            .CR_GravaTexto("Ocorrencias de Validação Cadastral")
            .CR_GravaTexto("--------------------------------------------------")
        End With

        For Each Linha As DataGridViewRow In grGrid.Rows
            If Linha.Cells.Item("Selecionado").Value Is picOk.Picture Then

                ' Matches the grid row to the reloaded record through the hidden CodPessoa column.
                Dim Colaborador As ColaboradorModel = Colaboradores.Where(Function(x) x.CodPessoa = Linha.Cells.Item("CodPessoa").Value).FirstOrDefault

                Contador += 1
                oProgresso.CR_SetProgresso("Processando...", Contador * Porcentagem)

                If Colaborador.Notificacoes.Count > 0 Then

                    oResumo.CR_GravaTexto("--------------------------------------------------")
                    oResumo.CR_GravaTexto("Matrícula: " & Colaborador.NroMatricula & " - Nome: " & Colaborador.Nome)

                    oResumo.CR_GravaTexto("--------------------------------------------------")
                    Resultado = False
                    For Each Nota As NotificacaoModel In Colaborador.Notificacoes
                        oResumo.CR_GravaTexto(Nota.Propriedade & ": " & Nota.Mensagem)
                    Next
                End If
            End If
        Next

        If Resultado = False Then
            oResumo.CR_ExibeResumo(True)
        End If
        ' The progress window is closed whether or not the summary was shown.
        oProgresso.CR_Termina()
        Return Resultado
    End Function


    Private Sub chkTodasEmpresas_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodasEmpresas.CheckedChanged
        CarregaDadosGrid()
    End Sub

    ''' <summary>
    ''' While a send is in progress, export, select-all and the all-companies box are disabled and
    ''' the progress bar is shown. UnblockUI reverses this.
    ''' </summary>
    Private Sub BlockUI()
        btnExportar.Enabled = False
        btnSelecionarTodos.Enabled = False
        chkTodasEmpresas.Enabled = False

        ProgressBar.Visible = True
    End Sub

    Private Sub UnblockUI()
        btnExportar.Enabled = True
        btnSelecionarTodos.Enabled = True
        chkTodasEmpresas.Enabled = True

        ProgressBar.Visible = False
    End Sub

    ''' <summary>
    ''' Async Sub awaiting each send in turn. The UI thread stays free between awaits, so status
    ''' cells update while the loop runs. The Finally block also runs on the early Exit Sub paths,
    ''' restoring the cursor and controls.
    ''' </summary>
    Private Async Sub btnExportar_Click() Handles btnExportar.Click

        Dim ListaErros As New List(Of String)

        Try

            Dim LimiteMaximoContador As Integer = grGrid.Rows.Cast(Of DataGridViewRow).Where(Function(x) x.Cells.Item("Selecionado").Value Is picOk.Picture).Count

            ' Collects the CodPessoa values of the marked rows so that current data can be fetched
            ' for just those records.
            Dim codPessoas As List(Of Integer) = grGrid _
            .Rows _
            .Cast(Of DataGridViewRow) _
            .Where(Function(x) x.Cells.Item("Selecionado").Value Is picOk.Picture) _
            .Select(Function(s) CInt(s.Cells.Item("CodPessoa").Value)) _
            .ToList

            ' Validation and sending use records freshly read from the database rather than the
            ' text shown in the grid.
            Dim Colaboladores As List(Of ColaboradorModel) = ColaboradorBLL.BuscaColaboradores(codPessoas)

            ' The no-selection check comes before ValidaDados, which divides by this count.
            If LimiteMaximoContador = 0 Then
                MsgBox("Nenhum registro foi selecionado", MsgBoxStyle.Information, "AVISO")
                Exit Sub
            End If

            ' Validação dos cadastros
            If Not ValidaDados(Colaboladores) Then
                Exit Sub
            End If

            Cursor = Cursors.WaitCursor
            BlockUI()

            ' Progress(Of T) raises ProgressChanged on the context where it was created, here the
            ' UI thread, so ReportProgress can touch the bar directly.
            Dim Progresso = New Progress(Of Integer)
            AddHandler Progresso.ProgressChanged, AddressOf ReportProgress

            Using Servico As ServicosConsigaLinx = New ServicosConsigaLinx(HSIS.BDConexao, HSIS.BDClasse, ApiToken, EOrigemServico.Enviar)
                For Each Linha As DataGridViewRow In grGrid.Rows
                    If Linha.Cells.Item("Selecionado").Value Is picOk.Picture Then

                        ' First throws if a marked CodPessoa is missing from the reloaded list;
                        ' the outer Catch reports it and ends the export.
                        Dim Colaborador As ColaboradorModel = Colaboladores.Where(Function(x) x.CodPessoa = Linha.Cells.Item("CodPessoa").Value).First

                        ' The total count of marked rows is passed along with the progress
                        ' reporter on each call.
                        Dim retorno As RetornoAPIDTO(Of ConsigaLinxResponseDTO) = Await Servico.ColaboradorEnviar(Colaborador, LimiteMaximoContador, Progresso)

                        ' Every formatted message is kept, empty ones included, so the final check
                        ' can see whether any call produced one.
                        Dim Erro As String = Helpers.FormataMensagemRetornoAPI(retorno.ListaErros)

                        ListaErros.Add(Erro)

                        If retorno.Sucesso Then
                            Linha.Cells.Item("StatusAPI").Value = "Sucesso"
                            ' Only this cell is updated; the grid is not reloaded after sending.
                            Linha.Cells.Item("UltimoEnvio").Value = DateTime.Now.ToString("dd/MM/yyyy HH:mm")

                            ' The audit line uses the IdConsigaLinx held by the record as it was
                            ' reloaded before the send.
                            CR77Lib.oAudit.CR_Registra($"ConsigaLinx - Exportação Colab.: CodPessoa: {Colaborador.CodPessoa} - Matr.: {Colaborador.NroMatricula} - Nome: {Colaborador.Nome} - IdConsigaLinx: {Colaborador.IdConsigaLinx}")
                        Else
                            Linha.Cells.Item("StatusAPI").Value = Erro
                        End If
                    End If
                Next
            End Using

            ' The completion message depends only on whether every collected message is empty; the
            ' per-row details stay in the Status column.
            If ListaErros.All(Function(x) String.IsNullOrEmpty(x)) Then
                MsgBox("Processo concluído", MsgBoxStyle.Information, "AVISO")
            Else
                MsgBox("Processo concluído com erros, revise o campo Status", MsgBoxStyle.Information, "AVISO")
            End If

        Catch ex As Exception
            oErr.CR_ExibeErros(0, ex.Message, 16, "Processa exportação de Colaboradores", 0)

        Finally
            Cursor = Cursors.Arrow
            UnblockUI()
        End Try
    End Sub
End Class
