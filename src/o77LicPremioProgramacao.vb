' Reads, checks, saves and deletes rows of PROGRAMACAO_LIC_PREMIO for one person at a time, using
' an ADODB connection the caller supplies through BD. The plp-prefixed fields mirror the table's
' columns. Callers set them through properties, MontaSet or LeProximo fill them from the current
' row via sMoveDados, and Salva or Exclui write them back with SQL built by string concatenation.
' MontaSet, BuscaCompetencia and BuscaNroSeq share the single cursor mvarDset, and each one closes
' whatever cursor was open before it runs. Failures are routed to oErr.CR_TrataErros and reported
' in Retorno rather than raised. Set BD first and TotalSet after it, because the BD setter resets
' TotalSet to True.
Option Strict Off
Option Explicit On

Imports VBLibrary

Friend Class o77LicPremioProgramacao
	Implements System.IDisposable
	
	Private mvarCn As ADODB.Connection 'Conexão de banco de dados
    ''' <summary>
    ''' Whichever of MontaSet, BuscaCompetencia or BuscaNroSeq ran last owns this cursor, and
    ''' LeProximo advances whatever it holds. Class_Terminate_VB6 closes it.
    ''' </summary>
    Private mvarDset As ADODB.Recordset 'Resultset do objeto
    Private mvarRetorno As Short '0=OK;  1=Fim série;  2=Erro
	Private mvarTotalSet As Boolean 'Indica se o SET deverá carregar todas as condições
	''' <summary>
	''' Passed alongside every date to the oLib formatting helpers when SQL is built. Only the
	''' TipoBanco setter assigns it, so set it before any call that filters or saves by date.
	''' </summary>
	Private mvarTipoBanco As Short
	
	'Propriedades armazenadas na tabela
	Private mplpCodPessoa As Integer
	''' <summary>
	''' Dates are kept as text, and an empty string means no date. Together with mplpCodPessoa, this
	''' period start is the key Salva uses to choose between insert and update.
	''' </summary>
	Private mplpInicPerAquisitivo As String
	Private mplpFimPerAquisitivo As String
	''' <summary>
	''' A value of 0 means "not given": fVerifLicPremioCompet, MontaSet and the selects in Exclui
	''' then drop their plpNroSeq condition.
	''' </summary>
	Private mplpNroSeq As Short
	''' <summary>
	''' The usufruct, vacation-period and payment dates are optional. Salva writes null for any of
	''' them whose text fails IsDate6, and sMoveDados turns a null column back into an empty string.
	''' </summary>
	Private mplpInicUsofruicao As String
	Private mplpFimUsofruicao As String
	Private mplpAbonoPecuniario As Short
	Private mplpTipoLicenca As Short
	Private mplpCompetPagamento As Integer
	Private mplpNroDias As Short
	Private mplpCodEmpresa As String
	Private mplpNroFilial As Short
	Private mplpNroMatrExterno As Integer
	Private mplpCompetLP As Integer
	Private mplpSequencialLP As Integer
	''' <summary>
	''' When mplpNroSeq is 0, a positive mplpSituacao becomes the row filter instead, both in
	''' MontaSet's single mode and in Exclui.
	''' </summary>
	Private mplpStatus As Short
	Private mplpSituacao As Short
	Private mplpObservacao As String
	Private mplpInicPerAqsFerias As String
	Private mplpDataPagamento As String
	
	''' <summary>
	''' Filled only from mteNomeExtenso in MontaSet's join, and readable only through NomeExtenso.
	''' </summary>
	Private mvarNomePessoa As String
	''' <summary>
	''' Filters MontaSet only in TotalSet mode. The BD setter clears it back to empty.
	''' </summary>
	Private mvarCodLotacao As String 'local-copy
	''' <summary>
	''' Added to MontaSet's filter only in TotalSet mode and only when a person code above 0 is set,
	''' alongside mplpNroFilial.
	''' </summary>
	Private mvarCodAgrupMatr As String
	''' <summary>
	''' Filled by BuscaDados. It stays empty when the person has no PESSOA_FUNC row or the column is
	''' null.
	''' </summary>
	Private mvarDataAdmissao As String 'local-copy
	
	Private mvarCondicao As Short
	Private mvarDtAdmissao As String
	Private mvarCondicaoPA As Short
	Private mvarDtInicioPA As String
	
	Private mvarTpContrato As String
    Private mvarLotacI, mvarLotacF, mvarCargoI, mvarCargoF As String
    Private mvarUltSituacao As String
	Private mvarCodArea As String
    ''' <summary>
    ''' When True, Exclui still deletes rows but leaves PESSOA_FIS_FUNC.pffPerAquisitivoLP
    ''' unchanged.
    ''' </summary>
    Private mplpHistorico As Boolean
    Public WriteOnly Property Condicao As Short
        Set(ByVal Value As Short)
            mvarCondicao = Value
        End Set
    End Property
    Public WriteOnly Property CrgoI As String
        Set(ByVal value As String)
            mvarCargoI = value
        End Set
    End Property

    Public WriteOnly Property DtAdmissaoCol As String
        Set(ByVal value As String)
            mvarDtAdmissao = value
        End Set
    End Property

    Public WriteOnly Property DtInicioPA As String
        Set(ByVal value As String)
            mvarDtInicioPA = value
        End Set
    End Property

    ''' <summary>
    ''' Returns True when at least one row exists for the current person and CompetLP. The search is
    ''' narrowed by NroSeq when it is above 0, and by the period start when that text is a valid
    ''' date. The competence condition is always added, even when CompetLP is 0. Only EOF is tested,
    ''' so the ORDER BY does not affect the result. An error raised before that test leaves the
    ''' function at its default of False. Retorno is never changed here.
    ''' </summary>
    Public Function fVerifLicPremioCompet() As Boolean

        Dim DsetVerifLic As ADODB.Recordset
        Dim sSql As String
        On Error GoTo Trata_Erro

        sSql = "SELECT * FROM PROGRAMACAO_LIC_PREMIO"
        sSql = sSql & " WHERE plpCodPessoa=" & mplpCodPessoa
        sSql = sSql & " AND plpCompetLP=" & mplpCompetLP
        If mplpNroSeq > 0 Then
            sSql = sSql & " AND plpNroSeq=" & mplpNroSeq
        End If
        If VB6Methods.IsDate6(mplpInicPerAquisitivo) Then
            sSql = sSql & " AND plpInicPerAquisitivo = " & oLib.CR_FormatData(mplpInicPerAquisitivo, mvarTipoBanco)
        End If
        sSql = sSql & " ORDER BY plpNroSeq DESC"
        DsetVerifLic = mvarCn.Execute(sSql, , 0)

        If DsetVerifLic.EOF Then
            fVerifLicPremioCompet = False
        Else
            fVerifLicPremioCompet = True
        End If

Trata_Fim:

        If Not DsetVerifLic Is Nothing Then
            DsetVerifLic.Close()
        End If
        DsetVerifLic = Nothing
        Exit Function

Trata_Erro:
        Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Verifica Lic. Prêmio Competência")
        Resume Trata_Fim

    End Function

    ''' <summary>
    ''' Looks only at the person's most recent plpInicUsofruicao, since rows are sorted descending.
    ''' It returns True when pDtIniFruicao falls at most 60 days after that date. For example, a
    ''' latest start of 01/03 with pDtIniFruicao 20/04 gives 50 days and True, while 10/05 gives 70
    ''' days and False. A pDtIniFruicao before the latest start gives a negative difference and is
    ''' also True. A person with no rows gives False, and any error gives True.
    ''' </summary>
    Public Function fVerifLicPremio30Dias(ByVal pDtIniFruicao As DateTime) As Boolean
        Dim Dset As ADODB.Recordset
        Dim sSql As String

        On Error GoTo Trata_Erro

        sSql = "SELECT plpInicUsofruicao "
        fVerifLicPremio30Dias = False

        sSql = sSql & " FROM PROGRAMACAO_LIC_PREMIO"
        sSql = sSql & " WHERE plpCodPessoa=" & mplpCodPessoa
        sSql = sSql & " ORDER BY plpInicUsofruicao DESC"
        Dset = mvarCn.Execute(sSql, , 0)

        If Not Dset.EOF Then
            If VB6VariantMethods.DateDiff6("d", Dset.Fields.Item("plpInicUsofruicao").Value, pDtIniFruicao, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) <= 60 Then
                fVerifLicPremio30Dias = True
            End If
        End If

Trata_Fim:
        If Not Dset Is Nothing Then
            Dset.Close()
        End If
        Dset = Nothing
        Exit Function

Trata_Erro:
        Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Verifica Lic. Prêmio Competência")
        fVerifLicPremio30Dias = True
        Resume Trata_Fim

    End Function

    Public WriteOnly Property LotacI As String
        Set(ByVal Value As String)
            mvarLotacI = Value
        End Set
    End Property

    Public WriteOnly Property LotacF As String
        Set(ByVal Value As String)
            mvarLotacF = Value
        End Set
    End Property

    Public WriteOnly Property CrgoF As Short
        Set(ByVal Value As Short)
            mvarCargoF = Value
        End Set
    End Property

    Public WriteOnly Property CondicaoPA As Short
        Set(ByVal Value As Short)
            mvarCondicaoPA = Value
        End Set
    End Property

    Public WriteOnly Property CargoF As String
        Set(ByVal Value As String)
            mvarCargoF = Value
        End Set
    End Property

    Public WriteOnly Property CargoI As String
        Set(ByVal Value As String)
            mvarCargoI = Value
        End Set
    End Property

    ''' <summary>
    ''' Appears in the WHERE of every query in this class. Only MontaSet in TotalSet mode treats 0
    ''' as "no person filter"; every other routine compares against the value as given.
    ''' </summary>
    Public Property CodPessoa As Integer
        Get
            CodPessoa = mplpCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mplpCodPessoa = Value
        End Set
    End Property

    Public Property Historico As Boolean
        Get
            Historico = mplpHistorico
        End Get
        Set(ByVal Value As Boolean)
            mplpHistorico = Value
        End Set
    End Property


    ''' <summary>
    ''' BuscaCompetencia refuses to query when this is empty. Salva and Exclui format it into their
    ''' SQL whatever it holds.
    ''' </summary>
    Public Property InicPerAquisitivo As String
        Get
            InicPerAquisitivo = mplpInicPerAquisitivo
        End Get
        Set(ByVal Value As String)
            mplpInicPerAquisitivo = Value
        End Set
    End Property

    Public Property FimPerAquisitivo As String
        Get
            FimPerAquisitivo = mplpFimPerAquisitivo
        End Get
        Set(ByVal Value As String)
            mplpFimPerAquisitivo = Value
        End Set
    End Property

    Public Property NroSeq As Short
        Get
            NroSeq = mplpNroSeq
        End Get
        Set(ByVal Value As Short)
            mplpNroSeq = Value
        End Set
    End Property

    Public Property DataPagamento As String
        Get
            DataPagamento = mplpDataPagamento
        End Get
        Set(ByVal Value As String)
            mplpDataPagamento = Value
        End Set
    End Property

    Public Property InicUsofruicao As String
        Get
            InicUsofruicao = mplpInicUsofruicao
        End Get
        Set(ByVal Value As String)
            mplpInicUsofruicao = Value
        End Set
    End Property

    Public Property FimUsofruicao As String
        Get
            FimUsofruicao = mplpFimUsofruicao
        End Get
        Set(ByVal Value As String)
            mplpFimUsofruicao = Value
        End Set
    End Property

    Public Property AbonoPecuniario As Short
        Get
            AbonoPecuniario = mplpAbonoPecuniario
        End Get
        Set(ByVal Value As Short)
            mplpAbonoPecuniario = Value
        End Set
    End Property

    Public Property TipoLicenca As Short
        Get
            TipoLicenca = mplpTipoLicenca
        End Get
        Set(ByVal Value As Short)
            mplpTipoLicenca = Value
        End Set
    End Property

    Public Property CompetPagamento As Integer
        Get
            CompetPagamento = mplpCompetPagamento
        End Get
        Set(ByVal Value As Integer)
            mplpCompetPagamento = Value
        End Set
    End Property

    Public Property NroDias As Short
        Get
            NroDias = mplpNroDias
        End Get
        Set(ByVal Value As Short)
            mplpNroDias = Value
        End Set
    End Property

    Public Property CodEmpresa As String
        Get
            CodEmpresa = mplpCodEmpresa
        End Get
        Set(ByVal Value As String)
            mplpCodEmpresa = Value
        End Set
    End Property

    Public Property NroFilial As Short
        Get
            NroFilial = mplpNroFilial
        End Get
        Set(ByVal Value As Short)
            mplpNroFilial = Value
        End Set
    End Property

    Public Property NroMatrExterno As Integer
        Get
            NroMatrExterno = mplpNroMatrExterno
        End Get
        Set(ByVal Value As Integer)
            mplpNroMatrExterno = Value
        End Set
    End Property

    ''' <summary>
    ''' In MontaSet a value of 0 drops the competence filter. In Exclui, 0 switches the search to
    ''' the InicPerAquisitivo–FimPerAquisitivo range, and Exclui may overwrite it with the
    ''' competence it finds.
    ''' </summary>
    Public Property CompetLP As Integer
        Get
            CompetLP = mplpCompetLP
        End Get
        Set(ByVal Value As Integer)
            mplpCompetLP = Value
        End Set
    End Property

    Public Property SequencialLP As Integer
        Get
            SequencialLP = mplpSequencialLP
        End Get
        Set(ByVal Value As Integer)
            mplpSequencialLP = Value
        End Set
    End Property

    Public Property Status As Short
        Get
            Status = mplpStatus
        End Get
        Set(ByVal Value As Short)
            mplpStatus = Value
        End Set
    End Property

    Public Property Situacao As Short
        Get
            Situacao = mplpSituacao
        End Get
        Set(ByVal Value As Short)
            mplpSituacao = Value
        End Set
    End Property

    Public Property Observacao As String
        Get
            Observacao = mplpObservacao
        End Get
        Set(ByVal Value As String)
            mplpObservacao = Value
        End Set
    End Property

    Public Property InicPerAqsFerias As String
        Get
            InicPerAqsFerias = mplpInicPerAqsFerias
        End Get
        Set(ByVal Value As String)
            mplpInicPerAqsFerias = Value
        End Set
    End Property

    Public ReadOnly Property NomeExtenso As String
        Get
            NomeExtenso = mvarNomePessoa
        End Get
    End Property

    Public Property CodLotacao As String
        Get
            CodLotacao = mvarCodLotacao
        End Get
        Set(ByVal Value As String)
            mvarCodLotacao = Value
        End Set
    End Property

    Public WriteOnly Property CodAgrupMatric As String
        Set(ByVal Value As String)
            mvarCodAgrupMatr = Value
        End Set
    End Property

    Public ReadOnly Property DataAdmissao As String
        Get
            DataAdmissao = mvarDataAdmissao
        End Get
    End Property

    Public Property CodArea As String
        Get
            CodArea = mvarCodArea
        End Get
        Set(ByVal Value As String)
            mvarCodArea = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning the connection also turns TotalSet back on and clears CodLotacao, so configure
    ''' those afterwards. The class only holds this reference and never opens or closes the
    ''' connection.
    ''' </summary>
    Public Property BD As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value

            mvarTotalSet = True
            mvarCodLotacao = ""
        End Set
    End Property

    ''' <summary>
    ''' 0 means success, 1 means MontaSet found nothing or LeProximo passed the last row, and 2
    ''' means an error or a missing connection. BuscaCompetencia and BuscaNroSeq set 2 on failure
    ''' but do not reset it on success. The fVerif functions and BuscaDados never touch it.
    ''' </summary>
    Public ReadOnly Property Retorno As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property

    ''' <summary>
    ''' True, the default after BD, makes MontaSet load a list using lower-bound filters. False
    ''' loads rows matching exactly the given person and keys.
    ''' </summary>
    Public WriteOnly Property TotalSet As Boolean
        Set(ByVal Value As Boolean)
            mvarTotalSet = Value
        End Set
    End Property

    Public WriteOnly Property TipoBanco As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property

    ''' <summary>
    ''' Joins the programming rows to the person's external registration, PESSOA_FUNC and
    ''' PESSOA_PESS rows for the company in CodEmpresa, excluding candidates. It appends the
    ''' restriction filter and opens the result into mvarDset. If a row comes back, sMoveDados
    ''' copies it into the fields and sets Retorno to 0. Callers then call LeProximo until Retorno
    ''' is no longer 0.
    ''' </summary>
    Public Sub MontaSet()
        Dim Sql As String
        Dim Filtro As String

        Sql = ""
        Filtro = ""

        ' This check runs before the error handler is armed. A missing connection therefore shows
        ' a message box and sets Retorno to 2 without going through oErr.
        If mvarCn Is Nothing Then
            VB6Methods.MsgBox6("oProgLP:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If

        On Error GoTo Trata_Erro

        ' Closing the previous cursor first lets the same object call MontaSet again with new
        ' filters.
        If Not mvarDset Is Nothing Then
            mvarDset.Close()
            mvarDset = Nothing
        End If

        'Garante estas condições
        Sql = "SELECT PROGRAMACAO_LIC_PREMIO.*,mteNomeExtenso"
        Sql = Sql & " FROM PROGRAMACAO_LIC_PREMIO, MATRICULA_EXTERNA, PESSOA_FUNC, PESSOA_PESS "
        ' Doubling single quotes keeps a quote in the company code inside the SQL literal. The
        ' same is done for lotação, grouping and Observacao.
        Sql = Sql & " WHERE mteCodEmpresa='" & Replace(mplpCodEmpresa, "'", "''") & "'"
        Sql = Sql & " AND mteCandidato=0" 'somente colaboradores
        Sql = Sql & " AND mteCodPessoa=plpCodPessoa"
        Sql = Sql & " AND mteCodPessoa=pfuCodPessoa"
        Sql = Sql & " AND mteCodPessoa=pesCodPessoa"
        ' The returned text is appended directly after the last condition. To keep the statement
        ' valid, it has to be empty or begin with its own operator.
        Filtro = CR77Lib.CR_GetSqlAplRestricao(CR77LibLogin.HSIS.CodEmpresa, "mteNroFilial", "pfuCodLotacao", oModObj.CR_TipoRestricao)
        Sql = Sql & Filtro

        'Outras condições
        If mvarTotalSet Then
            'Carrega varias matrículas
            If mplpCodPessoa > 0 Then
                Sql = Sql & " AND plpCodPessoa=" & mplpCodPessoa
            End If
            If mvarCodLotacao <> "" Then
                Sql = Sql & " AND pfuCodLotacao='" & Replace(mvarCodLotacao, "'", "''") & "'"
            End If

            ' In list mode, competence and sequence are lower bounds. A CompetLP of N returns rows
            ' whose plpCompetLP is N or higher, and likewise for NroSeq.
            If mplpCompetLP > 0 Then
                Sql = Sql & " AND plpCompetLP >=" & mplpCompetLP
            End If

            If mplpNroSeq > 0 Then
                Sql = Sql & " AND plpNroSeq >=" & mplpNroSeq
            End If

            ' Branch and registration-group conditions are applied only when one person is
            ' requested. Until CodAgrupMatric is set, the grouping compares against an empty
            ' string.
            If mplpCodPessoa > 0 Then
                Sql = Sql & " AND mteNroFilial=" & mplpNroFilial
                Sql = Sql & " AND mteCodAgrupMatr='" & Replace(mvarCodAgrupMatr, "'", "''") & "'"
            End If
            Sql = Sql & " ORDER BY plpCompetLP ASC, plpCodPessoa ASC, plpInicPerAquisitivo ASC"
        Else
            'Carrega uma única matricula
            Sql = Sql & " AND plpCodPessoa=" & mplpCodPessoa
            ' In single mode the person condition is always present, even for CodPessoa 0. The
            ' remaining keys are exact matches, each skipped when it is 0 or empty.
            If mplpCompetLP > 0 Then
                Sql = Sql & " AND plpCompetLP =" & mplpCompetLP
            End If
            If mplpSituacao > 0 Then
                Sql = Sql & " AND plpSituacao =" & mplpSituacao
            End If
            If mplpNroSeq > 0 Then
                Sql = Sql & " AND plpNroSeq =" & mplpNroSeq
            End If
            If mplpInicPerAquisitivo <> "" Then
                Sql = Sql & " AND plpInicPerAquisitivo=" & oLib.CR_FormatData(mplpInicPerAquisitivo, mvarTipoBanco)
            End If
        End If

        mvarDset = mvarCn.Execute(Sql, , 0)

        ' On EOF the empty cursor stays in mvarDset, so a following LeProximo also reports 1. The
        ' fields keep their previous values.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        Else
            Call sMoveDados()
        End If

        Exit Sub

Trata_Erro:
        ' Retorno becomes 2, and the fields may hold a mix of old values and values from a partly
        ' read row.
        Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Returns plpCompetLP from the first row found for the person and period start, and passes
    ''' that row's plpNroSeq back through pNroSeq. With no row it returns 0 and leaves pNroSeq
    ''' unchanged. The query has no ORDER BY, so when several rows match, the database decides which
    ''' one comes first. This replaces mvarDset, so MontaSet must run again before LeProximo is
    ''' used.
    ''' </summary>
    Public Function BuscaCompetencia(Optional ByRef pNroSeq As Short = 0) As Integer
        Dim sSql As String

        sSql = ""

        If mvarCn Is Nothing Then
            VB6Methods.MsgBox6("oProgLP:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: BuscaCompetencia")
            mvarRetorno = 2
            Exit Function
        End If

        BuscaCompetencia = 0

        On Error GoTo Trata_Erro

        If Not mvarDset Is Nothing Then
            mvarDset.Close()
            mvarDset = Nothing
        End If

        sSql = "SELECT plpCompetLP, plpNroSeq "
        sSql = sSql & " FROM PROGRAMACAO_LIC_PREMIO "
        sSql = sSql & " WHERE plpCodPessoa=" & mplpCodPessoa

        ' By this point the old cursor is already closed. An empty period start therefore leaves
        ' mvarDset as Nothing, returns 0 and leaves Retorno unchanged.
        If mplpInicPerAquisitivo = "" Then
            VB6Methods.MsgBox6("Período aquisitivo não informado!", MsgBoxStyle.Critical, "Aviso")
            Exit Function
        Else
            sSql = sSql & " AND plpInicPerAquisitivo=" & oLib.CR_FormatData(mplpInicPerAquisitivo, mvarTipoBanco)
        End If

        mvarDset = mvarCn.Execute(sSql, , 0)

        If mvarDset.EOF Then
            BuscaCompetencia = 0
        Else
            BuscaCompetencia = mvarDset.Fields("plpCompetLP").Value
            pNroSeq = Val(mvarDset.Fields("plpNroSeq").Value)
        End If

        Exit Function

Trata_Erro:
        Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: BuscaCompetencia")
        mvarRetorno = 2
    End Function

    ''' <summary>
    ''' Returns the highest plpNroSeq among the person's rows for pCompetLP, because rows are sorted
    ''' descending and only the first is read. For example, sequences 1, 2 and 3 give 3. It returns
    ''' 0 when there is no row, and also when pCompetLP is 0 or less, after showing a message. Like
    ''' BuscaCompetencia, it replaces mvarDset.
    ''' </summary>
    Public Function BuscaNroSeq(ByVal pCompetLP As Integer) As Integer
        Dim sSql As String

        sSql = ""

        If mvarCn Is Nothing Then
            VB6Methods.MsgBox6("oProgLP:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: BuscaNroSeq")
            mvarRetorno = 2
            Exit Function
        End If

        BuscaNroSeq = 0

        On Error GoTo Trata_Erro

        If Not mvarDset Is Nothing Then
            mvarDset.Close()
            mvarDset = Nothing
        End If

        sSql = "SELECT plpNroSeq "
        sSql = sSql & " FROM PROGRAMACAO_LIC_PREMIO "
        sSql = sSql & " WHERE plpCodPessoa=" & mplpCodPessoa

        If pCompetLP <= 0 Then
            VB6Methods.MsgBox6("Competência não informada!", MsgBoxStyle.Critical, "Aviso")
            Exit Function
        Else
            sSql = sSql & " AND plpCompetLP=" & pCompetLP
        End If
        sSql = sSql & " ORDER BY plpNroSeq DESC"
        mvarDset = mvarCn.Execute(sSql, , 0)

        If mvarDset.EOF Then
            BuscaNroSeq = 0
        Else
            BuscaNroSeq = mvarDset.Fields("plpNroSeq").Value
        End If

        Exit Function

Trata_Erro:
        Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: BuscaNroSeq")
        mvarRetorno = 2
    End Function

    ''' <summary>
    ''' Fills DataAdmissao with the person's PESSOA_FUNC contract start date. The field is cleared
    ''' first, so a missing row or an error leaves it empty rather than stale. It uses its own
    ''' recordset, so mvarDset and Retorno are untouched. There is no connection check; with BD
    ''' unset, Execute fails and the error goes to oErr.
    ''' </summary>
    Public Sub BuscaDados()
        Dim Dset As ADODB.Recordset
        Dim sSql As String

        On Error GoTo Trata_Erro

        sSql = "SELECT pfuDtInicioContrato"
        mvarDataAdmissao = ""

        sSql = sSql & " FROM PESSOA_FUNC "
        sSql = sSql & " WHERE pfuCodPessoa=" & mplpCodPessoa
        Dset = mvarCn.Execute(sSql, , 0)

        If Not Dset.EOF Then
            ' Concatenating with "" turns a null column into an empty string instead of raising.
            mvarDataAdmissao = "" & Dset.Fields.Item("pfuDtInicioContrato").Value
        End If

Trata_Fim:
        If Not Dset Is Nothing Then
            Dset.Close()
        End If
        Dset = Nothing
        Exit Sub

Trata_Erro:
        Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: BuscaDados")
        Resume Trata_Fim

    End Sub

    ''' <summary>
    ''' Writes the current fields to PROGRAMACAO_LIC_PREMIO. It inserts when no row exists for the
    ''' person and period start, and updates otherwise. Retorno is 0 after the write and 2 on error,
    ''' and the error text then includes the SQL that failed. The recordset opened for the existence
    ''' check is closed at Trata_Fim on both paths.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)
        Dim Dset As ADODB.Recordset
        Dim Sql As String
        Dim sModo As Short

        Sql = ""

        On Error GoTo Trata_Erro

        Sql = "SELECT * FROM PROGRAMACAO_LIC_PREMIO"
        Sql = Sql & " WHERE plpCodPessoa=" & mplpCodPessoa
        Sql = Sql & " AND plpInicPerAquisitivo=" & oLib.CR_FormatData(mplpInicPerAquisitivo, mvarTipoBanco)
        Dset = mvarCn.Execute(Sql, , 0)

        'Verifica se existe esta solicitação
        If Dset.EOF Then
            sModo = 1 'inclui
        Else
            sModo = 0 'atualiza
        End If

        If sModo = 1 Then
            Sql = "INSERT INTO PROGRAMACAO_LIC_PREMIO"
            Sql = Sql & "(plpCodPessoa,plpInicPerAquisitivo,plpFimPerAquisitivo,"
            Sql = Sql & "plpNroSeq, plpInicUsofruicao,plpFimUsofruicao,plpAbonoPecuniario,"
            Sql = Sql & "plpTipoLicenca,plpCompetPagamento,plpNroDias,plpCodEmpresa,"
            Sql = Sql & "plpNroFilial,plpNroMatrExterno,"
            Sql = Sql & "plpCompetLP,plpStatus,plpSituacao, plpObservacao, plpInicPerAqsFerias, plpDataPagamento "
            Sql = Sql & ") VALUES ("
            Sql = Sql & mplpCodPessoa & ","
            Sql = Sql & oLib.CR_FormatDataEdit(mplpInicPerAquisitivo, mvarTipoBanco, "") & ","
            Sql = Sql & oLib.CR_FormatDataEdit(mplpFimPerAquisitivo, mvarTipoBanco, "") & ","
            Sql = Sql & mplpNroSeq & ","
            ' Optional dates that are not valid date text are sent as null. The period start and
            ' end are always passed to the formatter, whatever they hold.
            If VB6Methods.IsDate6(mplpInicUsofruicao) Then
                Sql = Sql & oLib.CR_FormatDataEdit(mplpInicUsofruicao, mvarTipoBanco, "") & ","
            Else
                Sql = Sql & "null,"
            End If
            If VB6Methods.IsDate6(mplpFimUsofruicao) Then
                Sql = Sql & oLib.CR_FormatDataEdit(mplpFimUsofruicao, mvarTipoBanco, "") & ","
            Else
                Sql = Sql & "null,"
            End If
            Sql = Sql & mplpAbonoPecuniario & ","
            Sql = Sql & mplpTipoLicenca & ","
            Sql = Sql & mplpCompetPagamento & ","
            Sql = Sql & mplpNroDias & ","

            Sql = Sql & "'" & Replace(mplpCodEmpresa, "'", "''") & "',"
            Sql = Sql & mplpNroFilial & ","
            Sql = Sql & mplpNroMatrExterno & ","
            Sql = Sql & mplpCompetLP & ","
            Sql = Sql & mplpStatus & ","
            Sql = Sql & mplpSituacao & ","
            Sql = Sql & "'" & Replace(mplpObservacao, "'", "''") & "',"
            If VB6Methods.IsDate6(mplpInicPerAqsFerias) Then
                Sql = Sql & oLib.CR_FormatDataEdit(mplpInicPerAqsFerias, mvarTipoBanco, "") & ","
            Else
                Sql = Sql & "null,"
            End If
            If VB6Methods.IsDate6(mplpDataPagamento) Then
                Sql = Sql & oLib.CR_FormatDataEdit(mplpDataPagamento, mvarTipoBanco, "")
            Else
                Sql = Sql & "null"
            End If

            Sql = Sql & ")"

        Else
            ' The person, period start and NroSeq identify the row and are never changed by the
            ' update. All other columns are overwritten from the fields, including nulls for
            ' invalid optional dates.
            Sql = "UPDATE PROGRAMACAO_LIC_PREMIO "
            Sql = Sql & "SET plpFimPerAquisitivo=" & oLib.CR_FormatDataEdit(mplpFimPerAquisitivo, mvarTipoBanco, "") & ","
            If VB6Methods.IsDate6(mplpInicUsofruicao) Then
                Sql = Sql & "plpInicUsofruicao=" & oLib.CR_FormatDataEdit(mplpInicUsofruicao, mvarTipoBanco, "") & ","
            Else
                Sql = Sql & "plpInicUsofruicao=null,"
            End If
            If VB6Methods.IsDate6(mplpFimUsofruicao) Then
                Sql = Sql & "plpFimUsofruicao=" & oLib.CR_FormatDataEdit(mplpFimUsofruicao, mvarTipoBanco, "") & ","
            Else
                Sql = Sql & "plpFimUsofruicao=null,"
            End If
            Sql = Sql & "plpAbonoPecuniario=" & mplpAbonoPecuniario & ","
            Sql = Sql & "plpTipoLicenca=" & mplpTipoLicenca & ","
            Sql = Sql & "plpCompetPagamento=" & mplpCompetPagamento & ","
            Sql = Sql & "plpNroDias=" & mplpNroDias & ","
            Sql = Sql & "plpCodEmpresa='" & Replace(mplpCodEmpresa, "'", "''") & "',"
            Sql = Sql & "plpNroFilial=" & mplpNroFilial & ","
            Sql = Sql & "plpNroMatrExterno=" & mplpNroMatrExterno & ","
            Sql = Sql & "plpCompetLP=" & mplpCompetLP & ","
            Sql = Sql & "plpStatus = " & mplpStatus & ","
            Sql = Sql & "plpSituacao = " & mplpSituacao & ","
            Sql = Sql & "plpObservacao = '" & Replace(mplpObservacao, "'", "''") & "',"
            If VB6Methods.IsDate6(mplpInicPerAqsFerias) Then
                Sql = Sql & "plpInicPerAqsFerias=" & oLib.CR_FormatDataEdit(mplpInicPerAqsFerias, mvarTipoBanco, "") & ","
            Else
                Sql = Sql & "plpInicPerAqsFerias=null, "
            End If
            If VB6Methods.IsDate6(mplpDataPagamento) Then
                Sql = Sql & "plpDataPagamento=" & oLib.CR_FormatDataEdit(mplpDataPagamento, mvarTipoBanco, "")
            Else
                Sql = Sql & "plpDataPagamento=null"
            End If
            ' The update also requires plpNroSeq to match. The fields must therefore still hold
            ' the stored row's sequence, usually as loaded by MontaSet, or no row changes while
            ' Retorno is still set to 0.
            Sql = Sql & " WHERE plpCodPessoa=" & mplpCodPessoa
            Sql = Sql & " AND plpInicPerAquisitivo=" & oLib.CR_FormatData(mplpInicPerAquisitivo, mvarTipoBanco)
            Sql = Sql & " AND plpNroSeq = " & mplpNroSeq

        End If

        mvarCn.Execute(Sql)

        mvarRetorno = 0

Trata_Fim:
        If Not Dset Is Nothing Then
            Dset.Close()
        End If
        Dset = Nothing
        Exit Sub

Trata_Erro:
        Call oErr.CR_TrataErros(Err.Number, Err.Description & "  Sql.: " & Sql, 0, "Método: Salva")
        mvarRetorno = 2
        Resume Trata_Fim
        Resume

    End Sub

    ''' <summary>
    ''' Copies the current mvarDset row into the fields, turning nulls into 0 or an empty string,
    ''' then sets Retorno to 0. With no cursor, or at EOF, it sets Retorno to 1 and changes nothing.
    ''' For NroDias, Status and Situacao, "0" is joined to the value and implicitly converted back:
    ''' 7 becomes "07" and then 7, and null becomes "0" and then 0. Only MontaSet's query returns
    ''' every column read here, including mteNomeExtenso. The numbered labels feed Erl for the error
    ''' message.
    ''' </summary>
    Private Sub sMoveDados()
        On Error GoTo Trata_Erro_MoveDados

10:     If mvarDset Is Nothing Then
20:         mvarRetorno = 1
30:         Exit Sub
        End If

50:     If mvarDset.EOF Then
60:         mvarRetorno = 1
70:         Exit Sub
        End If

90:     mvarNomePessoa = mvarDset.Fields("mteNomeExtenso").Value

100:    If IsDBNull(mvarDset.Fields("plpCodPessoa").Value) Then
110:        mplpCodPessoa = 0
120:    Else
130:        mplpCodPessoa = mvarDset.Fields("plpCodPessoa").Value
140:    End If

150:    If IsDBNull(mvarDset.Fields("plpInicPerAquisitivo").Value) Then
160:        mplpInicPerAquisitivo = ""
170:    Else
180:        mplpInicPerAquisitivo = mvarDset.Fields("plpInicPerAquisitivo").Value
190:    End If

200:    If IsDBNull(mvarDset.Fields("plpFimPerAquisitivo").Value) Then
210:        mplpFimPerAquisitivo = ""
220:    Else
230:        mplpFimPerAquisitivo = mvarDset.Fields("plpFimPerAquisitivo").Value
240:    End If
241:    If IsDBNull(mvarDset.Fields("plpNroSeq").Value) Then
242:        mplpNroSeq = 0
243:    Else
244:        mplpNroSeq = mvarDset.Fields("plpNroSeq").Value
245:    End If
250:    If IsDBNull(mvarDset.Fields("plpInicUsofruicao").Value) Then
260:        mplpInicUsofruicao = ""
270:    Else
280:        mplpInicUsofruicao = mvarDset.Fields("plpInicUsofruicao").Value
290:    End If

300:    If IsDBNull(mvarDset.Fields("plpFimUsofruicao").Value) Then
310:        mplpFimUsofruicao = ""
320:    Else
330:        mplpFimUsofruicao = mvarDset.Fields("plpFimUsofruicao").Value
340:    End If

350:    If IsDBNull(mvarDset.Fields("plpAbonoPecuniario").Value) Then
360:        mplpAbonoPecuniario = 0
370:    Else
380:        mplpAbonoPecuniario = mvarDset.Fields("plpAbonoPecuniario").Value
390:    End If

400:    If IsDBNull(mvarDset.Fields("plpTipoLicenca").Value) Then
410:        mplpTipoLicenca = 0
420:    Else
430:        mplpTipoLicenca = mvarDset.Fields("plpTipoLicenca").Value
440:    End If

450:    If IsDBNull(mvarDset.Fields("plpCompetPagamento").Value) Then
460:        mplpCompetPagamento = 0
470:    Else
480:        mplpCompetPagamento = mvarDset.Fields("plpCompetPagamento").Value
490:    End If

500:    If IsDBNull(mvarDset.Fields("plpNroDias").Value) Then
510:        mplpNroDias = 0
520:    Else
530:        mplpNroDias = 0 & mvarDset.Fields("plpNroDias").Value
540:    End If

550:    If IsDBNull(mvarDset.Fields("plpCodEmpresa").Value) Then
560:        mplpCodEmpresa = ""
570:    Else
580:        mplpCodEmpresa = mvarDset.Fields("plpCodEmpresa").Value
590:    End If

600:    If IsDBNull(mvarDset.Fields("plpNroFilial").Value) Then
610:        mplpNroFilial = 0
620:    Else
630:        mplpNroFilial = mvarDset.Fields("plpNroFilial").Value
640:    End If

650:    If IsDBNull(mvarDset.Fields("plpNroMatrExterno").Value) Then
660:        mplpNroMatrExterno = 0
670:    Else
680:        mplpNroMatrExterno = mvarDset.Fields("plpNroMatrExterno").Value
690:    End If

700:    If IsDBNull(mvarDset.Fields("plpCompetLP").Value) Then
710:        mplpCompetLP = 0
720:    Else
730:        mplpCompetLP = mvarDset.Fields("plpCompetLP").Value
740:    End If

750:
760:    mplpStatus = 0 & mvarDset.Fields("plpStatus").Value
770:    mplpSituacao = 0 & mvarDset.Fields("plpSituacao").Value

780:
790:    mplpObservacao = "" & mvarDset.Fields("plpObservacao").Value

800:
810:    If IsDBNull(mvarDset.Fields("plpInicPerAqsFerias").Value) Then
820:        mplpInicPerAqsFerias = ""
830:    Else
840:        mplpInicPerAqsFerias = mvarDset.Fields("plpInicPerAqsFerias").Value
850:    End If
851:    If IsDBNull(mvarDset.Fields("plpDataPagamento").Value) Then
852:        mplpDataPagamento = ""
853:    Else
854:        mplpDataPagamento = mvarDset.Fields("plpDataPagamento").Value
855:    End If

860:
870:    mvarRetorno = 0
880:    Exit Sub

Trata_Erro_MoveDados:
        ' Erl reports the last numbered label passed. Fields assigned before the failing label
        ' already hold the new row's values.
        Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados - Linha: " & Erl())
        mvarRetorno = 2
    End Sub

    Public WriteOnly Property TpContrato As String
        Set(ByVal Value As String)
            mvarTpContrato = Value
        End Set
    End Property

    Public ReadOnly Property UltSituacao As String
        Get
            UltSituacao = mvarUltSituacao
        End Get
    End Property

    ''' <summary>
    ''' Deletes the person's programming rows selected by NroSeq (or Situacao) and by CompetLP, or
    ''' by the InicPerAquisitivo–FimPerAquisitivo range when CompetLP is 0. It also deletes their
    ''' HIST_LIC_PREMIO_GOZO entries. It then recomputes PESSOA_FIS_FUNC.pffPerAquisitivoLP from the
    ''' history that remains. If the first select finds nothing, nothing is deleted and Retorno is
    ''' still set to 0.
    ''' </summary>
    Public Sub Exclui()
        Dim Dset As ADODB.Recordset
        Dim Dset_Hist As ADODB.Recordset
        Dim Sql As String
        Dim sInicPerAqts As String = ""
        Dim sInicPerAqs As String = ""
        Dim iDif As Short
        Dim iTempo As Short
        Dim sPerAqsInfo As String = ""

        Sql = ""

        On Error GoTo Trata_Erro

        sInicPerAqs = ""
        Sql = "SELECT * FROM PROGRAMACAO_LIC_PREMIO"
        Sql = Sql & " WHERE plpCodPessoa=" & mplpCodPessoa
        If mplpNroSeq > 0 Then
            Sql = Sql & " AND plpNroSeq = " & mplpNroSeq
        ElseIf mplpSituacao > 0 Then
            Sql = Sql & " AND plpSituacao = " & mplpSituacao
        End If
        If mplpCompetLP > 0 Then
            Sql = Sql & " AND plpCompetLP = " & mplpCompetLP
        Else
            Sql = Sql & " AND plpInicPerAquisitivo >=" & oLib.CR_FormatData(mplpInicPerAquisitivo, mvarTipoBanco)
            Sql = Sql & " AND plpInicPerAquisitivo <=" & oLib.CR_FormatData(mplpFimPerAquisitivo, mvarTipoBanco)
        End If
        Sql = Sql & " ORDER BY plpInicPerAquisitivo DESC "
        Dset = mvarCn.Execute(Sql, , 0)

        If Not Dset.EOF Then
            ' With CompetLP 0, the row with the latest period start supplies the competence. The
            ' history loop and the delete then filter by that competence instead of by the date
            ' range, and the field keeps the adopted value after the call.
            If mplpCompetLP = 0 Then
                mplpCompetLP = Dset.Fields("plpCompetLP").Value
            End If
            Sql = "SELECT * FROM PROGRAMACAO_LIC_PREMIO"
            Sql = Sql & " WHERE plpCodPessoa=" & mplpCodPessoa
            If mplpNroSeq > 0 Then
                Sql = Sql & " AND plpNroSeq = " & mplpNroSeq
            ElseIf mplpSituacao > 0 Then
                Sql = Sql & " AND plpSituacao = " & mplpSituacao
            End If
            If mplpCompetLP > 0 Then
                Sql = Sql & " AND plpCompetLP = " & mplpCompetLP
            Else
                Sql = Sql & " AND plpInicPerAquisitivo >=" & oLib.CR_FormatData(mplpInicPerAquisitivo, mvarTipoBanco)
                Sql = Sql & " AND plpInicPerAquisitivo <=" & oLib.CR_FormatData(mplpFimPerAquisitivo, mvarTipoBanco)
            End If
            Sql = Sql & " ORDER BY plpInicPerAquisitivo DESC "
            Dset_Hist = mvarCn.Execute(Sql, , 0)
            ' Each selected row's history is deleted by person, sequence and period start. Rows
            ' arrive in descending order, so after the loop sInicPerAqs holds the earliest period
            ' start among them.
            While Not Dset_Hist.EOF
                Sql = "DELETE FROM HIST_LIC_PREMIO_GOZO"
                Sql = Sql & " WHERE hlgCodPessoa = " & mplpCodPessoa
                Sql = Sql & " AND hlgNroSeq = " & Dset_Hist.Fields("plpNroSeq").Value
                Sql = Sql & " AND hlgInicPerAquisitivo = " & oLib.CR_FormatData(Dset_Hist.Fields("plpInicPerAquisitivo").Value, mvarTipoBanco)
                mvarCn.Execute(Sql)
                sInicPerAqs = "" & Dset_Hist.Fields("plpInicPerAquisitivo").Value

                Dset_Hist.MoveNext()
            End While
            Dset_Hist.Close()
            Dset_Hist = Nothing
            ' Reached with an empty value only when the second select returned nothing. The value
            ' then comes from the first select's top row, which has the latest period start.
            If Not Dset.EOF And sInicPerAqs = "" Then
                sInicPerAqs = "" & Dset.Fields("plpInicPerAquisitivo").Value
            End If

            ' Because the period is cleared here (and put back once the SQL is built, for the
            ' fallback below and the caller), the delete always filters by plpCompetLP,
            ' together with the person and plpNroSeq as currently set, or plpSituacao when NroSeq
            ' is 0 and Situacao is set. Otherwise plpNroSeq is part of that filter even when it is 0.
            sPerAqsInfo = mplpInicPerAquisitivo
            mplpInicPerAquisitivo = ""
            Sql = "DELETE FROM PROGRAMACAO_LIC_PREMIO"
            Sql = Sql & " WHERE plpCodPessoa=" & mplpCodPessoa
            If mplpNroSeq > 0 Or mplpSituacao <= 0 Then
                Sql = Sql & " AND plpNroSeq = " & mplpNroSeq
            Else
                Sql = Sql & " AND plpSituacao = " & mplpSituacao
            End If
            If Trim(mplpInicPerAquisitivo) = "" Or mplpCompetLP > 0 Then
                Sql = Sql & " AND plpCompetLP = " & mplpCompetLP
            Else
                Sql = Sql & " AND plpInicPerAquisitivo >=" & oLib.CR_FormatData(mplpInicPerAquisitivo, mvarTipoBanco)
                Sql = Sql & " AND plpInicPerAquisitivo <=" & oLib.CR_FormatData(sInicPerAqs, mvarTipoBanco)
            End If
            mplpInicPerAquisitivo = sPerAqsInfo
            mvarCn.Execute(Sql)

            ' After the deletes, this scans the person's remaining history in ascending order.
            ' sInicPerAqts ends as the earliest period start and sInicPerAqs as the latest.
            Sql = "SELECT * FROM HIST_LIC_PREMIO_GOZO"
            Sql = Sql & " WHERE hlgCodPessoa=" & mplpCodPessoa
            Sql = Sql & " ORDER BY hlgInicPerAquisitivo ASC"
            ' The first select's cursor is closed before Dset is reused for the history scan.
            Dset.Close()
            Dset = Nothing
            Dset = mvarCn.Execute(Sql, , 0)
            While Not Dset.EOF

                If sInicPerAqts = "" Then
                    sInicPerAqts = "" & Dset.Fields("hlgInicPerAquisitivo").Value
                End If

                sInicPerAqs = "" & Dset.Fields("hlgInicPerAquisitivo").Value

                Dset.MoveNext()
            End While
            If sInicPerAqts = "" Then 'tabela de ferias veio vazia
                ' With no history left, both fall back to the period start field restored above.
                ' The update below then writes that date.
                sInicPerAqts = mplpInicPerAquisitivo & ""
                sInicPerAqs = mplpInicPerAquisitivo & ""
            End If
            If sInicPerAqs <> sInicPerAqts Then 'Se existirem datas na tabela de gozo de licencas
                ' For example, with earliest 15/03/2010 and latest 20/06/2016, the "yyyy"
                ' difference counts year boundaries (6), and adding 1 gives 7. 15/03 is not 1
                ' January, so Int(7 / 5) = 1 and the result is 15/03/2015. With earliest
                ' 01/01/2010 and latest 01/06/2013, the count is 3 + 1 + 1 = 5, giving 01/01/2015.
                iDif = VB6VariantMethods.DateDiff6("yyyy", sInicPerAqts, sInicPerAqs, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
                If DateAndTime.Day(VB6Methods.CDate6(sInicPerAqts)) = 1 AndAlso Month(VB6Methods.CDate6(sInicPerAqts)) = 1 Then
                    iDif = iDif + 1
                End If
                'Descobre quantos periodos de 5 anos cabem entre as datas
                iTempo = Int(iDif / 5)
                ' When fewer than five years are counted, the earliest start is kept. When the
                ' earliest and latest dates are equal, this block is skipped and that single date
                ' is used.
                If iTempo > 0 Then
                    sInicPerAqs = VB6VariantMethods.DateAdd6("yyyy", iTempo * 5, VB6Methods.CDate6(sInicPerAqts))
                Else
                    sInicPerAqs = sInicPerAqts
                End If
            End If
            ' Skipped when Historico is True or when the result is not date text, for example when
            ' both the history and the period field are empty. This call passes
            ' CR77LibLogin.HSIS.BDClasse and "dd/mm/yyyy" to the formatter rather than
            ' mvarTipoBanco.
            If VB6Methods.IsDate6(sInicPerAqs) And Not mplpHistorico Then
                Sql = "UPDATE PESSOA_FIS_FUNC SET "
                Sql = Sql & " pffPerAquisitivoLP = " &
                oLib.CR_fFormatDataEdit(VB6Methods.CDate6(sInicPerAqs), CR77LibLogin.HSIS.BDClasse, "dd/mm/yyyy")
                Sql = Sql & " WHERE pffCodPessoa = " & mplpCodPessoa
                mvarCn.Execute(Sql)
            End If
        End If

        mvarRetorno = 0

Trata_Fim:
        CR77Lib.CR_ReleaseObject(Dset_Hist)
        CR77Lib.CR_ReleaseObject(Dset)
        Exit Sub

Trata_Erro:
        ' Retorno becomes 2. Deletes already executed stay in place, because this routine opens no
        ' transaction of its own.
        Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
        mvarRetorno = 2
        Resume Trata_Fim
        Resume

    End Sub

    ''' <summary>
    ''' Advances the cursor left by MontaSet and loads the next row through sMoveDados. Retorno
    ''' becomes 1 once the cursor passes the last row. Because of Resume Next, a failing MoveNext or
    ''' EOF test is skipped rather than reported. sMoveDados has its own handler and sets Retorno to
    ''' 2 if the cursor lacks its columns, for example after BuscaNroSeq has replaced it.
    ''' </summary>
    Public Sub LeProximo()

        On Error Resume Next

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        mvarDset.MoveNext()
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        Call sMoveDados()

    End Sub

    Private Sub Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' Closes the shared cursor but not the connection, which belongs to the caller. Resume Next
    ''' keeps a failing Close from escaping Dispose or the finalizer.
    ''' </summary>
    Private Sub Class_Terminate_VB6()

        On Error Resume Next

        If Not mvarDset Is Nothing Then mvarDset.Close()
        mvarDset = Nothing

    End Sub
    ''' <summary>
    ''' Starts most text fields as empty strings so that comparisons and Replace calls work before
    ''' any property is set. The remaining date fields start as Nothing, which VB compares as equal
    ''' to "".
    ''' </summary>
    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarDset = Nothing

        mplpCodEmpresa = ""
        mplpObservacao = ""
        mplpInicPerAqsFerias = ""

        mvarNomePessoa = ""
        mvarCodLotacao = ""
        mvarCodAgrupMatr = ""

        mvarTpContrato = ""
        mvarLotacI = ""
        mvarLotacF = ""
        mvarCargoI = ""
        mvarCargoF = ""
        mvarUltSituacao = ""
        mvarCodArea = ""
        Class_Initialize_VB6()
    End Sub
    Protected Overrides Sub Finalize()
        Class_Terminate_VB6()
        MyBase.Finalize()
    End Sub
    ''' <summary>
    ''' Both Dispose and Finalize run Class_Terminate_VB6. SuppressFinalize prevents the finalizer
    ''' from running it a second time after Dispose.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        Dispose(True)
        System.GC.SuppressFinalize(Me)
    End Sub
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
End Class
