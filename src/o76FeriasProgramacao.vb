Option Strict Off
Option Explicit On

''' <summary>
''' Programação de férias (PROGRAMACAO_FERIAS): uma linha por pessoa, início do período aquisitivo
''' e número do período de gozo. Também seleciona os candidatos da programação coletiva
''' (MontaSetSelColet / LeProximoSelColet) conforme os filtros da tela.
''' Datas são lidas e recebidas como texto dd/mm/aaaa.
''' Retorno: 0 - registro carregado/gravado, 1 - nenhum registro (ou fim da série), 2 - erro.
''' </summary>
Friend Class o76FeriasProgramacao
    Implements IDisposable

    ''' <summary>
    ''' Both MontaSet and the single-person read use this connection. Setting BD also switches
    ''' TotalSet on (see the BD setter), so when a single read is wanted, TotalSet must be set to
    ''' False after BD is assigned.
    ''' </summary>
    Private mvarCn As ADODB.Connection
    ''' <summary>
    ''' MontaSet fills this cursor and LeProximo advances it. Each row is copied by sMoveDados into
    ''' the same fields that also act as filters.
    ''' </summary>
    Private mvarDset As ADODB.Recordset
    ''' <summary>
    ''' This cursor belongs to the collective selection and moves independently of mvarDset.
    ''' However, sMoveDadosSel writes into the same CodPessoa, NroFilial, NroMatrExterno,
    ''' NomeExtenso, UltSituacao and InicPerAquisitivo fields, so reading one cursor replaces the
    ''' values loaded from the other.
    ''' </summary>
    Private mvarDsetSel As ADODB.Recordset
    ''' <summary>
    ''' New starts this at 1, so a caller that reads Retorno before any query sees "nothing loaded".
    ''' </summary>
    Private mvarRetorno As Short
    ''' <summary>
    ''' True builds the company listing and False builds the single-person read. MontaSet checks it
    ''' twice: once to pick INNER or LEFT JOIN, and once to pick the WHERE clause.
    ''' </summary>
    Private mvarTotalSet As Boolean
    Private mvarTipoBanco As Short

    'Colunas da tabela
    Private mprfCodPessoa As Integer
    ''' <summary>
    ''' Dates are kept as dd/mm/aaaa text. They are filled through fLeData when a row is read, and
    ''' passed through fDataSql before being sent as query parameters.
    ''' </summary>
    Private mprfInicPerAquisitivo As String
    Private mprfFimPerAquisitivo As String
    Private mprfNroPeriodoGozo As Short
    Private mprfInicUsofruicao As String
    Private mprfFimUsofruicao As String
    Private mprfDiasGozados As Short
    Private mprfDataPagamento As String
    Private mprfDataRetorno As String
    Private mprfAbonoPecuniario As Short
    Private mprfAdto13Salario As Short
    Private mprfCompetFerias As Integer
    ''' <summary>
    ''' This is the collective batch identifier. MontaSet filters on it when it is not blank, and
    ''' ExcluiColet uses it as the key of the delete.
    ''' </summary>
    Private mprfIdSelecao As String
    ''' <summary>
    ''' New sets this to 1, and sMoveDados uses 1 when the column is null. An object that has not
    ''' read a row therefore reports a confirmed programação.
    ''' </summary>
    Private mprfStatus As Short

    'Dados da matrícula / filtros
    Private mvarCodEmpresa As String
    ''' <summary>
    ''' In MontaSet and MontaSetSelColet this acts as a filter only when it is greater than 0. Every
    ''' row read overwrites it with the row's filial, so it must be reset before building another
    ''' filtered set.
    ''' </summary>
    Private mvarNroFilial As Short
    Private mvarNroMatrExterno As Integer
    Private mvarCodAgrupMatric As String
    ''' <summary>
    ''' This is only a listing filter. Row reads never change it, even though the query returns
    ''' pfuCodLotacao.
    ''' </summary>
    Private mvarCodLotacao As String
    Private mvarNomeExtenso As String
    Private mvarUltSituacao As String

    'Filtros da seleção coletiva
    Private mvarCondicao As Short
    ''' <summary>
    ''' The index is turned into an SQL operator by fOperador. The admission filter is applied only
    ''' when DtAdmissaoCol gives a date through fDataSql.
    ''' </summary>
    Private mvarDtAdmissaoCol As String
    Private mvarCondicaoPA As Short
    Private mvarDtInicioPA As String
    Private mvarTpContrato As String
    ''' <summary>
    ''' The lotação and cargo ranges (LotacI/LotacF, CargoI/CargoF) are handed as they are to
    ''' fFiltroLotacaoCargo, which builds that part of the selection.
    ''' </summary>
    Private mvarLotacI As String
    Private mvarLotacF As String
    Private mvarCargoI As String
    Private mvarCargoF As String
    Private mvarCodArea As String

#Region "Propriedades"
    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mvarCodEmpresa
        End Get
        Set(ByVal Value As String)
            mvarCodEmpresa = Value
        End Set
    End Property

    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mprfCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mprfCodPessoa = Value
        End Set
    End Property

    Public Property NroFilial() As Short
        Get
            NroFilial = mvarNroFilial
        End Get
        Set(ByVal Value As Short)
            mvarNroFilial = Value
        End Set
    End Property

    Public Property NroMatrExterno() As Integer
        Get
            NroMatrExterno = mvarNroMatrExterno
        End Get
        Set(ByVal Value As Integer)
            mvarNroMatrExterno = Value
        End Set
    End Property

    Public Property CodAgrupMatric() As String
        Get
            CodAgrupMatric = mvarCodAgrupMatric
        End Get
        Set(ByVal Value As String)
            mvarCodAgrupMatric = Value
        End Set
    End Property

    Public Property CodLotacao() As String
        Get
            CodLotacao = mvarCodLotacao
        End Get
        Set(ByVal Value As String)
            mvarCodLotacao = Value
        End Set
    End Property

    Public Property CompetFerias() As Integer
        Get
            CompetFerias = mprfCompetFerias
        End Get
        Set(ByVal Value As Integer)
            mprfCompetFerias = Value
        End Set
    End Property

    Public Property InicPerAquisitivo() As String
        Get
            InicPerAquisitivo = mprfInicPerAquisitivo
        End Get
        Set(ByVal Value As String)
            mprfInicPerAquisitivo = Value
        End Set
    End Property

    Public Property FimPerAquisitivo() As String
        Get
            FimPerAquisitivo = mprfFimPerAquisitivo
        End Get
        Set(ByVal Value As String)
            mprfFimPerAquisitivo = Value
        End Set
    End Property

    Public Property NroPeriodoGozo() As Short
        Get
            NroPeriodoGozo = mprfNroPeriodoGozo
        End Get
        Set(ByVal Value As Short)
            mprfNroPeriodoGozo = Value
        End Set
    End Property

    Public Property InicUsofruicao() As String
        Get
            InicUsofruicao = mprfInicUsofruicao
        End Get
        Set(ByVal Value As String)
            mprfInicUsofruicao = Value
        End Set
    End Property

    Public Property FimUsofruicao() As String
        Get
            FimUsofruicao = mprfFimUsofruicao
        End Get
        Set(ByVal Value As String)
            mprfFimUsofruicao = Value
        End Set
    End Property

    Public Property DiasGozados() As Short
        Get
            DiasGozados = mprfDiasGozados
        End Get
        Set(ByVal Value As Short)
            mprfDiasGozados = Value
        End Set
    End Property

    Public Property DataPagamento() As String
        Get
            DataPagamento = mprfDataPagamento
        End Get
        Set(ByVal Value As String)
            mprfDataPagamento = Value
        End Set
    End Property

    Public Property DataRetorno() As String
        Get
            DataRetorno = mprfDataRetorno
        End Get
        Set(ByVal Value As String)
            mprfDataRetorno = Value
        End Set
    End Property

    Public Property AbonoPecuniario() As Short
        Get
            AbonoPecuniario = mprfAbonoPecuniario
        End Get
        Set(ByVal Value As Short)
            mprfAbonoPecuniario = Value
        End Set
    End Property

    Public Property Adto13Salario() As Short
        Get
            Adto13Salario = mprfAdto13Salario
        End Get
        Set(ByVal Value As Short)
            mprfAdto13Salario = Value
        End Set
    End Property

    ''' <summary>0 = solicitação do portal pendente; 1 = programação confirmada.</summary>
    Public Property Status() As Short
        Get
            Status = mprfStatus
        End Get
        Set(ByVal Value As Short)
            mprfStatus = Value
        End Set
    End Property

    Public Property IdSelecao() As String
        Get
            IdSelecao = mprfIdSelecao
        End Get
        Set(ByVal Value As String)
            mprfIdSelecao = Value
        End Set
    End Property

    Public ReadOnly Property NomeExtenso() As String
        Get
            NomeExtenso = mvarNomeExtenso
        End Get
    End Property

    Public ReadOnly Property UltSituacao() As String
        Get
            UltSituacao = mvarUltSituacao
        End Get
    End Property

    ''' <summary>Índice da condição sobre a data de admissão: 0 =, 1 &gt;, 2 &lt;, 3 &gt;=, 4 &lt;=, 5 &lt;&gt;.</summary>
    Public WriteOnly Property Condicao() As Short
        Set(ByVal Value As Short)
            mvarCondicao = Value
        End Set
    End Property

    Public WriteOnly Property DtAdmissaoCol() As String
        Set(ByVal Value As String)
            mvarDtAdmissaoCol = Value
        End Set
    End Property

    ''' <summary>Índice da condição sobre o início do período aquisitivo (mesma lista de Condicao).</summary>
    Public WriteOnly Property CondicaoPA() As Short
        Set(ByVal Value As Short)
            mvarCondicaoPA = Value
        End Set
    End Property

    Public WriteOnly Property DtInicioPA() As String
        Set(ByVal Value As String)
            mvarDtInicioPA = Value
        End Set
    End Property

    Public WriteOnly Property TpContrato() As String
        Set(ByVal Value As String)
            mvarTpContrato = Value
        End Set
    End Property

    Public WriteOnly Property LotacI() As String
        Set(ByVal Value As String)
            mvarLotacI = Value
        End Set
    End Property

    Public WriteOnly Property LotacF() As String
        Set(ByVal Value As String)
            mvarLotacF = Value
        End Set
    End Property

    Public WriteOnly Property CargoI() As String
        Set(ByVal Value As String)
            mvarCargoI = Value
        End Set
    End Property

    Public WriteOnly Property CargoF() As String
        Set(ByVal Value As String)
            mvarCargoF = Value
        End Set
    End Property

    Public WriteOnly Property CodArea() As String
        Set(ByVal Value As String)
            mvarCodArea = Value
        End Set
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
            ' Assigning a connection resets the mode to listing. Any earlier TotalSet = False is
            ' lost.
            mvarTotalSet = True
        End Set
    End Property

    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property

    ''' <summary>
    ''' True: MontaSet lista as programações da empresa (filtros opcionais). False: lê as
    ''' programações de CodPessoa no período aquisitivo InicPerAquisitivo (NroPeriodoGozo &gt; 0
    ''' restringe ao período de gozo).
    ''' </summary>
    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal Value As Boolean)
            mvarTotalSet = Value
        End Set
    End Property

    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property
#End Region

    Public Sub MontaSet()
        On Error GoTo Err_MontaSet
        Dim sSql As String
        ' The placeholders are positional. Each value must be added right after the SQL text
        ' holding its "?", so the list order matches the text order.
        Dim vPar As New System.Collections.Generic.List(Of Object)
        Dim sEmpresa As String

        If mvarCn Is Nothing Then
            VBLibrary.VB6Methods.MsgBox6("o76FeriasProgramacao:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If

        ' The previous cursor is dropped before querying. If the query fails, LeProximo finds
        ' Nothing and returns 1 instead of walking stale rows.
        mvarDset = Nothing
        ' A blank CodEmpresa falls back to the company of the logged-in session. For example, "  "
        ' trims to "" and uses HSIS.CodEmpresa.
        sEmpresa = If(Trim(mvarCodEmpresa) <> "", mvarCodEmpresa, CR77LibLogin.HSIS.CodEmpresa)

        sSql = "SELECT PROGRAMACAO_FERIAS.*, mteNroFilial, mteNroMatrExterno, mteNomeExtenso, mteCodAgrupMatr, mteUltSituacao, pfuCodLotacao"
        ' A listagem só traz colaboradores da empresa; a leitura de uma pessoa não depende da matrícula
        sSql = sSql & " FROM (PROGRAMACAO_FERIAS"
        ' The company and mteCandidato conditions sit in the ON clause. With LEFT JOIN they only
        ' blank the matrícula columns instead of dropping the programação. With INNER JOIN they
        ' remove programações of people without an active matrícula in that company.
        sSql = sSql & If(mvarTotalSet, " INNER JOIN", " LEFT JOIN")
        sSql = sSql & " MATRICULA_EXTERNA ON mteCodPessoa = prfCodPessoa AND mteCodEmpresa = ? AND mteCandidato = 0)"
        sSql = sSql & " LEFT JOIN PESSOA_FUNC ON pfuCodPessoa = prfCodPessoa"
        ' This is the first "?" in the text, inside the join. It must be added before any WHERE
        ' parameter.
        vPar.Add(sEmpresa)

        If mvarTotalSet Then
            ' This clause lets every optional filter below start with AND, whether or not earlier
            ' ones were applied.
            sSql = sSql & " WHERE 1 = 1"
            ' For example, NroFilial 0 adds no filial condition, while NroFilial 3 adds "AND
            ' mteNroFilial = ?" with 3 as the next parameter.
            If mvarNroFilial > 0 Then
                sSql = sSql & " AND mteNroFilial = ?"
                vPar.Add(mvarNroFilial)
            End If
            If Trim(mvarCodAgrupMatric) <> "" Then
                sSql = sSql & " AND mteCodAgrupMatr = ?"
                vPar.Add(mvarCodAgrupMatric)
            End If
            If Trim(mvarCodLotacao) <> "" Then
                sSql = sSql & " AND pfuCodLotacao = ?"
                vPar.Add(mvarCodLotacao)
            End If
            If mprfCompetFerias > 0 Then
                sSql = sSql & " AND prfCompetFerias = ?"
                vPar.Add(mprfCompetFerias)
            End If
            If Trim(mprfIdSelecao) <> "" Then
                sSql = sSql & " AND prfIdSelecao = ?"
                vPar.Add(mprfIdSelecao)
            End If
            ' A positive CodPessoa narrows the listing to one person. Since each row read
            ' overwrites CodPessoa, a second listing after a read is silently restricted to the
            ' last person read.
            If mprfCodPessoa > 0 Then
                sSql = sSql & " AND prfCodPessoa = ?"
                vPar.Add(mprfCodPessoa)
            End If
            ' Restrição de filial/lotação do usuário
            sSql = sSql & CR77Lib.CR_GetSqlAplRestricao(CR77LibLogin.HSIS.CodEmpresa, "mteNroFilial", "pfuCodLotacao", CR77Lib.oModObj.CR_TipoRestricao)
            ' Agrupado por pessoa e período aquisitivo, como a árvore da tela espera
            sSql = sSql & " ORDER BY mteNroMatrExterno ASC, prfCodPessoa ASC, prfInicPerAquisitivo ASC, prfNroPeriodoGozo ASC"
        Else
            ' The single read needs CodPessoa and InicPerAquisitivo. With NroPeriodoGozo 0 it
            ' returns every gozo period of that aquisitivo in ascending order. With NroPeriodoGozo
            ' 2 it returns only the second.
            sSql = sSql & " WHERE prfCodPessoa = ?"
            vPar.Add(mprfCodPessoa)
            sSql = sSql & " AND prfInicPerAquisitivo = ?"
            vPar.Add(fDataSql(mprfInicPerAquisitivo))
            If mprfNroPeriodoGozo > 0 Then
                sSql = sSql & " AND prfNroPeriodoGozo = ?"
                vPar.Add(mprfNroPeriodoGozo)
            End If
            sSql = sSql & " ORDER BY prfNroPeriodoGozo ASC"
        End If

        ' fComandoBD receives the SQL and the parameters in placeholder order. Execute returns the
        ' recordset walked by LeProximo.
        mvarDset = fComandoBD(mvarCn, sSql, vPar.ToArray()).Execute()

        ' With no rows, the fields keep whatever they held before, and only Retorno = 1 signals
        ' the empty result.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        ' This loads the first row and sets Retorno to 0, or to 2 on a read error. Callers then
        ' loop on LeProximo while Retorno is 0.
        sMoveDados()
        Exit Sub

Err_MontaSet:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76FeriasProgramacao - Método: MontaSet")
        mvarRetorno = 2
    End Sub

    Public Sub LeProximo()
        ' Errors here do not reach the handler or the caller. Retorno is decided only by the
        ' checks below and by sMoveDados.
        On Error Resume Next
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        ' This check runs before MoveNext because ADO raises an error when moving past EOF.
        ' Repeated calls after the end therefore keep returning 1.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        mvarDset.MoveNext()
        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            sMoveDados()
        End If
    End Sub

    ''' <summary>Exclui a programação de CodPessoa, InicPerAquisitivo e NroPeriodoGozo.</summary>
    Public Sub Exclui()
        On Error GoTo Err_Exclui
        Dim sSql As String

        sSql = "DELETE FROM PROGRAMACAO_FERIAS"
        sSql = sSql & " WHERE prfCodPessoa = ? AND prfInicPerAquisitivo = ? AND prfNroPeriodoGozo = ?"
        ' The delete targets the full key. NroPeriodoGozo is part of it, so a value of 0 matches
        ' only rows stored with period 0.
        fComandoBD(mvarCn, sSql, mprfCodPessoa, fDataSql(mprfInicPerAquisitivo), mprfNroPeriodoGozo).Execute()
        ' This returns 0 whether or not a row matched, because the number of affected rows is not
        ' checked.
        mvarRetorno = 0
        Exit Sub

Err_Exclui:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76FeriasProgramacao - Método: Exclui")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Exclui o lote da programação coletiva: as programações com IdSelecao na competência
    ''' CompetFerias das pessoas da empresa CodEmpresa.
    ''' </summary>
    Public Sub ExcluiColet()
        On Error GoTo Err_Exclui
        Dim sSql As String

        sSql = "DELETE FROM PROGRAMACAO_FERIAS"
        sSql = sSql & " WHERE prfIdSelecao = ? AND prfCompetFerias = ?"
        ' The subquery limits the delete to people with a matrícula in the company. The same
        ' IdSelecao and competência belonging to other companies is left in place.
        sSql = sSql & " AND prfCodPessoa IN (SELECT mteCodPessoa FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = ?)"
        ' The parameters follow the three placeholders in order. The company uses the same
        ' blank-to-session fallback as MontaSet.
        fComandoBD(mvarCn, sSql, mprfIdSelecao, mprfCompetFerias, If(Trim(mvarCodEmpresa) <> "", mvarCodEmpresa, CR77LibLogin.HSIS.CodEmpresa)).Execute()
        mvarRetorno = 0
        Exit Sub

Err_Exclui:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76FeriasProgramacao - Método: ExcluiColet")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Seleciona os colaboradores da empresa pCodEmpresa candidatos à programação coletiva: não
    ''' demitidos, com os filtros de filial, agrupamento, admissão, início do período aquisitivo,
    ''' tipo de contrato, faixa de lotação, faixa de cargo e área. Cada linha traz CodPessoa,
    ''' NroMatrExterno, NomeExtenso, UltSituacao e o período aquisitivo atual em InicPerAquisitivo.
    ''' </summary>
    Public Sub MontaSetSelColet(ByVal pCodEmpresa As String)
        On Error GoTo Err_Sel
        Dim sSql As String
        Dim vPar As New System.Collections.Generic.List(Of Object)

        If mvarCn Is Nothing Then
            VBLibrary.VB6Methods.MsgBox6("o76FeriasProgramacao:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSetSelColet")
            mvarRetorno = 2
            Exit Sub
        End If

        ' The old selection cursor is dropped first, so a failed query leaves LeProximoSelColet
        ' with Nothing and a return of 1.
        mvarDsetSel = Nothing

        sSql = "SELECT mteCodPessoa, mteNroFilial, mteNroMatrExterno, mteNomeExtenso, mteCodAgrupMatr, mteUltSituacao,"
        sSql = sSql & " pfuCodLotacao, pffPerAquisitivo"
        sSql = sSql & " FROM (MATRICULA_EXTERNA"
        sSql = sSql & " INNER JOIN PESSOA_FUNC ON pfuCodPessoa = mteCodPessoa)"
        sSql = sSql & " INNER JOIN PESSOA_FIS_FUNC ON pffCodPessoa = mteCodPessoa"
        sSql = sSql & " WHERE mteCodEmpresa = ?"
        ' pCodEmpresa is used as given, with no fallback to the session company, so an empty value
        ' is sent as is.
        vPar.Add(pCodEmpresa)
        sSql = sSql & " AND mteCandidato = 0"
        ' The NULL test is explicit because "<> '3'" is not true for a NULL situação in SQL.
        ' Without it, people with no recorded situação would be excluded.
        sSql = sSql & " AND (mteUltSituacao IS NULL OR mteUltSituacao <> '3')"
        sSql = sSql & " AND pffDtRescisao IS NULL"

        If mvarNroFilial > 0 Then
            sSql = sSql & " AND mteNroFilial = ?"
            vPar.Add(mvarNroFilial)
        End If
        If Trim(mvarCodAgrupMatric) <> "" Then
            sSql = sSql & " AND mteCodAgrupMatr = ?"
            vPar.Add(mvarCodAgrupMatric)
        End If
        ' Example: Condicao 3 with DtAdmissaoCol "01/01/2020" appends "pfuDtInicioContrato >= ?"
        ' and adds that date. Blank text that fDataSql turns into DBNull adds no condition.
        If Not IsDBNull(fDataSql(mvarDtAdmissaoCol)) Then
            sSql = sSql & " AND pfuDtInicioContrato " & fOperador(mvarCondicao) & " ?"
            vPar.Add(fDataSql(mvarDtAdmissaoCol))
        End If
        ' This is the same pattern applied to the current aquisitivo period, using CondicaoPA as
        ' the operator index.
        If Not IsDBNull(fDataSql(mvarDtInicioPA)) Then
            sSql = sSql & " AND pffPerAquisitivo " & fOperador(mvarCondicaoPA) & " ?"
            vPar.Add(fDataSql(mvarDtInicioPA))
        End If
        If Trim(mvarTpContrato) <> "" Then
            sSql = sSql & " AND pfuTipoContrato = ?"
            ' The trimmed text is sent, so stray spaces typed on screen do not break the equality
            ' match.
            vPar.Add(Trim(mvarTpContrato))
        End If
        ' Both helpers receive the same parameter list. Any parameters they add follow those
        ' already collected, matching their SQL being appended at this point, so these two calls
        ' must stay after the filters above and in this order.
        sSql = sSql & fFiltroLotacaoCargo(vPar, mvarLotacI, mvarLotacF, mvarCargoI, mvarCargoF)
        sSql = sSql & fFiltroAreaRestricao(vPar, mvarCodArea)
        sSql = sSql & " ORDER BY mteNroMatrExterno ASC, mteCodPessoa ASC"

        mvarDsetSel = fComandoBD(mvarCn, sSql, vPar.ToArray()).Execute()

        If mvarDsetSel.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        ' This loads the first candidate and sets Retorno. Only the six fields filled by
        ' sMoveDadosSel change.
        sMoveDadosSel()
        Exit Sub

Err_Sel:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76FeriasProgramacao - Método: MontaSetSelColet")
        mvarRetorno = 2
    End Sub

    Public Sub LeProximoSelColet()
        On Error Resume Next
        If mvarDsetSel Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        If mvarDsetSel.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        ' This advances only the selection cursor. A MontaSet listing open at the same time keeps
        ' its own position.
        mvarDsetSel.MoveNext()
        If mvarDsetSel.EOF Then
            mvarRetorno = 1
        Else
            sMoveDadosSel()
        End If
    End Sub

    Private Sub sMoveDados()
        On Error GoTo Err_MoveDados

        ' The guard lets this routine be called from any state; an empty or missing cursor just
        ' yields Retorno 1.
        If mvarDset Is Nothing OrElse mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        With mvarDset
            mprfCodPessoa = CInt(fLeNumero(.Fields("prfCodPessoa").Value))
            mprfInicPerAquisitivo = fLeData(.Fields("prfInicPerAquisitivo").Value)
            mprfFimPerAquisitivo = fLeData(.Fields("prfFimPerAquisitivo").Value)
            mprfNroPeriodoGozo = CShort(fLeNumero(.Fields("prfNroPeriodoGozo").Value))
            mprfInicUsofruicao = fLeData(.Fields("prfInicUsoFruicao").Value)
            mprfFimUsofruicao = fLeData(.Fields("prfFimUsoFruicao").Value)
            mprfDiasGozados = CShort(fLeNumero(.Fields("prfDiasGozados").Value))
            mprfDataPagamento = fLeData(.Fields("prfDataPagamento").Value)
            mprfDataRetorno = fLeData(.Fields("prfDataRetorno").Value)
            mprfAbonoPecuniario = CShort(fLeNumero(.Fields("prfAbonoPecuniario").Value))
            mprfAdto13Salario = CShort(fLeNumero(.Fields("prfAdto13Salario").Value))
            mprfCompetFerias = CInt(fLeNumero(.Fields("prfCompetFerias").Value))
            mprfIdSelecao = fLeTexto(.Fields("prfIdSelecao").Value)
            ' Sem Status gravado a programação conta como confirmada
            mprfStatus = CShort(If(IsDBNull(.Fields("prfStatus").Value), 1, .Fields("prfStatus").Value))
            ' In the single-person read the LEFT JOIN can leave these matrícula columns null. They
            ' are passed through fLeNumero and fLeTexto like the other columns.
            mvarNroFilial = CShort(fLeNumero(.Fields("mteNroFilial").Value))
            mvarNroMatrExterno = CInt(fLeNumero(.Fields("mteNroMatrExterno").Value))
            mvarNomeExtenso = fLeTexto(.Fields("mteNomeExtenso").Value)
            mvarUltSituacao = fLeTexto(.Fields("mteUltSituacao").Value)
        End With
        mvarRetorno = 0
        Exit Sub

Err_MoveDados:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76FeriasProgramacao - Método: MoveDados")
        mvarRetorno = 2
    End Sub

    Private Sub sMoveDadosSel()
        On Error GoTo Err_MoveDados

        If mvarDsetSel Is Nothing OrElse mvarDsetSel.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        With mvarDsetSel
            ' The selection reads the person code from mteCodPessoa, since there is no
            ' PROGRAMACAO_FERIAS row yet.
            mprfCodPessoa = CInt(fLeNumero(.Fields("mteCodPessoa").Value))
            mvarNroFilial = CShort(fLeNumero(.Fields("mteNroFilial").Value))
            mvarNroMatrExterno = CInt(fLeNumero(.Fields("mteNroMatrExterno").Value))
            mvarNomeExtenso = fLeTexto(.Fields("mteNomeExtenso").Value)
            mvarUltSituacao = fLeTexto(.Fields("mteUltSituacao").Value)
            ' The candidate's current aquisitivo start lands in InicPerAquisitivo, which is the
            ' same field MontaSet, Exclui and the programação key use. Its end, the gozo data and
            ' Status keep their previous values.
            mprfInicPerAquisitivo = fLeData(.Fields("pffPerAquisitivo").Value)
        End With
        mvarRetorno = 0
        Exit Sub

Err_MoveDados:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76FeriasProgramacao - Método: MoveDadosSel")
        mvarRetorno = 2
    End Sub

    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarDset = Nothing
        mvarDsetSel = Nothing
        mvarTipoBanco = -1
        mvarRetorno = 1
        mprfInicPerAquisitivo = ""
        mprfFimPerAquisitivo = ""
        mprfInicUsofruicao = ""
        mprfFimUsofruicao = ""
        mprfDataPagamento = ""
        mprfDataRetorno = ""
        mprfIdSelecao = ""
        ' This matches the null-Status rule in sMoveDados, so a new object counts as confirmed.
        mprfStatus = 1
        ' Blank text here makes MontaSet and ExcluiColet use the session company.
        mvarCodEmpresa = ""
        mvarCodAgrupMatric = ""
        mvarCodLotacao = ""
        mvarNomeExtenso = ""
        mvarUltSituacao = ""
        mvarDtAdmissaoCol = ""
        mvarDtInicioPA = ""
        mvarTpContrato = ""
        mvarLotacI = ""
        mvarLotacF = ""
        mvarCargoI = ""
        mvarCargoF = ""
        mvarCodArea = ""
    End Sub

    ''' <summary>
    ''' The two cursor references are released, but the connection is left to whoever assigned BD.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        mvarDset = Nothing
        mvarDsetSel = Nothing
        GC.SuppressFinalize(Me)
    End Sub
End Class
