' A form that lets the user pick a report type and narrow employees by company, branch and person
' type, then either print a report or export a semicolon-separated file. Form_Load loads an
' employee list through ColaboradorBLL into _Colaboradores, and that list fills the company and
' person-type grids; entering the branch tab rebuilds the branch grid from the companies marked
' there. A row counts as selected while its "Selecionado" cell holds the picOk image. The print
' toolbar button and the export button both call BuscaColaboradores, which turns the marked rows
' into SQL filters, reads the database, and keeps only people also present in _Colaboradores.
' Printing passes the resulting person codes to a report selection formula, while exporting writes
' them to a CSV file.
Imports ConsigaLinx.API
Imports System.Text
Imports VBLibrary
Imports VisualBasic6_Support

Partial Friend Class f77ConsigaLinxRelatorio
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Set to True at the start of Form_Load and never set back to False in this class, so the "If
    ''' isLoading = False Then Exit Sub" guards in the grid-fill methods let rows through on every
    ''' call made after load.
    ''' </summary>
    Private isLoading As Boolean = False
    ''' <summary>
    ''' Used only by BuscaColaboradores, through GetDBValue, to read field values out of the query's
    ''' recordset.
    ''' </summary>
    Private ReadOnly CrLib As New o77CRLib
    ''' <summary>
    ''' Built in Form_Load from the session's connection and database class, and used there only to
    ''' load _Colaboradores.
    ''' </summary>
    Private _ColaboradorBLL As ColaboradorBLL

    ''' <summary>
    ''' Loaded once in Form_Load. It is the source of the company, branch and person-type grid rows
    ''' and the final whitelist in BuscaColaboradores, so a person the SQL returns but who is absent
    ''' here never reaches the report or the file.
    ''' </summary>
    Private _Colaboradores As New List(Of ConsigaLinx.API.ColaboradorModel)

    ''' <summary>
    ''' One row of the query in BuscaColaboradores. The two CSV writers read most fields, while
    ''' printing uses only CodPessoa. Each row is a fresh value-type instance whose fields are set
    ''' one by one before being added to the result list.
    ''' </summary>
    Private Structure Colaborador
        Public CodPessoa As Integer
        Public Matricula As Integer
        Public Nome As String
        Public CPF As String
        Public RG As String
        Public RGOrgaoEmissor As String
        ''' <summary>
        ''' The date fields are nullable so a missing date becomes an empty CSV field through the
        ''' ?.ToString calls in the writers.
        ''' </summary>
        Public DataNascimento As Date?
        Public CodEstadoCivil As String
        Public DescEstadoCivil As String
        Public EndRua As String
        Public EndNumero As String
        Public EndBairro As String
        Public EndCidade As String
        Public EndEstadoUF As String
        Public EndCEP As String
        Public DataAdmissao As Date?
        Public CodCargo As String
        Public DescCargo As String
        Public Email As String
        Public EmailPessoal As String
        Public Celular As String
        ''' <summary>
        ''' The three money fields are rounded to two decimals when filled, through a
        ''' format-and-parse round trip in BuscaColaboradores.
        ''' </summary>
        Public Salario As Decimal
        Public SalarioLiquidoMesAnterior As Decimal
        ''' <summary>
        ''' Net pay averaged over the months found in a six-month window. It is 0 when the sum or
        ''' the month count is not positive.
        ''' </summary>
        Public SalarioLiquidoMedia As Decimal
        Public DataUltimoAumento As Date?
    End Structure

    ''' <summary>
    ''' These values are the keys bound to cmbTipoRelatorio, so GetIdTipoRelatorioSelecionado
    ''' returns one of them and both button handlers compare against them.
    ''' </summary>
    Private Enum ETipoRelatorio
        AnaliseCredito = 1
        RelacaoColaborador = 2
    End Enum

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

    ''' <summary>
    ''' The order matters: _Colaboradores must be loaded before the company and person-type grids
    ''' are filled, because both group that list. The filial grid is filled later, in
    ''' TabFilial_Enter.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Try
            isLoading = True

            CR77Lib.setaHelpContextID(Me)
            Me.Icon = CR77LibView.FMDI.Icon
            Me.Top = 100
            Me.Left = 100

            CRTBAR1.CR_SetBarra("0000001")

            ' The BLL has to exist before the next line can query through it.
            _ColaboradorBLL = New ColaboradorBLL(CR77LibLogin.HSIS.BDConexao, CR77LibLogin.HSIS.BDClasse, EOrigemServico.TabelaRubrica)
            ' This list stays in memory for the life of the form. Later filter changes only
            ' re-query the database, not this list.
            _Colaboradores = _ColaboradorBLL.BuscaColaboradores()

            ' The report-type combo is bound before the grids. GetIdTipoRelatorioSelecionado reads
            ' it whenever either button is used.
            PreencheComboBoxTipoRelatorio()
            GridEmpresaPreenche()
            GridTipoPessoaPreenche()
        Catch ex As Exception
            ' On any failure the message is shown and the form stays open with whatever was filled
            ' before the exception.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Only "SAI" and "IMPRIME" do anything. The other keys are matched and fall through without
    ''' action.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        Try
            Select Case Button.Key
                Case "SAI"
                    Unload6(Me)
                Case "INCLUI"
                Case "EXCLUI"
                Case "EDITA"
                Case "SALVA"
                Case "CANCELA"
                Case "IMPRIME"
                    ' The Finally block below restores the cursor, including on the Exit Sub paths
                    ' inside this case.
                    Screen6.MousePointer = VBRUN.MousePointerConstants.vbHourglass

                    'Msg para saber que nao emite por esse botão e tbm como limitação do teclado
                    Dim TipoRelatorioSelecionado = GetIdTipoRelatorioSelecionado()
                    ' The relação de colaboradores report has no printed layout here, so the user
                    ' is sent to the file export handled by btnExportar_Click.
                    If TipoRelatorioSelecionado = ETipoRelatorio.RelacaoColaborador Then
                        MsgBox($"Relatório {GetNomeTipoRelatorioSelecionado()} indisponível. Utilize a Exportação em Arquivo", MsgBoxStyle.Information)
                        Exit Sub
                    End If

                    'busca os colaboradores com os filtros selecionados
                    Dim _Filtro_Colaboradores = BuscaColaboradores()

                    'Caso não encontre registros, exibi uma mensagem e saí do método
                    If _Filtro_Colaboradores.Count = 0 Then
                        ' BuscaColaboradores also returns an empty list after a query error, so
                        ' this message can follow its error box.
                        MsgBox6("Nenhum Registro encontrado com os filtros selecionados.", vbOKOnly + vbCritical, "Crítica")
                        Exit Sub
                    End If

                    Const sTitle As String = "Exportação de Colaboradores"
                    ' A new report manager is created on each print, titled and logged on with the
                    ' connection registry's data source, user and password before any formula or
                    ' file is set.
                    Dim oRelMgr As New CRRelMgr80.CRGerenciadorRelatorios
                    CR77LibRelats.CR_s77SetRPreviewDim(oRelMgr, sTitle)
                    ' The logon has to happen before Action runs the report below.
                    oRelMgr.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

                    'filtra pelos colaboradores encontrados
                    Dim _Colaboradores_Ppesquisados = String.Join(",", _Filtro_Colaboradores.Select(Function(x) x.CodPessoa))
                    ' For people 10, 12 and 15 this produces "{MATRICULA_EXTERNA.mteCodPessoa} IN
                    ' [10,12,15]". The list is never empty here because of the Count check above.
                    Dim _Colaboradores_Sql_Formula = $"{{MATRICULA_EXTERNA.mteCodPessoa}} IN [{_Colaboradores_Ppesquisados}]"
                    oRelMgr.SelectionFormula = _Colaboradores_Sql_Formula

                    'defini o relatório
                    Select Case GetIdTipoRelatorioSelecionado()
                        Case ETipoRelatorio.AnaliseCredito
                            ' The report file name is resolved by CR_f76MontaNomeExterno from the
                            ' base name "rrclac.rpt".
                            oRelMgr.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrclac.rpt", True, 0)

                        Case Else
                            MsgBox("Tipo de Relatório não identificado", MsgBoxStyle.Information)
                    End Select


                    ' Action(1) runs the configured report. When it returns False, the manager's
                    ' error code and message are shown through CR_ExibeErros.
                    If oRelMgr.Action(1) = False Then
                        CR77Lib.oErr.CR_ExibeErros(oRelMgr.CodErro, oRelMgr.MsgErro, 16, "Impressão", 0)
                    End If
            End Select

        Catch ex As Exception
            ' The method name is used as the caption so errors from this handler can be told apart
            ' from the others.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "CRTBAR1_Clicado")
        Finally
            Screen6.MousePointer = VBRUN.MousePointerConstants.vbDefault
        End Try
    End Sub

#Region "Tipo de Relatório"

    ''' <summary>
    ''' A BindingSource over a Dictionary exposes KeyValuePair items, so DisplayMember "Value" shows
    ''' the description and ValueMember "Key" makes SelectedValue the enum's integer.
    ''' </summary>
    Private Sub PreencheComboBoxTipoRelatorio()
        Dim dictionary As New Dictionary(Of Integer, String)

        dictionary.Add(ETipoRelatorio.AnaliseCredito, "Análise de Crédito")
        dictionary.Add(ETipoRelatorio.RelacaoColaborador, "Relação de Colaboradores")

        cmbTipoRelatorio.DataSource = New BindingSource(dictionary, Nothing)
        cmbTipoRelatorio.DisplayMember = "Value"
        cmbTipoRelatorio.ValueMember = "Key"
    End Sub

#End Region

#Region "Seleção Empresa/Filial"

#Region "Empresa"

    ''' <summary>
    ''' The columns are rebuilt on every call. Clearing the rows first also discards any selection
    ''' marks the user made.
    ''' </summary>
    Private Sub GridEmpresaPreenche()
        Try
            GridEmpresa.SuspendLayout()
            GridEmpresa.Rows.Clear()
            GridEmpresa.Columns.Clear()

            Dim txtColumnCodEmpresa As New DataGridViewTextBoxColumn()
            txtColumnCodEmpresa.Name = "CodEmpresa"
            txtColumnCodEmpresa.HeaderText = "Cod. Empresa"
            txtColumnCodEmpresa.Width = 100
            txtColumnCodEmpresa.ReadOnly = True
            txtColumnCodEmpresa.Visible = True
            GridEmpresa.Columns.Add(txtColumnCodEmpresa)

            Dim txtColumnNomeEmpresa As New DataGridViewTextBoxColumn()
            txtColumnNomeEmpresa.Name = "NomeEmpresa"
            txtColumnNomeEmpresa.HeaderText = "Razão Social"
            txtColumnNomeEmpresa.Width = 267
            txtColumnNomeEmpresa.ReadOnly = True
            txtColumnNomeEmpresa.Visible = True
            txtColumnNomeEmpresa.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            GridEmpresa.Columns.Add(txtColumnNomeEmpresa)

            ' The selection column holds the picOk image for marked rows and Nothing for unmarked
            ' ones.
            Dim txtColumnSelecionado As New DataGridViewImageColumn()
            txtColumnSelecionado.Name = "Selecionado"
            txtColumnSelecionado.HeaderText = "#"
            txtColumnSelecionado.Width = 32
            txtColumnSelecionado.Frozen = False
            ' Setting NullValue to Nothing keeps unmarked cells blank instead of showing the image
            ' column's default placeholder.
            txtColumnSelecionado.DefaultCellStyle.NullValue = Nothing
            GridEmpresa.Columns.Add(txtColumnSelecionado)
            GridEmpresa.ResumeLayout()

            If isLoading = False Then Exit Sub

            ' Gives one row per distinct CodEmpresa, with the name taken from the first employee
            ' in each group, in order of first appearance. For example, employees in companies A,
            ' B, A give rows A then B.
            Dim Colaboradores_SemFiltroFilial = _Colaboradores _
                    .GroupBy(Function(x) x.CodEmpresa) _
                    .Select(Function(x) x.FirstOrDefault()) _
                    .ToList()

            For Each col In Colaboradores_SemFiltroFilial
                GridEmpresa.Rows.Add(col.CodEmpresa, col.NomeEmpresa)
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Resets the form's cursor whether or not the fill succeeded.
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        End Try
    End Sub

    ''' <summary>
    ''' Clicking any cell of a data row toggles that row's mark. The toggle is the only way rows
    ''' become selected.
    ''' </summary>
    Private Sub GridEmpresa_Click(sender As Object, e As EventArgs) Handles GridEmpresa.CellClick
        ' A RowIndex of -1 is the header row, which must not toggle anything.
        If CType(e, System.Windows.Forms.DataGridViewCellEventArgs).RowIndex = -1 Then Exit Sub

        ' "Is" compares references, so a cell is treated as marked only when it holds the same
        ' object that picOk.Picture returns.
        If GridEmpresa.CurrentRow.Cells("Selecionado").Value Is picOk.Picture Then
            GridEmpresa.CurrentRow.Cells("Selecionado").Value = Nothing
        Else
            GridEmpresa.CurrentRow.Cells("Selecionado").Value = picOk.Picture
        End If
    End Sub

    ''' <summary>
    ''' Returns the CodEmpresa text of each marked row in grid order. It returns an empty list when
    ''' nothing is marked, which TabFilial_Enter and BuscaColaboradores both test for.
    ''' </summary>
    Private Function GridEmpresaGetCodEmpresaSelecionadas() As List(Of String)
        Return GridEmpresa.Rows.Cast(Of DataGridViewRow).Where(Function(x) x.Cells("Selecionado").Value Is picOk.Picture).Select(Function(s) s.Cells("CodEmpresa").Value.ToString()).ToList()
    End Function

#End Region

#Region "Filial"

    ''' <summary>
    ''' Called from TabFilial_Enter each time the tab is entered. The clear below therefore drops
    ''' any branch marks made on a previous visit.
    ''' </summary>
    Private Sub GridFilialPreenche(CodEmpresas As List(Of String))
        Try
            GridFilial.SuspendLayout()
            GridFilial.Rows.Clear()
            GridFilial.Columns.Clear()

            Dim txtColumnCodEmpresa As New DataGridViewTextBoxColumn()
            txtColumnCodEmpresa.Name = "CodEmpresa"
            txtColumnCodEmpresa.HeaderText = "Cod. Empresa"
            txtColumnCodEmpresa.Width = 100
            txtColumnCodEmpresa.ReadOnly = True
            txtColumnCodEmpresa.Visible = True
            GridFilial.Columns.Add(txtColumnCodEmpresa)

            Dim txtColumnCodFilial As New DataGridViewTextBoxColumn()
            txtColumnCodFilial.Name = "CodFilial"
            txtColumnCodFilial.HeaderText = "Cod. Filial"
            txtColumnCodFilial.Width = 100
            txtColumnCodFilial.ReadOnly = True
            txtColumnCodFilial.Visible = True
            GridFilial.Columns.Add(txtColumnCodFilial)

            Dim txtColumnNomeFilial As New DataGridViewTextBoxColumn()
            txtColumnNomeFilial.Name = "NomeFilial"
            txtColumnNomeFilial.HeaderText = "Nome Filial"
            txtColumnNomeFilial.Width = 267
            txtColumnNomeFilial.ReadOnly = True
            txtColumnNomeFilial.Visible = True
            txtColumnNomeFilial.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            GridFilial.Columns.Add(txtColumnNomeFilial)

            Dim txtColumnSelecionado As New DataGridViewImageColumn()
            txtColumnSelecionado.Name = "Selecionado"
            txtColumnSelecionado.HeaderText = "#"
            txtColumnSelecionado.Width = 32
            txtColumnSelecionado.Frozen = False
            txtColumnSelecionado.DefaultCellStyle.NullValue = Nothing
            GridFilial.Columns.Add(txtColumnSelecionado)
            GridFilial.ResumeLayout()

            If isLoading = False Then Exit Sub

            ' The list is narrowed to the given companies and then grouped on a composite
            ' "empresa-filial" key. Company 1 branch 2 becomes "1-2", so the same branch number
            ' under two companies yields two separate rows.
            Dim Colaboradores_SemFiltroFilial = _Colaboradores.Where(Function(x) CodEmpresas.Contains(x.CodEmpresa)).ToList() _
                    .GroupBy(Function(x) x.CodEmpresa & "-" & x.CodFilial) _
                    .Select(Function(x) x.FirstOrDefault()) _
                    .ToList()

            For Each col In Colaboradores_SemFiltroFilial
                GridFilial.Rows.Add(col.CodEmpresa, col.CodFilial, col.NomeFilial)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        End Try
    End Sub

    ''' <summary>
    ''' Same toggle rule as the company grid: header clicks are ignored and the picOk image
    ''' reference marks the row.
    ''' </summary>
    Private Sub GridFilial_Click(sender As Object, e As EventArgs) Handles GridFilial.CellClick
        If CType(e, System.Windows.Forms.DataGridViewCellEventArgs).RowIndex = -1 Then Exit Sub

        If GridFilial.CurrentRow.Cells("Selecionado").Value Is picOk.Picture Then
            GridFilial.CurrentRow.Cells("Selecionado").Value = Nothing
        Else
            GridFilial.CurrentRow.Cells("Selecionado").Value = picOk.Picture
        End If
    End Sub

    ''' <summary>
    ''' Returns one company code per marked branch row, so the same company can appear more than
    ''' once. It uses the same filter and row order as GridFilialGetCodFilialSelecionadas, which
    ''' lets BuscaColaboradores pair them position by position.
    ''' </summary>
    Private Function GridFilialGetCodEmpresaSelecionadas() As List(Of String)
        Return GridFilial.Rows.Cast(Of DataGridViewRow).Where(Function(x) x.Cells("Selecionado").Value Is picOk.Picture).Select(Function(s) s.Cells("CodEmpresa").Value.ToString()).ToList()
    End Function

    ''' <summary>
    ''' Index k of this list and index k of GridFilialGetCodEmpresaSelecionadas describe the same
    ''' marked row.
    ''' </summary>
    Private Function GridFilialGetCodFilialSelecionadas() As List(Of Integer)
        ' Branch numbers are converted to Integer because they go unquoted into the SQL branch filter.
        Return GridFilial.Rows.Cast(Of DataGridViewRow).Where(Function(x) x.Cells("Selecionado").Value Is picOk.Picture).Select(Function(s) CInt(s.Cells("CodFilial").Value)).ToList()
    End Function

#End Region

#Region "Tipo de Pessoa"

    ''' <summary>
    ''' Builds the person-type grid with the same column layout and mark column as the company grid.
    ''' It fills one row per distinct type found in _Colaboradores.
    ''' </summary>
    Private Sub GridTipoPessoaPreenche()
        Try
            GridTipoPessoa.SuspendLayout()
            GridTipoPessoa.Rows.Clear()
            GridTipoPessoa.Columns.Clear()

            Dim txtColumnCodEmpresa As New DataGridViewTextBoxColumn()
            txtColumnCodEmpresa.Name = "CodTipoPessoa"
            txtColumnCodEmpresa.HeaderText = "Cod."
            txtColumnCodEmpresa.Width = 100
            txtColumnCodEmpresa.ReadOnly = True
            txtColumnCodEmpresa.Visible = True
            GridTipoPessoa.Columns.Add(txtColumnCodEmpresa)

            Dim txtColumnNomeEmpresa As New DataGridViewTextBoxColumn()
            txtColumnNomeEmpresa.Name = "NomeTipoPessoa"
            txtColumnNomeEmpresa.HeaderText = "Descrição"
            txtColumnNomeEmpresa.Width = 267
            txtColumnNomeEmpresa.ReadOnly = True
            txtColumnNomeEmpresa.Visible = True
            txtColumnNomeEmpresa.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            GridTipoPessoa.Columns.Add(txtColumnNomeEmpresa)

            Dim txtColumnSelecionado As New DataGridViewImageColumn()
            txtColumnSelecionado.Name = "Selecionado"
            txtColumnSelecionado.HeaderText = "#"
            txtColumnSelecionado.Width = 32
            txtColumnSelecionado.Frozen = False
            txtColumnSelecionado.DefaultCellStyle.NullValue = Nothing
            GridTipoPessoa.Columns.Add(txtColumnSelecionado)
            GridTipoPessoa.ResumeLayout()

            If isLoading = False Then Exit Sub

            ' Groups on CodTipoPessoa and takes the first employee of each group for the
            ' description. Rows follow the order in which each type first appears.
            Dim Colaboradores_SemFiltroFilial = _Colaboradores _
                    .GroupBy(Function(x) x.CodTipoPessoa) _
                    .Select(Function(x) x.FirstOrDefault()) _
                    .ToList()

            For Each col In Colaboradores_SemFiltroFilial
                GridTipoPessoa.Rows.Add(col.CodTipoPessoa, col.NomeTipoPessoa)
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        End Try
    End Sub

    ''' <summary>
    ''' Same toggle rule as the other grids.
    ''' </summary>
    Private Sub GridTipoPessoa_Click(sender As Object, e As EventArgs) Handles GridTipoPessoa.CellClick
        If CType(e, System.Windows.Forms.DataGridViewCellEventArgs).RowIndex = -1 Then Exit Sub

        If GridTipoPessoa.CurrentRow.Cells("Selecionado").Value Is picOk.Picture Then
            GridTipoPessoa.CurrentRow.Cells("Selecionado").Value = Nothing
        Else
            GridTipoPessoa.CurrentRow.Cells("Selecionado").Value = picOk.Picture
        End If
    End Sub

    ''' <summary>
    ''' The codes returned here become quoted SQL literals in BuscaColaboradores.
    ''' </summary>
    Private Function GridTipoPessoaGetCodTipoPessoaSelecionadas() As List(Of String)
        Return GridTipoPessoa.Rows.Cast(Of DataGridViewRow).Where(Function(x) x.Cells("Selecionado").Value Is picOk.Picture).Select(Function(s) s.Cells("CodTipoPessoa").Value.ToString()).ToList()
    End Function

#End Region

#End Region

    ''' <summary>
    ''' Runs a query built from the three filter grids and maps each row into a Colaborador. An
    ''' empty selection in a grid adds no condition for that grid. The result is then narrowed to
    ''' people in _Colaboradores, keeping the ORDER BY sequence. If an error occurs, the message is
    ''' shown and an empty list is returned.
    ''' </summary>
    Private Function BuscaColaboradores() As List(Of Colaborador)
        ' Rows are collected here and narrowed to _Colaboradores only after the Try block, so the
        ' whitelist step also runs on the emptied list after an error.
        Dim result As New List(Of Colaborador)
        ' Declared outside the Try so that the Finally block can close it.
        Dim _Retorno As ADODB.Recordset = Nothing

        Try
            'Códigos Retorno - Desligamentos 
            Dim _ResultEmpresas As New List(Of String)
            ' If any branch row is marked, the company filter uses the companies of those rows;
            ' otherwise it uses the company grid. IIf evaluates both branches, so both grids are
            ' read either way.
            _ResultEmpresas = IIf(GridFilialGetCodEmpresaSelecionadas().Count <= 0, GridEmpresaGetCodEmpresaSelecionadas(), GridFilialGetCodEmpresaSelecionadas())
            ' Each code is quoted with embedded quotes doubled. For example, A and B'C give " AND
            ' MATRICULA_EXTERNA.mteCodEmpresa IN ('A','B''C') ", while no codes give an empty
            ' string.
            Dim FiltroEmpresas As String = IIf(_ResultEmpresas.Count > 0, String.Format(" AND MATRICULA_EXTERNA.mteCodEmpresa IN ({0}) ", String.Join(",", _ResultEmpresas.Select(Function(x) String.Format("'{0}'", x.Replace("'", "''"))).ToArray())), "")

            ' Filtro Filial
            Dim FiltroFilial As String = IIf(GridFilialGetCodFilialSelecionadas().Count > 0, String.Format(" AND ({0})  ", String.Join(" OR ", GridFilialGetCodEmpresaSelecionadas().Zip(GridFilialGetCodFilialSelecionadas(), Function(emp, fil) String.Format("(MATRICULA_EXTERNA.mteCodEmpresa = '{0}' AND MATRICULA_EXTERNA.mteNroFilial = {1})", emp.Replace("'", "''"), fil)).ToArray())), "")

            'Filtro Tipo Pessoa
            Dim FiltroTipoPessoa As String = IIf(GridTipoPessoaGetCodTipoPessoaSelecionadas().Count > 0, String.Format(" AND PESSOA_PESS.pesTipoPessoa IN ({0})  ", String.Join(",", GridTipoPessoaGetCodTipoPessoaSelecionadas().Select(Function(x) String.Format("'{0}'", x.Replace("'", "''"))).ToArray())), "")


            Dim _Sql As String

            ''consulta
            _Sql = "SELECT " & vbCrLf &
                            "MATRICULA_EXTERNA.mteCodPessoa, " & vbCrLf &
                            "MATRICULA_EXTERNA.mteNroMatrExterno, " & vbCrLf &
                            "MATRICULA_EXTERNA.mteNomeExtenso, " & vbCrLf &
                            "PESSOA_FISICA.pfiCPFNumeroDigito," & vbCrLf &
                            "PESSOA_FISICA.pfiDINumero," & vbCrLf &
                            "PESSOA_FISICA.pfiDIOrgaoEmissor," & vbCrLf &
                            "PESSOA_FISICA.pfiDataNascim," & vbCrLf &
                            "PESSOA_FISICA.pfiEstadoCivil," & vbCrLf &
                            "ESTCIVIL.cadDenominacao descEstadoCivil," & vbCrLf &
                            "TPLOGRAD.cadDenominacao descLogradouro," & vbCrLf &
                            "PESSOA_PESS.pesEndRua," & vbCrLf &
                            "PESSOA_PESS.pesEndNumero," & vbCrLf &
                            "PESSOA_PESS.pesEndBairro," & vbCrLf &
                            "PESSOA_PESS.pesEndCidade," & vbCrLf &
                            "PESSOA_PESS.pesEndEstado," & vbCrLf &
                            "PESSOA_PESS.pesEndCEP," & vbCrLf &
                            "PESSOA_FUNC.pfuDtInicioContrato," & vbCrLf &
                            "PESSOA_FIS_FUNC.pffCodCargo," & vbCrLf &
                            "CES_CARGO.Denominacao descCargo," & vbCrLf &
                            "PESSOA_PESS.pesEmail," & vbCrLf &
                            "PESSOA_PESS.pesEmailPessoal," & vbCrLf &
                            "PESSOA_PESS.pesTelCelular," & vbCrLf &
                            "DataUltimoAumento.DataUltimoAumento," & vbCrLf &
                            "PESSOA_FIS_FUNC.pffValorSalario," & vbCrLf &
                            "FichaSalarioLiquido.SomaSalarioLiquidoMesAnterior," & vbCrLf &
                            "FichaMediaSalarioLiquido.SomaSalarioLiquidoMedia," & vbCrLf &
                            "FichaMediaSalarioLiquido.QtdCompetenciaMedia" & vbCrLf &
                        "FROM MATRICULA_EXTERNA" & vbCrLf &
                            "INNER JOIN FILIAL ON (MATRICULA_EXTERNA.mteCodEmpresa = FILIAL.filCodEmpresa AND MATRICULA_EXTERNA.mteNroFilial = FILIAL.filNroFilial)" & vbCrLf &
                            "INNER JOIN EMPRESA ON (FILIAL.filCodEmpresa = EMPRESA.empCodEmpresa)" & vbCrLf &
                            "INNER JOIN EMPRESA_DESCRITOR ON (EMPRESA.empCodEmpresa = EMPRESA_DESCRITOR.dcrCodEmpresa)" & vbCrLf &
                            "INNER JOIN PESSOA_PESS ON (MATRICULA_EXTERNA.mteCodPessoa = PESSOA_PESS.pesCodPessoa)" & vbCrLf &
                            "INNER JOIN PESSOA_FIS_FUNC ON (MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FIS_FUNC.pffCodPessoa)" & vbCrLf &
                            "INNER JOIN PESSOA_FUNC ON (MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FUNC.pfuCodPessoa)" & vbCrLf &
                            "LEFT JOIN PESSOA_FISICA ON (MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FISICA.pfiCodPessoa)" & vbCrLf &
                            "LEFT JOIN CES_CARGO ON (EMPRESA_DESCRITOR.dcrCodEmpCargo = CES_CARGO.CodEmpresa AND PESSOA_FIS_FUNC.pffCodCargo = CES_CARGO.CodCargo)" & vbCrLf &
                            "LEFT JOIN ESTCIVIL ON (PESSOA_FISICA.pfiEstadoCivil = ESTCIVIL.cadCodDetAssunto)" & vbCrLf &
                            "LEFT JOIN TPLOGRAD ON (PESSOA_PESS.pesESEndTpLogradouro = TPLOGRAD.cadCodDetAssunto)"

            ' History rows whose CodMotivo is in this list are ignored when the latest change date
            ' is taken below.
            Dim _RubricasDesligamento = New List(Of String) From {"15", "16"}
            ' A derived table gives each person's latest DataAlteracao among the remaining history
            ' rows. Because it is a LEFT JOIN, a person with no such rows still appears, with a
            ' null DataUltimoAumento.
            _Sql &= String.Format(" LEFT JOIN (
                        SELECT CodPessoa, MAX(DataAlteracao) DataUltimoAumento
                        	FROM RGL_HISTORICO_SALARIAL
                        	WHERE CodMotivo NOT IN ({0})
                        	GROUP BY CodPessoa
                         ) DataUltimoAumento ON (MATRICULA_EXTERNA.mteCodPessoa = DataUltimoAumento.CodPessoa)", String.Join(",", _RubricasDesligamento.Select(Function(x) String.Format("'{0}'", x)).ToArray()))


            ' The rubric code and sheet types are shared by both net-pay subqueries below.
            Dim CodRubricaSalarioLiquido = "999"
            Dim CodTiposFichaSalarioLiquido = New List(Of String) From {"0111", "0601", "0506"}
            ' Sums the rubric's values for the previous month. DateTime.Now.AddMonths(-1) is
            ' formatted as a year-then-month number and compared unquoted with finDataCompet, and
            ' only the listed sheet types are included.
            _Sql &= String.Format(" LEFT JOIN (
                        SELECT finCodPessoa, 
                                SUM(finValorMonetario) SomaSalarioLiquidoMesAnterior
		                      FROM FICHAFINANC_DETALHE
		                   WHERE finCodigoRubrica = {0} 
                              AND finDataCompet = {1:yyyyMM}
                              AND finTipoFolhaSecund IN ({2})
		                   GROUP BY finCodPessoa
                        ) FichaSalarioLiquido ON (MATRICULA_EXTERNA.mteCodPessoa = FichaSalarioLiquido.finCodPessoa)", CodRubricaSalarioLiquido, DateTime.Now.AddMonths(-1), String.Join(",", CodTiposFichaSalarioLiquido.Select(Function(x) String.Format("'{0}'", x)).ToArray()))

            ' The window runs from Now minus six months to Now minus one month inclusive, which is
            ' six competence months. QtdCompetenciaMedia counts the distinct months actually
            ' present, so a person with data in only three of them is averaged over three.
            _Sql &= String.Format(" LEFT JOIN (
                        SELECT finCodPessoa, 
                                 SUM(finValorMonetario) SomaSalarioLiquidoMedia,
                                 COUNT(DISTINCT finDataCompet) QtdCompetenciaMedia
		                       FROM FICHAFINANC_DETALHE
		                    WHERE finCodigoRubrica = {0} 
                               AND (finDataCompet <= {1:yyyyMM} AND finDataCompet >= {2:yyyyMM})
                               AND finTipoFolhaSecund IN ({3})
		                    GROUP BY finCodPessoa
                        ) FichaMediaSalarioLiquido ON (MATRICULA_EXTERNA.mteCodPessoa = FichaMediaSalarioLiquido.finCodPessoa)", CodRubricaSalarioLiquido, DateTime.Now.AddMonths(-1), DateTime.Now.AddMonths(-6), String.Join(",", CodTiposFichaSalarioLiquido.Select(Function(x) String.Format("'{0}'", x)).ToArray()))


            ' The always-present "mteCodPessoa > 0" condition lets every filter begin with " AND
            ' ". An empty filter leaves its placeholder blank.
            _Sql &= String.Format(" WHERE MATRICULA_EXTERNA.mteCodPessoa > 0
                        {0}
                        {1}
                        {2}", FiltroEmpresas, FiltroFilial, FiltroTipoPessoa)

            ' The rows come back ordered by company, then branch, then name. The final whitelist
            ' filter keeps this order, and so do the CSV files.
            _Sql &= " ORDER BY MATRICULA_EXTERNA.mteCodEmpresa, MATRICULA_EXTERNA.mteNroFilial, MATRICULA_EXTERNA.mteNomeExtenso ASC"

            ' The recordset is read forward, one row per loop turn, until EOF.
            _Retorno = CR77LibLogin.HSIS.BDConexao.Execute(_Sql, , 0)
            While _Retorno.EOF = False
                Dim _ColaboradorStruct As New Colaborador

                _ColaboradorStruct.CodPessoa = CrLib.GetDBValue(_Retorno.Fields("mteCodPessoa"))
                _ColaboradorStruct.Matricula = CrLib.GetDBValue(_Retorno.Fields("mteNroMatrExterno"))
                _ColaboradorStruct.Nome = CrLib.GetDBValue(_Retorno.Fields("mteNomeExtenso"))
                _ColaboradorStruct.CPF = CrLib.GetDBValue(_Retorno.Fields("pfiCPFNumeroDigito"))
                _ColaboradorStruct.RG = CrLib.GetDBValue(_Retorno.Fields("pfiDINumero"))
                _ColaboradorStruct.RGOrgaoEmissor = CrLib.GetDBValue(_Retorno.Fields("pfiDIOrgaoEmissor"))
                _ColaboradorStruct.DataNascimento = CrLib.GetDBValue(_Retorno.Fields("pfiDataNascim"))
                _ColaboradorStruct.CodEstadoCivil = CrLib.GetDBValue(_Retorno.Fields("pfiEstadoCivil"))
                _ColaboradorStruct.DescEstadoCivil = CrLib.GetDBValue(_Retorno.Fields("descEstadoCivil"))
                ' Joins the street-type description and the street name with a space. Trim removes
                ' the extra space when either part is empty, so an empty type with "Central" gives
                ' "Central".
                _ColaboradorStruct.EndRua = Trim(CrLib.GetDBValue(_Retorno.Fields("descLogradouro")) & " " & CrLib.GetDBValue(_Retorno.Fields("pesEndRua")))
                _ColaboradorStruct.EndNumero = CrLib.GetDBValue(_Retorno.Fields("pesEndNumero"))
                _ColaboradorStruct.EndBairro = CrLib.GetDBValue(_Retorno.Fields("pesEndBairro"))
                _ColaboradorStruct.EndCidade = CrLib.GetDBValue(_Retorno.Fields("pesEndCidade"))
                _ColaboradorStruct.EndEstadoUF = CrLib.GetDBValue(_Retorno.Fields("pesEndEstado"))
                _ColaboradorStruct.EndCEP = CrLib.GetDBValue(_Retorno.Fields("pesEndCEP"))
                _ColaboradorStruct.DataAdmissao = CrLib.GetDBValue(_Retorno.Fields("pfuDtInicioContrato"))
                _ColaboradorStruct.CodCargo = CrLib.GetDBValue(_Retorno.Fields("pffCodCargo"))
                _ColaboradorStruct.DescCargo = CrLib.GetDBValue(_Retorno.Fields("descCargo"))
                _ColaboradorStruct.Email = CrLib.GetDBValue(_Retorno.Fields("pesEmail"))
                _ColaboradorStruct.EmailPessoal = CrLib.GetDBValue(_Retorno.Fields("pesEmailPessoal"))
                _ColaboradorStruct.Celular = CrLib.GetDBValue(_Retorno.Fields("pesTelCelular"))
                _ColaboradorStruct.DataUltimoAumento = CrLib.GetDBValue(_Retorno.Fields("DataUltimoAumento"))
                ' Rounds to two decimals by formatting with "#,##0.00" and parsing back in the
                ' current culture. With a comma group separator and a dot decimal separator,
                ' 2500.456 becomes "2,500.46" and then 2500.46.
                _ColaboradorStruct.Salario = CDec(String.Format("{0:#,##0.00}", CrLib.GetDBValue(_Retorno.Fields("pffValorSalario"))))
                _ColaboradorStruct.SalarioLiquidoMesAnterior = CDec(String.Format("{0:#,##0.00}", CrLib.GetDBValue(_Retorno.Fields("SomaSalarioLiquidoMesAnterior"))))

                ' The average is computed here rather than in SQL, from the six-month sum and the
                ' month count returned by the subquery.
                Dim CalculoMedia = CDec(CrLib.GetDBValue(_Retorno.Fields("SomaSalarioLiquidoMedia")))
                Dim _QtdCompetenciaMedia = CInt(CrLib.GetDBValue(_Retorno.Fields("QtdCompetenciaMedia")))
                Dim _SomaSalarioLiquidoMedia As Decimal = 0

                ' Both values must be positive, which avoids dividing by zero. For example, a sum
                ' of 9000 over 3 months gives 3000, while no data leaves 0.
                If CalculoMedia > 0 And _QtdCompetenciaMedia > 0 Then
                    _SomaSalarioLiquidoMedia = CalculoMedia / _QtdCompetenciaMedia
                End If

                _ColaboradorStruct.SalarioLiquidoMedia = CDec(String.Format("{0:#,##0.00}", _SomaSalarioLiquidoMedia))

                result.Add(_ColaboradorStruct)
                _Retorno.MoveNext()
            End While

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            ' Clearing the list discards rows read before the failure, so callers see zero records
            ' and show their "not found" message.
            result.Clear()
        Finally
            ' The recordset is closed only when it was created and is not already closed, whether
            ' the loop finished or threw.
            If _Retorno IsNot Nothing Then
                If _Retorno.State <> ADODB.ObjectStateEnum.adStateClosed Then _Retorno.Close()
            End If
        End Try

        'filtra colaboradores, somente os que constam na lista carregada
        Return result _
            .Where(Function(ret) _Colaboradores.Any(Function(colab) colab.CodPessoa = ret.CodPessoa)) _
            .ToList()
    End Function

    ''' <summary>
    ''' The export path supports both report types, unlike the print button, and uses the same query
    ''' as printing.
    ''' </summary>
    Private Sub btnExportar_Click(sender As Object, e As EventArgs) Handles btnExportar.Click
        Try
            Screen6.MousePointer = VBRUN.MousePointerConstants.vbHourglass

            'busca os colaboradores com os filtros selecionados
            Dim _Filtro_Colaboradores = BuscaColaboradores()

            'Caso não encontre registros, exibi uma mensagem e saí do método
            If _Filtro_Colaboradores.Count = 0 Then
                MsgBox6("Nenhum Registro encontrado com os filtros selecionados.", vbOKOnly + vbCritical, "Crítica")
                Exit Sub
            End If

            ' Each writer asks for its own destination file and drives the shared progress window.
            Select Case GetIdTipoRelatorioSelecionado()
                Case ETipoRelatorio.AnaliseCredito
                    Gera_CSV_Relatorio_Analise_Credito(_Filtro_Colaboradores)
                Case ETipoRelatorio.RelacaoColaborador
                    Gera_CSV_Relatorio_Relacao_Colaboradores(_Filtro_Colaboradores)
            End Select

            MsgBox("Processo concluído", MsgBoxStyle.Information, "Sucesso")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Placed in Finally so the progress window is closed even when a writer throws partway
            ' through.
            CR77Lib.oProgresso.CR_Termina()
            Screen6.MousePointer = VBRUN.MousePointerConstants.vbDefault
            ' Repaints the form after the progress window and dialog have closed.
            Refresh()
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a destination, sets up the progress window, and writes a UTF-8 file with a header
    ''' and then one line per employee in the query's order.
    ''' </summary>
    Private Sub Gera_CSV_Relatorio_Analise_Credito(colaboradores As List(Of Colaborador))
        Dim fileName As String = ""

        ' The dialog starts in the session's temporary directory with a default file name and a
        ' CSV filter, and the chosen path is read back from FileName after Action is set to 2.
        With CR77LibConfig.oCmdDialog
            .DialogTitle = "Selecione Arquivo Destino"
            .InitDir = CR77LibLogin.HSIS.DiretorioTemp
            .Filter = "(*.csv)|*.csv"
            .CancelError = False
            .FileName = "AnaliseCreditoColaboradores"

            .CancelError = True
            .Action = 2

            fileName = .FileName
        End With

        ' An empty path stops the export before any file or progress state is touched.
        If String.IsNullOrEmpty(fileName) Then
            MsgBox6("Informe um diretório para salvar o arquivo.", vbOKOnly + vbCritical, "Crítica")
            Exit Sub
        End If

        With CR77Lib.oProgresso
            .CR_iAtivaGlobal = False
            .CR_iPermiteInterromper = False
            .CR_iTituloJanela = "Exportação de colaboradores..."
            .CR_iTituloProcesso = "Processando..."
        End With

        Dim i = 0
        ' The percentage step per employee. The caller guarantees a non-zero count. With 3
        ' employees the step is 33.33…, so the progress values become 33, 67 and 100 after CShort
        ' rounding.
        Dim multiplicador = CDbl(100 / colaboradores.Count)

        ' Passing False overwrites an existing file instead of appending to it.
        Using sw As New System.IO.StreamWriter(fileName, False, Encoding.UTF8)
            sw.WriteLine("Matricula; Nome; CPF; Data de Nascimento; Data de Admissao; Salario; Data do Ultimo Aumento")

            For Each colaborador In colaboradores
                i += 1
                CR77Lib.oProgresso.CR_SetProgresso("Processando...", CShort(i * multiplicador))

                ' A date that is Nothing formats as an empty field. The salary goes through
                ' CR_fFormataValor and then Format6 with the "#,##0.00" pattern.
                Dim Linha = String.Format("{0};{1};{2};{3};{4};{5};{6}",
                                          colaborador.Matricula,
                                          colaborador.Nome,
                                          CR77Lib.oLib.CR_FormataCPF(colaborador.CPF),
                                          colaborador.DataNascimento?.ToString("dd/MM/yyyy"),
                                          colaborador.DataAdmissao?.ToString("dd/MM/yyyy"),
                                          Format6(CR77Lib.oLib.CR_fFormataValor(colaborador.Salario), "#,##0.00", 0, 0),
                                          colaborador.DataUltimoAumento?.ToString("dd/MM/yyyy")
                                          )

                ' Joining a single string returns it unchanged, so the line is written exactly as
                ' formatted above.
                sw.WriteLine(String.Join(";", Linha))
            Next
        End Using

        ' Closes the progress window on the normal path. btnExportar_Click closes it again in its
        ' Finally block.
        CR77Lib.oProgresso.CR_Termina()
    End Sub

    ''' <summary>
    ''' Same flow as the credit-analysis export, but with 21 columns covering documents, address,
    ''' contacts, position and the three pay values.
    ''' </summary>
    Private Sub Gera_CSV_Relatorio_Relacao_Colaboradores(colaboradores As List(Of Colaborador))
        Dim fileName As String = ""

        With CR77LibConfig.oCmdDialog
            .DialogTitle = "Selecione Arquivo Destino"
            .InitDir = CR77LibLogin.HSIS.DiretorioTemp
            .Filter = "(*.csv)|*.csv"
            .CancelError = False
            .FileName = "RelacaoColaboradores"

            .CancelError = True
            .Action = 2

            fileName = .FileName
        End With

        If String.IsNullOrEmpty(fileName) Then
            MsgBox6("Informe um diretório para salvar o arquivo.", vbOKOnly + vbCritical, "Crítica")
            Exit Sub
        End If

        With CR77Lib.oProgresso
            .CR_iAtivaGlobal = False
            .CR_iPermiteInterromper = False
            .CR_iTituloJanela = "Exportação de colaboradores..."
            .CR_iTituloProcesso = "Processando..."
        End With

        Dim i = 0
        Dim multiplicador = CDbl(100 / colaboradores.Count)

        Using sw As New System.IO.StreamWriter(fileName, False, Encoding.UTF8)
            ' The header's 21 column names match placeholders {0} through {20} in the format
            ' below, in the same order.
            sw.WriteLine("Matricula; Nome; CPF; RG; Orgão Emissor; Data de Nascimento; Estado Civil; Endereço; Número; Bairro; Cidade; UF; CEP; Data de Admissao; Cargo; E-mail Corporativo; E-mail Pessoal; Contato Telefônico; Remuneração Bruta; Remuneração Líquida (Mês Anterior); Remuneração Líquida (Média 6 Meses)")

            For Each colaborador In colaboradores
                i += 1
                CR77Lib.oProgresso.CR_SetProgresso("Processando...", CShort(i * multiplicador))

                ' The CPF and CEP are formatted through the library helpers, and the three pay
                ' values use the same CR_fFormataValor plus Format6 pattern as the other export.
                Dim Linha = String.Format("{0};{1};{2};{3};{4};{5};{6};{7};{8};{9};{10};{11};{12};{13};{14};{15};{16};{17};{18};{19};{20}",
                                          colaborador.Matricula,
                                          colaborador.Nome,
                                          CR77Lib.oLib.CR_FormataCPF(colaborador.CPF),
                                          colaborador.RG,
                                          colaborador.RGOrgaoEmissor,
                                          colaborador.DataNascimento?.ToString("dd/MM/yyyy"),
                                          colaborador.DescEstadoCivil,
                                          colaborador.EndRua,
                                          colaborador.EndNumero,
                                          colaborador.EndBairro,
                                          colaborador.EndCidade,
                                          colaborador.EndEstadoUF,
                                          CR77Lib.oLib.CR_FormataCEP(colaborador.EndCEP),
                                          colaborador.DataAdmissao?.ToString("dd/MM/yyyy"),
                                          colaborador.DescCargo,
                                          colaborador.Email,
                                          colaborador.EmailPessoal,
                                          colaborador.Celular,
                                          Format6(CR77Lib.oLib.CR_fFormataValor(colaborador.Salario), "#,##0.00", 0, 0),
                                          Format6(CR77Lib.oLib.CR_fFormataValor(colaborador.SalarioLiquidoMesAnterior), "#,##0.00", 0, 0),
                                          Format6(CR77Lib.oLib.CR_fFormataValor(colaborador.SalarioLiquidoMedia), "#,##0.00", 0, 0)
                                          )

                sw.WriteLine(String.Join(";", Linha))
            Next
        End Using

        CR77Lib.oProgresso.CR_Termina()
    End Sub

    ''' <summary>
    ''' SelectedValue is the bound dictionary Key, so the result is an ETipoRelatorio value as an
    ''' Integer.
    ''' </summary>
    Private Function GetIdTipoRelatorioSelecionado() As Integer
        Return CInt(cmbTipoRelatorio.SelectedValue)
    End Function

    ''' <summary>
    ''' Returns the combo's display text, used only in the print path's unavailable-report message.
    ''' </summary>
    Private Function GetNomeTipoRelatorioSelecionado() As String
        Return cmbTipoRelatorio.Text
    End Function

    ''' <summary>
    ''' The branch grid depends on the companies marked on the company tab, so it is rebuilt on
    ''' every entry to this tab.
    ''' </summary>
    Private Sub TabFilial_Enter(sender As Object, e As EventArgs) Handles TabFilial.Enter
        Dim CodEmpresas = GridEmpresaGetCodEmpresaSelecionadas()

        If CodEmpresas.Count <= 0 Then
            MsgBox("Selecione pelo menos uma empresa", MsgBoxStyle.Information, "Aviso")
            ' Sends the user back to the company tab when no company is marked, leaving the branch
            ' grid untouched.
            PanelFiltros.SelectedTab = TabEmpresa
            Exit Sub
        End If

        ' Rebuilding clears earlier branch marks, so branches must be marked again after the
        ' company selection changes.
        GridFilialPreenche(CodEmpresas)
    End Sub

End Class
