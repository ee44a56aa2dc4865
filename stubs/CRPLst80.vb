' Stand-in for the maker's pick-list control CRPLst80 (PL): an invisible control on the form that,
' on Ativa, runs SELECT Campo1, Campo2[, Campo3, Campo4] FROM <Sql> <SqlOrdCod | SqlOrdAlfa> on its
' connection, lists the rows in a dialog with the TituloCol headings, lets the user pick one (and
' switch between code and name order), sets Retorno1..4 and raises Change(Indice, Status); an
' error raises TrapError. Kinds (Tipo): 3 = the company's lotações, built here and limited by the
' user's profile restriction; 2 = registrations (MATRICULA_EXTERNA); any other = the table in Sql
' (a "característica" table without Campo1 lists cadCodDetAssunto/cadDenominacao). The query
' properties are used up by each Ativa, so each call lists only what its caller set for it.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

Namespace Global.CRPLst80

    ''' <summary>
    ''' The list's kind. Every spelling the forms use has the value of the list it opens there:
    ''' 3 for the lotação lists (set with CodEmpresa/NroFilial/Restricao and no Sql), 2 for the
    ''' registration lists, 0 for lists of the table in Sql.
    ''' </summary>
    Public Enum crEnumTipoPickList
        ' lists of the table in Sql
        crEnumTipoPL_FormDefault = 0
        crPickList_Tabela = 0
        crPL_Tabela = 0
        crPLTabela = 0
        cr_PL_OUTRAS = 0
        crEnumPickListBD = 0
        crIndefinido = 0
        crPListNenhum = 0
        crTipoNormal = 0
        PickListEmp = 0
        tpTable = 0
        crKNormal = 0
        crPickList = 0
        _TABELA = 0
        crFixo = 0
        crList0 = 0
        crPkBasica = 0
        crPickRelacionamento = 0
        crPLCategoria = 0
        crPLData = 0
        crPLFree = 0
        crPLSimples = 0
        crPLSql = 0
        pclTabelao = 0
        plBaseCodigo = 0
        Quaisquer = 0
        crCRPListaDefault = 0
        crPickListSimples = 0
        crPickLstGeral = 0
        crPKCODSC = 0
        crPLstTipoDuplo = 0
        crpTipoGRADE = 0
        crTipoPlListSolo = 0
        PL_Abrangente = 0
        PL_NADA = 0
        PL_PL = 0
        PL_TABELAA = 0
        vbPlPadrao = 0
        PL_Query = 0
        cprTPlTabRelac = 0
        CR_PL_FIXO = 0
        CR_PL_TABELAS = 0
        crEnumPickListTXT = 0
        crENUMTipoFixo = 0
        crIniciais = 0
        crList1 = 0
        CRM_AJUDA_FIXAS = 0
        crPickList_Normal = 0
        crPickListAuxiliar = 0
        crPickNone = 0
        crPickRubList = 0
        crPickTodos = 0
        crPL_SQL = 0
        crPListGrupoRubricas = 0
        crPLNormal = 0
        crPLPistoleiro = 0
        crPlst_Normal = 0
        CRPLST = 0
        crPLstTabela = 0
        crpTipoSQL = 0
        crTPPSQLSIT = 0
        pckALFANUMERICOS = 0
        pclFolha = 0
        PickListTabEstrang = 0
        PL_NORMAL = 0
        plBaseItens = 0
        tpSql = 0
        ' registrations
        crMatric = 2
        crPL_MATRICULA = 2
        crCRPListaComTotal = 2
        crIniciaisOuNum = 2
        ' the company's lotações
        crEnumTipoPL_Lotacao = 3
        cr_PL_LOTACAO = 3
        crCRPListaBIN = 3
        crKFiltro = 3
        crLotacao = 3
        crPickList_Lotacao = 3
        crPickLstEmpresaFilial = 3
        crPKCODSCPFISFunc = 3
        crPkLotacao = 3
        crPL_Lotac = 3
        crPLista = 3
        crPLLotac = 3
        crTipoLotacao = 3
        crTipoPLTreeList = 3
        LotacaoPes = 3
        PL_TABELAD = 3
        vbPlFilial = 3
    End Enum

    ''' <summary>List kinds and the registration mode the forms write without the enum's name.</summary>
    Public Module CRPLstConstantes
        Public Const CR_NULL As crEnumTipoPickList = crEnumTipoPickList.crIndefinido
        Public Const crPLTabela As crEnumTipoPickList = crEnumTipoPickList.crPLTabela
        Public Const crPickList As crEnumTipoPickList = crEnumTipoPickList.crPickList
        Public Const imTabelaCadastro As crEnumTipoPickList = crEnumTipoPickList.crPL_Tabela
        Public Const imTabelaPreDefinida As crEnumTipoPickList = crEnumTipoPickList.crPL_Tabela
        Public Const crTipoSel As crEnumTipoPickList = crEnumTipoPickList.crPL_Tabela
        Public Const crTipoTab As crEnumTipoPickList = crEnumTipoPickList.crPL_Tabela
        Public Const cr_PLCustom As crEnumTipoPickList = crEnumTipoPickList.crPL_Tabela
        Public Const crPLRegional As crEnumTipoPickList = crEnumTipoPickList.crPL_Tabela
        Public Const crPLMatricula As crEnumTipoPickList = crEnumTipoPickList.crPL_MATRICULA
        Public Const CR_LOTACAO As crEnumTipoPickList = crEnumTipoPickList.crLotacao
        Public Const cr_PLLotacoes As crEnumTipoPickList = crEnumTipoPickList.crLotacao
        Public Const crPLObjGerenc As crEnumTipoPickList = crEnumTipoPickList.crLotacao
        Public Const imLOTACAO As crEnumTipoPickList = crEnumTipoPickList.crLotacao
        ''' <summary>ModoSituacao of a registration list: dismissed registrations are listed too.</summary>
        Public Const crPLMatrDemitidos As Integer = 1
    End Module

    ''' <summary>The pick-list control (invisible at run time).</summary>
    Public Class PL
        Inherits VBLibrary.VB6UserControl
        Implements ISupportInitialize

        Public Event Change(ByVal Indice As Short, ByVal Status As Boolean)
        Public Event TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String)

        ''' <summary>
        ''' Tests choose without a person: given the control and the rows listed (one column per
        ''' field, captions = headings), returns the index of the chosen row, -1 to cancel. Nothing
        ''' (the default) shows the dialog.
        ''' </summary>
        Public Shared Property EscolhaHook As Func(Of PL, DataTable, Integer)

        Private Const TipoLotacao As Integer = 3
        Private Const TipoMatricula As Integer = 2

        Private mRetorno(3) As String
        Private mCampo(3) As String
        Private mTituloCol(3) As String
        Private mInvisivel As Boolean
        Private mInicializando As Boolean

        Public Property Titulo As String = ""
        Public Property Sql As String = ""
        Public Property SqlOrdCod As String = ""
        Public Property SqlOrdAlfa As String = ""
        Public Property Tipo As crEnumTipoPickList
        Public Property DBConexao As ADODB.Connection
        Public Property DBClasse As Integer = 3
        Public Property Indice As Short
        Public Property CodEmpresa As String = ""
        Public Property NroFilial As Short
        Public Property Restricao As Integer
        Public Property UserGrupo As Integer
        Public Property UserID As String = ""
        ''' <summary>Registration the list opens positioned on (the first at or after it).</summary>
        Public Property MatrInicial As Object
        Public Property CodAgrupMatriculas As String = ""
        Public Property ModoSituacao As Integer
        ''' <summary>Offers a search box that positions the list on the typed code or name.</summary>
        Public Property PermiteSelecao As Boolean
        Public Property KeyPreview As Boolean = True

        Public Sub New()
            MyBase.New()
            For i As Integer = 0 To 3
                mRetorno(i) = "" : mCampo(i) = "" : mTituloCol(i) = ""
            Next
            Size = New Size(22, 22)
        End Sub

        Public Property Campo1 As String
            Get
                Return mCampo(0)
            End Get
            Set(value As String)
                mCampo(0) = If(value, "")
            End Set
        End Property
        Public Property Campo2 As String
            Get
                Return mCampo(1)
            End Get
            Set(value As String)
                mCampo(1) = If(value, "")
            End Set
        End Property
        Public Property Campo3 As String
            Get
                Return mCampo(2)
            End Get
            Set(value As String)
                mCampo(2) = If(value, "")
            End Set
        End Property
        Public Property Campo4 As String
            Get
                Return mCampo(3)
            End Get
            Set(value As String)
                mCampo(3) = If(value, "")
            End Set
        End Property

        Public Property TituloCol1 As String
            Get
                Return mTituloCol(0)
            End Get
            Set(value As String)
                mTituloCol(0) = If(value, "")
            End Set
        End Property
        Public Property TituloCol2 As String
            Get
                Return mTituloCol(1)
            End Get
            Set(value As String)
                mTituloCol(1) = If(value, "")
            End Set
        End Property
        Public Property TituloCol3 As String
            Get
                Return mTituloCol(2)
            End Get
            Set(value As String)
                mTituloCol(2) = If(value, "")
            End Set
        End Property
        Public Property TituloCol4 As String
            Get
                Return mTituloCol(3)
            End Get
            Set(value As String)
                mTituloCol(3) = If(value, "")
            End Set
        End Property

        Public ReadOnly Property Retorno1 As String
            Get
                Return mRetorno(0)
            End Get
        End Property
        Public ReadOnly Property Retorno2 As String
            Get
                Return mRetorno(1)
            End Get
        End Property
        Public ReadOnly Property Retorno3 As String
            Get
                Return mRetorno(2)
            End Get
        End Property
        Public ReadOnly Property Retorno4 As String
            Get
                Return mRetorno(3)
            End Get
        End Property

        ''' <summary>VB6 InvisibleAtRuntime: the control is not shown on the running form.</summary>
        Public Property InvisibleAtRuntime As Boolean
            Get
                Return mInvisivel
            End Get
            Set(value As Boolean)
                mInvisivel = value
                If Not DesignMode AndAlso Not mInicializando Then MyBase.Visible = Not value
            End Set
        End Property

        ''' <summary>Runs the list's query, shows it and reports the choice through Change.</summary>
        Public Sub Ativa()
            Dim cn As ADODB.Connection = Conexao()
            Dim consulta As ConsultaLista = Nothing
            Dim linha As DataRow = Nothing
            Try
                consulta = MontaConsulta()
                Dim ordemCod As Boolean = consulta.OrdemCod <> "" OrElse consulta.OrdemAlfa = ""
                linha = Escolhe(Function(porCodigo As Boolean) consulta.Carrega(cn, porCodigo), ordemCod,
                                consulta.OrdemCod <> "" AndAlso consulta.OrdemAlfa <> "", consulta.Titulos)
            Catch ex As Exception
                LimpaConsulta()
                ReportaErro(ex, "PickList " & Titulo)
                Exit Sub
            End Try
            LimpaConsulta()
            For i As Integer = 0 To 3
                mRetorno(i) = If(linha IsNot Nothing AndAlso i < linha.Table.Columns.Count, CStr(linha(i)), "")
            Next
            RaiseEvent Change(Indice, linha IsNot Nothing)
        End Sub

        Friend Function Conexao() As ADODB.Connection
            If DBConexao IsNot Nothing Then Return DBConexao
            Return CR77LibLogin.HSIS.BDConexao
        End Function

        Friend Sub ReportaErro(ex As Exception, onde As String)
            RaiseEvent TrapError(1, ex.HResult, ex.Message, onde)
        End Sub

        ''' <summary>
        ''' Lets the user choose a row of the list that carrega gives for the chosen order (through
        ''' EscolhaHook when it is set); Nothing when cancelled.
        ''' </summary>
        Friend Function Escolhe(carrega As Func(Of Boolean, DataTable), porCodigo As Boolean, podeTrocar As Boolean, titulos As String()) As DataRow
            Dim tabela As DataTable = carrega(porCodigo)
            For i As Integer = 0 To tabela.Columns.Count - 1
                If i < titulos.Length Then tabela.Columns(i).Caption = titulos(i)
            Next
            Dim hook As Func(Of PL, DataTable, Integer) = EscolhaHook
            If hook IsNot Nothing Then
                Dim n As Integer = hook(Me, tabela)
                If n < 0 OrElse n >= tabela.Rows.Count Then Return Nothing
                Return tabela.Rows(n)
            End If
            Using f As New FPickList(Me, tabela, carrega, porCodigo, podeTrocar, titulos)
                If f.ShowDialog() = DialogResult.OK Then Return f.LinhaEscolhida
            End Using
            Return Nothing
        End Function

        Private Sub LimpaConsulta()
            For i As Integer = 0 To 3
                mCampo(i) = "" : mTituloCol(i) = ""
            Next
            Sql = "" : SqlOrdCod = "" : SqlOrdAlfa = ""
            MatrInicial = Nothing : CodAgrupMatriculas = "" : ModoSituacao = 0 : PermiteSelecao = False
        End Sub

        Friend ReadOnly Property PosicaoInicial As Double
            Get
                If MatrInicial Is Nothing OrElse IsDBNull(MatrInicial) Then Return Double.NaN
                Dim d As Double
                If Double.TryParse(CStr(MatrInicial).Trim(), d) AndAlso d > 0 Then Return d
                Return Double.NaN
            End Get
        End Property

        ''' <summary>The SELECT the list runs, for the kind and properties of this call.</summary>
        Private Function MontaConsulta() As ConsultaLista
            Dim c As New ConsultaLista
            Dim empresa As String = If(CodEmpresa <> "", CodEmpresa, CR77LibLogin.HSIS.CodEmpresa)
            Select Case CInt(Tipo)
                Case TipoLotacao
                    c.Campos = "lotCodLotacao, lotDenominacao"
                    c.Origem = "LOTACAO WHERE lotCodEmpresa = COALESCE((SELECT MAX(NULLIF(dcrCodEmpLotac, '')) FROM EMPRESA_DESCRITOR WHERE dcrCodEmpresa = ?), ?)" &
                               " AND (lotHabilitado = 0 OR lotHabilitado IS NULL)"
                    c.Parametros.Add(empresa) : c.Parametros.Add(empresa)
                    c.Origem &= CRRestricaoUsuario.Filtro(UserID, UserGrupo, Restricao, empresa, Nothing, NroFilial, "LOTACAO.lotCodLotacao", c.Parametros)
                    c.OrdemCod = "ORDER BY lotCodLotacao" : c.OrdemAlfa = "ORDER BY lotDenominacao"
                    c.Titulos = New String() {TituloOu(0, "Código"), TituloOu(1, "Lotação")}
                    Return c
                Case TipoMatricula
                    If mCampo(0) = "" Then
                        c.Campos = "DISTINCT mteNroMatrExterno, mteNomeExtenso"
                        c.OrdemCod = "ORDER BY mteNroMatrExterno" : c.OrdemAlfa = "ORDER BY mteNomeExtenso"
                        c.Titulos = New String() {TituloOu(0, "Matrícula"), TituloOu(1, "Nome")}
                    End If
                    c.Origem = Sql
                    If Not Regex.IsMatch(Sql, "\bWHERE\b", RegexOptions.IgnoreCase) Then
                        ' A bare table: the registrations of the company, branch and grouping given.
                        c.Origem &= " WHERE mteCodEmpresa = ? AND (mteCandidato = 0 OR mteCandidato IS NULL)"
                        c.Parametros.Add(empresa)
                        If NroFilial > 0 Then c.Origem &= " AND mteNroFilial = ?" : c.Parametros.Add(CInt(NroFilial))
                        If CodAgrupMatriculas <> "" Then c.Origem &= " AND mteCodAgrupMatr = ?" : c.Parametros.Add(CodAgrupMatriculas)
                        If ModoSituacao <> crPLMatrDemitidos Then c.Origem &= " AND TRIM(LEADING '0' FROM TRIM(COALESCE(mteUltSituacao, ''))) <> '3'"
                        c.Origem &= CRRestricaoUsuario.Filtro(UserID, UserGrupo, Restricao, empresa, "mteNroFilial", 0,
                                                              "(SELECT MAX(pfuCodLotacao) FROM PESSOA_FUNC WHERE pfuCodPessoa = mteCodPessoa)", c.Parametros)
                    End If
                    If mCampo(0) = "" Then Return c
                Case Else
                    c.Origem = Sql
            End Select
            ' The fields the caller named, or the code and name of a "característica" table.
            Dim campos As New List(Of String)
            For i As Integer = 0 To 3
                If mCampo(i).Trim() <> "" Then campos.Add(mCampo(i).Trim())
            Next
            If campos.Count = 0 Then campos.AddRange(New String() {"cadCodDetAssunto", "cadDenominacao"})
            c.Campos = String.Join(", ", campos)
            c.OrdemCod = TextoOrdem(SqlOrdCod, NomeColuna(campos(0)))
            c.OrdemAlfa = TextoOrdem(SqlOrdAlfa, If(campos.Count > 1, NomeColuna(campos(1)), ""))
            Dim tit(campos.Count - 1) As String
            For i As Integer = 0 To campos.Count - 1
                tit(i) = TituloOu(i, If(i = 0, "Código", If(i = 1, "Denominação", NomeColuna(campos(i)))))
            Next
            c.Titulos = tit
            Return c
        End Function

        Private Function TituloOu(i As Integer, padrao As String) As String
            Return If(mTituloCol(i).Trim() <> "", mTituloCol(i), padrao)
        End Function

        ''' <summary>A column for ORDER BY: without DISTINCT and, outside Access, without brackets.</summary>
        Private Function NomeColuna(campo As String) As String
            Dim s As String = Regex.Replace(campo, "^\s*DISTINCT\s+", "", RegexOptions.IgnoreCase).Trim()
            If DBClasse <> 0 Then s = s.Replace("[", "").Replace("]", "")
            Return s
        End Function

        Private Shared Function TextoOrdem(ordem As String, colunaPadrao As String) As String
            Dim s As String = If(ordem, "").Trim()
            If s = "" Then Return If(colunaPadrao = "", "", "ORDER BY " & colunaPadrao)
            If Regex.IsMatch(s, "^ORDER\s+BY\b", RegexOptions.IgnoreCase) Then Return s
            Return "ORDER BY " & s
        End Function

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInicializando = True
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            mInicializando = False
            If Not DesignMode Then MyBase.Visible = Not mInvisivel
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' At design size the control shows as a small list glyph.
            Dim r As Rectangle = ClientRectangle
            r.Inflate(-3, -3)
            e.Graphics.DrawRectangle(SystemPens.ControlDark, r)
            For y As Integer = r.Top + 4 To r.Bottom - 2 Step 4
                e.Graphics.DrawLine(SystemPens.ControlText, r.Left + 3, y, r.Right - 3, y)
            Next
        End Sub
    End Class

    ''' <summary>One list query: SELECT Campos FROM Origem Ordem, with its ? parameters.</summary>
    Friend Class ConsultaLista
        Public Campos As String = ""
        Public Origem As String = ""
        Public OrdemCod As String = ""
        Public OrdemAlfa As String = ""
        Public Titulos As String() = New String() {}
        Public ReadOnly Parametros As New List(Of Object)

        Public Function Carrega(cn As ADODB.Connection, porCodigo As Boolean) As DataTable
            Dim ordem As String = If(porCodigo OrElse OrdemAlfa = "", OrdemCod, OrdemAlfa)
            Dim texto As String = "SELECT " & Campos & " FROM " & Origem & If(ordem <> "", " " & ordem, "")
            Return CRPLstBD.Tabela(CRPLstBD.Executa(cn, texto, Parametros))
        End Function
    End Class

    ''' <summary>Database helpers shared by the stand-in controls.</summary>
    Friend NotInheritable Class CRPLstBD
        ''' <summary>Runs texto with its ? markers filled from valores in order.</summary>
        Friend Shared Function Executa(cn As ADODB.Connection, texto As String, valores As IEnumerable(Of Object)) As ADODB.Recordset
            If cn Is Nothing Then Throw New InvalidOperationException("Sem conexão com o banco de dados.")
            Dim cmd As New ADODB.Command With {.ActiveConnection = cn, .CommandText = texto}
            For Each v As Object In valores
                Dim tp As ADODB.DataTypeEnum = If(TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Long, ADODB.DataTypeEnum.adInteger, ADODB.DataTypeEnum.adVarChar)
                cmd.Parameters.Append(cmd.CreateParameter("", tp, ADODB.ParameterDirectionEnum.adParamInput, 0, v))
            Next
            Return cmd.Execute()
        End Function

        ''' <summary>The rows of rs as text, one column per field (C1, C2, ...).</summary>
        Friend Shared Function Tabela(rs As ADODB.Recordset) As DataTable
            Dim t As New DataTable
            Dim n As Integer = rs.Fields.Count
            For i As Integer = 0 To n - 1
                t.Columns.Add("C" & (i + 1), GetType(String))
            Next
            Do While Not rs.EOF
                Dim valores(n - 1) As Object
                For i As Integer = 0 To n - 1
                    valores(i) = Texto(rs.Fields(i).Value)
                Next
                t.Rows.Add(valores)
                rs.MoveNext()
            Loop
            Return t
        End Function

        Friend Shared Function Texto(v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If TypeOf v Is Date Then
                Dim d As Date = CDate(v)
                Return If(d.TimeOfDay = TimeSpan.Zero, d.ToString("dd/MM/yyyy"), d.ToString("dd/MM/yyyy HH:mm:ss"))
            End If
            Return CStr(v)
        End Function
    End Class

    ''' <summary>
    ''' The rows a user may see under his profiles (SIS_USUARIO_PERFIL → SIS_PERFIL_EMPRESA /
    ''' _FILIAL / _LOTACAO): restriction 1 limits branches, 2 and above branches and lotações. A
    ''' profile that names no branch of the company grants all of it; one that names a branch but
    ''' no lotação of it grants the whole branch. Level 0 (supervisor) is not restricted.
    ''' </summary>
    Friend NotInheritable Class CRRestricaoUsuario
        Friend Shared Function Filtro(usuario As String, grupo As Integer, tipo As Integer, empresa As String,
                                      colFilial As String, filial As Integer, colLotacao As String, pars As List(Of Object)) As String
            If grupo = 0 OrElse tipo <= 0 OrElse String.IsNullOrEmpty(usuario) Then Return ""
            Dim s As String = " AND (EXISTS (SELECT 1 FROM SIS_USUARIO_PERFIL UPE INNER JOIN SIS_PERFIL_EMPRESA PE ON PE.CodPerfil = UPE.CodPerfil" &
                              " WHERE UPE.CodUsuario = ? AND PE.CodEmpresa = ? AND NOT EXISTS (SELECT 1 FROM SIS_PERFIL_FILIAL PF0" &
                              " WHERE PF0.CodPerfil = PE.CodPerfil AND PF0.CodEmpresa = PE.CodEmpresa))"
            pars.Add(usuario) : pars.Add(empresa)
            s &= " OR EXISTS (SELECT 1 FROM SIS_USUARIO_PERFIL UPF INNER JOIN SIS_PERFIL_FILIAL PF ON PF.CodPerfil = UPF.CodPerfil" &
                 " WHERE UPF.CodUsuario = ? AND PF.CodEmpresa = ?"
            pars.Add(usuario) : pars.Add(empresa)
            s &= CondFilial("PF", colFilial, filial, pars)
            If tipo >= 2 Then
                s &= " AND NOT EXISTS (SELECT 1 FROM SIS_PERFIL_LOTACAO PL0 WHERE PL0.CodPerfil = PF.CodPerfil" &
                     " AND PL0.CodEmpresa = PF.CodEmpresa AND PL0.NroFilial = PF.NroFilial))"
                s &= " OR EXISTS (SELECT 1 FROM SIS_USUARIO_PERFIL UPL INNER JOIN SIS_PERFIL_LOTACAO PL ON PL.CodPerfil = UPL.CodPerfil" &
                     " WHERE UPL.CodUsuario = ? AND PL.CodEmpresa = ?"
                pars.Add(usuario) : pars.Add(empresa)
                s &= CondFilial("PL", colFilial, filial, pars)
                s &= " AND PL.CodLotacao = " & colLotacao & ")"
            Else
                s &= ")"
            End If
            Return s & ")"
        End Function

        Private Shared Function CondFilial(apelido As String, colFilial As String, filial As Integer, pars As List(Of Object)) As String
            If Not String.IsNullOrEmpty(colFilial) Then Return " AND " & apelido & ".NroFilial = " & colFilial
            If filial > 0 Then
                pars.Add(filial)
                Return " AND " & apelido & ".NroFilial = ?"
            End If
            Return ""
        End Function
    End Class

    ''' <summary>The pick-list dialog: the rows, a code/name order switch, OK and Cancel.</summary>
    Friend Class FPickList
        Inherits Form

        Private ReadOnly mPL As PL
        Private ReadOnly mCarrega As Func(Of Boolean, DataTable)
        Private mTabela As DataTable
        Private ReadOnly mTitulos As String()
        Private ReadOnly lvLista As New ListView
        Private ReadOnly optCodigo As New RadioButton
        Private ReadOnly optAlfa As New RadioButton
        Private ReadOnly txLocaliza As New TextBox
        Private ReadOnly cmdOk As New Button
        Private ReadOnly cmdCancela As New Button
        Private mCarregando As Boolean

        ''' <summary>The row selected in the list (Nothing when none is).</summary>
        Public ReadOnly Property LinhaEscolhida As DataRow
            Get
                If lvLista.SelectedItems.Count = 0 Then Return Nothing
                Return CType(lvLista.SelectedItems(0).Tag, DataRow)
            End Get
        End Property

        Public Sub New(pl As PL, tabela As DataTable, carrega As Func(Of Boolean, DataTable), porCodigo As Boolean, podeTrocar As Boolean, titulos As String())
            mPL = pl : mTabela = tabela : mCarrega = carrega : mTitulos = titulos
            Text = If(pl.Titulo <> "", pl.Titulo, "Seleção")
            FormBorderStyle = FormBorderStyle.Sizable
            MinimizeBox = False : MaximizeBox = False : ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            KeyPreview = pl.KeyPreview
            ClientSize = New Size(460, 360)
            Font = New Font("Microsoft Sans Serif", 8.25!)

            Dim painel As New Panel With {.Dock = DockStyle.Bottom, .Height = 64}
            optCodigo.Text = "Código" : optCodigo.Location = New Point(8, 6) : optCodigo.AutoSize = True
            optAlfa.Text = "Alfabética" : optAlfa.Location = New Point(90, 6) : optAlfa.AutoSize = True
            optCodigo.Enabled = podeTrocar : optAlfa.Enabled = podeTrocar
            optCodigo.Checked = porCodigo : optAlfa.Checked = Not porCodigo
            Dim lbl As New Label With {.Text = "Localizar:", .Location = New Point(190, 9), .AutoSize = True, .Visible = pl.PermiteSelecao}
            txLocaliza.Location = New Point(250, 5) : txLocaliza.Width = 200 : txLocaliza.Visible = pl.PermiteSelecao
            cmdOk.Text = "OK" : cmdOk.Location = New Point(290, 32) : cmdOk.Size = New Size(75, 24)
            cmdCancela.Text = "Cancelar" : cmdCancela.Location = New Point(375, 32) : cmdCancela.Size = New Size(75, 24)
            cmdCancela.DialogResult = DialogResult.Cancel
            painel.Controls.AddRange(New Control() {optCodigo, optAlfa, lbl, txLocaliza, cmdOk, cmdCancela})

            lvLista.Dock = DockStyle.Fill
            lvLista.View = View.Details
            lvLista.FullRowSelect = True
            lvLista.GridLines = True
            lvLista.HideSelection = False
            lvLista.MultiSelect = False
            Controls.Add(lvLista)
            Controls.Add(painel)
            AcceptButton = cmdOk
            CancelButton = cmdCancela

            AddHandler cmdOk.Click, AddressOf Confirma
            AddHandler lvLista.DoubleClick, AddressOf Confirma
            AddHandler optCodigo.CheckedChanged, AddressOf TrocaOrdem
            AddHandler txLocaliza.TextChanged, AddressOf Localiza
            AddHandler KeyDown, AddressOf TeclaForm
            MostraLinhas()
        End Sub

        Private Sub MostraLinhas()
            mCarregando = True
            lvLista.BeginUpdate()
            lvLista.Items.Clear()
            lvLista.Columns.Clear()
            For i As Integer = 0 To mTabela.Columns.Count - 1
                Dim cab As String = If(i < mTitulos.Length, mTitulos(i), mTabela.Columns(i).Caption)
                lvLista.Columns.Add(cab, If(i = 0, 100, 300))
            Next
            For Each r As DataRow In mTabela.Rows
                Dim it As New ListViewItem(CStr(r(0))) With {.Tag = r}
                For i As Integer = 1 To mTabela.Columns.Count - 1
                    it.SubItems.Add(CStr(r(i)))
                Next
                lvLista.Items.Add(it)
            Next
            lvLista.EndUpdate()
            ' Positions on the first code at or after the initial registration, else on the first row.
            Dim alvo As Integer = If(lvLista.Items.Count > 0, 0, -1)
            Dim ini As Double = mPL.PosicaoInicial
            If Not Double.IsNaN(ini) Then
                For i As Integer = 0 To lvLista.Items.Count - 1
                    Dim d As Double
                    If Double.TryParse(lvLista.Items(i).Text.Trim(), d) AndAlso d >= ini Then alvo = i : Exit For
                Next
            End If
            Seleciona(alvo)
            mCarregando = False
        End Sub

        Private Sub Seleciona(i As Integer)
            If i < 0 OrElse i >= lvLista.Items.Count Then Return
            lvLista.Items(i).Selected = True
            lvLista.Items(i).Focused = True
            lvLista.EnsureVisible(i)
        End Sub

        Private Sub TrocaOrdem(sender As Object, e As EventArgs)
            If mCarregando Then Return
            Try
                mTabela = mCarrega(optCodigo.Checked)
                MostraLinhas()
            Catch ex As Exception
                mPL.ReportaErro(ex, "PickList " & mPL.Titulo)
            End Try
        End Sub

        Private Sub Localiza(sender As Object, e As EventArgs)
            Dim s As String = txLocaliza.Text.Trim()
            If s = "" Then Return
            For i As Integer = 0 To lvLista.Items.Count - 1
                Dim it As ListViewItem = lvLista.Items(i)
                For Each subItem As ListViewItem.ListViewSubItem In it.SubItems
                    If subItem.Text.StartsWith(s, StringComparison.CurrentCultureIgnoreCase) Then Seleciona(i) : Return
                Next
            Next
        End Sub

        Private Sub TeclaForm(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Enter AndAlso Not txLocaliza.Focused Then Confirma(Me, EventArgs.Empty) : e.Handled = True
        End Sub

        Private Sub Confirma(sender As Object, e As EventArgs)
            If LinhaEscolhida Is Nothing Then Return
            DialogResult = DialogResult.OK
        End Sub
    End Class

End Namespace
