Option Strict Off
Option Explicit On

''' <summary>
''' Seleções de rescisão (SELECAO_RESCISAO) vistas pela guia de seleção e pela programação coletiva
''' de rescisões complementares: lista, lê, grava e exclui seleções; MontaSetSelColetRescCompl /
''' LeProximoSelColet selecionam os colaboradores com rescisão na competência CompetRescisao.
''' Retorno: 0 - registro carregado/gravado, 1 - nenhum registro (ou fim da série), 2 - erro.
''' </summary>
Friend Class oSelecRescisao
    Implements IDisposable

    ''' <summary>
    ''' Connection shared by every query and command; MontaSet and MontaSetSelColetRescCompl check
    ''' it first, while Salva, Exclui and ExcluiColet use it unchecked and report a missing
    ''' connection only through their error handlers, with Retorno 2.
    ''' </summary>
    Private mvarCn As ADODB.Connection
    ''' <summary>
    ''' Cursor for the selection listing built by MontaSet and walked by LeProximo. It is separate
    ''' from mvarDsetSel, so running the collective selection does not move it.
    ''' </summary>
    Private mvarDset As ADODB.Recordset
    ''' <summary>
    ''' Cursor for the collective complementary-rescission selection, walked by LeProximoSelColet.
    ''' </summary>
    Private mvarDsetSel As ADODB.Recordset
    ''' <summary>
    ''' Result of the last operation: 0 loaded or saved, 1 no row or end of cursor, 2 error. It
    ''' starts at 1 until some method runs.
    ''' </summary>
    Private mvarRetorno As Short
    ''' <summary>
    ''' Chooses the MontaSet mode. It is also forced to True whenever BD is assigned.
    ''' </summary>
    Private mvarTotalSet As Boolean
    Private mvarTipoBanco As Short

    ''' <summary>
    ''' These hold the current SELECAO_RESCISAO row and also act as the key and filters for the next
    ''' MontaSet, Salva or Exclui. sMoveDados overwrites them on every row read.
    ''' </summary>
    Private mrscCodPessoa As Integer
    Private mrscCompetRescisao As Integer
    Private mrscComplementar As Short
    Private mrscDataPagamento As String
    Private mrscIdSelecao As String

    ''' <summary>
    ''' Data from MATRICULA_EXTERNA. NroFilial and CodAgrupMatric also serve as query filters, so
    ''' loading a row turns that row's values into the filters of the next query unless the caller
    ''' resets them.
    ''' </summary>
    Private mvarNroFilial As Short
    Private mvarCodAgrupMatric As String
    Private mvarNroMatrExterno As Integer
    Private mvarNomeExtenso As String
    Private mvarUltSituacao As String

    ''' <summary>
    ''' Filters used only by MontaSetSelColetRescCompl. They are write-only, so callers cannot read
    ''' them back.
    ''' </summary>
    Private mvarCondicao As Short
    Private mvarDtAdmissaoCol As String
    Private mvarTpContrato As String
    Private mvarLotacI As String
    Private mvarLotacF As String
    Private mvarCargoI As String
    Private mvarCargoF As String
    Private mvarCodGPS As Short
    Private mvarCodArea As String

#Region "Propriedades"
    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mrscCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mrscCodPessoa = Value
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

    Public ReadOnly Property NroMatrExterno() As Integer
        Get
            NroMatrExterno = mvarNroMatrExterno
        End Get
    End Property

    Public ReadOnly Property NomeExtenso() As String
        Get
            NomeExtenso = mvarNomeExtenso
        End Get
    End Property

    Public Property CodAgrupMatric() As String
        Get
            CodAgrupMatric = mvarCodAgrupMatric
        End Get
        Set(ByVal Value As String)
            mvarCodAgrupMatric = Value
        End Set
    End Property

    ''' <summary>Competência aaaamm da rescisão.</summary>
    Public Property CompetRescisao() As Integer
        Get
            CompetRescisao = mrscCompetRescisao
        End Get
        Set(ByVal Value As Integer)
            mrscCompetRescisao = Value
        End Set
    End Property

    ''' <summary>1 = rescisão complementar.</summary>
    Public Property Complementar() As Short
        Get
            Complementar = mrscComplementar
        End Get
        Set(ByVal Value As Short)
            mrscComplementar = Value
        End Set
    End Property

    Public Property DataPagamento() As String
        Get
            DataPagamento = mrscDataPagamento
        End Get
        Set(ByVal Value As String)
            mrscDataPagamento = Value
        End Set
    End Property

    Public Property IdSelecao() As String
        Get
            IdSelecao = mrscIdSelecao
        End Get
        Set(ByVal Value As String)
            mrscIdSelecao = Value
        End Set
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

    ''' <summary>Cargo inicial da faixa; "" ou "0" nos dois extremos = sem filtro de cargo.</summary>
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

    ''' <summary>GPS; 0 = sem filtro.</summary>
    Public WriteOnly Property CodGPS() As Short
        Set(ByVal Value As Short)
            mvarCodGPS = Value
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
            ' Assigning the connection resets TotalSet to True, so a caller who wants the
            ' single-person mode must set TotalSet = False after BD, not before.
            mvarCn = Value
            mvarTotalSet = True
        End Set
    End Property

    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property

    ''' <summary>
    ''' True: MontaSet lista as seleções da empresa; NroFilial, CodAgrupMatric, CompetRescisao,
    ''' IdSelecao e CodPessoa filtram quando informados. False: lê a seleção de CodPessoa (os mesmos
    ''' filtros valem quando informados), a de competência mais recente primeiro.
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

    ''' <summary>
    ''' Builds the WHERE clause and its parameter list side by side: each optional clause appends
    ''' one placeholder and adds its value right away, so placeholders and values stay in the same
    ''' order. Example: TotalSet True, CodPessoa 0, NroFilial 3, CompetRescisao 202312 gives
    ''' "mteCodEmpresa = ? AND mteCandidato = 0 AND mteNroFilial = ? AND rscCompetRescisao = ?" with
    ''' parameters (pCodEmpresa, 3, 202312). The first row is loaded at once.
    ''' </summary>
    Public Sub MontaSet(ByVal pCodEmpresa As String)
        On Error GoTo Err_MontaSet
        Dim sSql As String
        Dim vPar As New System.Collections.Generic.List(Of Object)

        If mvarCn Is Nothing Then
            VBLibrary.VB6Methods.MsgBox6("oSelecRescisao:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If

        ' Drops the previous cursor first, so LeProximo cannot keep reading an old listing once
        ' this call fails.
        mvarDset = Nothing

        sSql = "SELECT rscCodPessoa, rscCompetRescisao, rscComplementar, rscDataPagamento, rscIdSelecao,"
        sSql = sSql & " mteNroFilial, mteCodAgrupMatr, mteNroMatrExterno, mteNomeExtenso, mteUltSituacao"
        sSql = sSql & " FROM (SELECAO_RESCISAO"
        sSql = sSql & " INNER JOIN MATRICULA_EXTERNA ON mteCodPessoa = rscCodPessoa)"
        ' LEFT JOIN keeps selections of people with no PESSOA_FUNC row. Its pfuCodLotacao column
        ' is referenced only by the access-restriction fragment.
        sSql = sSql & " LEFT JOIN PESSOA_FUNC ON pfuCodPessoa = rscCodPessoa"
        sSql = sSql & " WHERE mteCodEmpresa = ? AND mteCandidato = 0"
        vPar.Add(pCodEmpresa)
        ' In single-person mode the person filter is always added, even when CodPessoa is 0. In
        ' listing mode it is added only for a positive code.
        If Not mvarTotalSet Then
            sSql = sSql & " AND rscCodPessoa = ?"
            vPar.Add(mrscCodPessoa)
        ElseIf mrscCodPessoa > 0 Then
            sSql = sSql & " AND rscCodPessoa = ?"
            vPar.Add(mrscCodPessoa)
        End If
        If mvarNroFilial > 0 Then
            sSql = sSql & " AND mteNroFilial = ?"
            vPar.Add(mvarNroFilial)
        End If
        If Trim(mvarCodAgrupMatric) <> "" Then
            sSql = sSql & " AND mteCodAgrupMatr = ?"
            vPar.Add(Trim(mvarCodAgrupMatric))
        End If
        If mrscCompetRescisao > 0 Then
            sSql = sSql & " AND rscCompetRescisao = ?"
            vPar.Add(mrscCompetRescisao)
        End If
        If Trim(mrscIdSelecao) <> "" Then
            sSql = sSql & " AND rscIdSelecao = ?"
            vPar.Add(Trim(mrscIdSelecao))
        End If
        If mvarTotalSet Then
            ' The user-access restriction applies only to the listing. It is keyed on the
            ' logged-in company from CR77LibLogin.HSIS, not on pCodEmpresa, and must come before
            ' ORDER BY.
            sSql = sSql & CR77Lib.CR_GetSqlAplRestricao(CR77LibLogin.HSIS.CodEmpresa, "mteNroFilial", "pfuCodLotacao", CR77Lib.oModObj.CR_TipoRestricao)
            sSql = sSql & " ORDER BY mteNroMatrExterno ASC, rscCodPessoa ASC, rscCompetRescisao ASC"
        Else
            ' Newest competência first, so in single-person mode the first row loaded is that
            ' person's latest selection.
            sSql = sSql & " ORDER BY rscCompetRescisao DESC"
        End If

        mvarDset = fComandoBD(mvarCn, sSql, vPar.ToArray()).Execute()

        ' An empty result leaves the properties holding their earlier values; only Retorno 1
        ' signals that nothing was loaded.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        ' Retorno here is whatever sMoveDados sets: 0, or 2 if a field conversion fails.
        sMoveDados()
        Exit Sub

Err_MontaSet:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oSelecRescisao - Método: MontaSet")
        mvarRetorno = 2
    End Sub

    Public Sub LeProximo()
        ' Errors from the recordset calls do not raise here. The outcome comes only from the EOF
        ' checks and from sMoveDados.
        On Error Resume Next
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        ' Advances one row and copies it into the properties. At end of cursor it returns 1 and
        ' keeps the last row's values.
        mvarDset.MoveNext()
        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            sMoveDados()
        End If
    End Sub

    ''' <summary>
    ''' Grava a seleção de CodPessoa na competência CompetRescisao. pModo 2 (rescisão complementar)
    ''' só altera uma seleção existente: data de pagamento, marca de complementar e identificação do
    ''' lote. Outro valor inclui a seleção, ou altera os mesmos dados se ela já existe.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)
        On Error GoTo Err_Salva
        Dim rs As ADODB.Recordset
        Dim sSql As String
        Dim bExiste As Boolean

        ' The key is person plus competência, so one person can have one selection per
        ' competência.
        rs = fComandoBD(mvarCn, "SELECT COUNT(*) AS Qtde FROM SELECAO_RESCISAO WHERE rscCodPessoa = ? AND rscCompetRescisao = ?", _
                      mrscCodPessoa, mrscCompetRescisao).Execute()
        ' bExiste is True whenever the count is at least 1; this choice decides between UPDATE and
        ' INSERT.
        bExiste = CInt(rs.Fields("Qtde").Value) > 0

        ' Example: pModo 2 with no row for (CodPessoa, 202312) saves nothing and returns 1. pModo
        ' 1 in the same case inserts the row.
        If pModo = 2 And Not bExiste Then
            ' A complementar exige a seleção da rescisão original
            mvarRetorno = 1
            Exit Sub
        End If

        If bExiste Then
            sSql = "UPDATE SELECAO_RESCISAO SET rscDataPagamento = ?, rscComplementar = ?, rscIdSelecao = ?"
            sSql = sSql & " WHERE rscCodPessoa = ? AND rscCompetRescisao = ?"
            ' The key columns are not updated. Only the payment date, the complementary flag and
            ' the batch id change. IdSelecao is written as stored, without the Trim used by the
            ' filters.
            fComandoBD(mvarCn, sSql, fDataSql(mrscDataPagamento), mrscComplementar, mrscIdSelecao, mrscCodPessoa, mrscCompetRescisao).Execute()
        Else
            sSql = "INSERT INTO SELECAO_RESCISAO (rscCodPessoa, rscCompetRescisao, rscDataPagamento, rscComplementar, rscIdSelecao)"
            sSql = sSql & " VALUES (?, ?, ?, ?, ?)"
            fComandoBD(mvarCn, sSql, mrscCodPessoa, mrscCompetRescisao, fDataSql(mrscDataPagamento), mrscComplementar, mrscIdSelecao).Execute()
        End If
        mvarRetorno = 0
        Exit Sub

Err_Salva:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oSelecRescisao - Método: Salva")
        mvarRetorno = 2
    End Sub

    ''' <summary>Exclui a seleção de rescisão de CodPessoa.</summary>
    Public Sub Exclui()
        On Error GoTo Err_Exclui

        ' Deletes every competência of this person, not only the one in CompetRescisao.
        fComandoBD(mvarCn, "DELETE FROM SELECAO_RESCISAO WHERE rscCodPessoa = ?", mrscCodPessoa).Execute()
        mvarRetorno = 0
        Exit Sub

Err_Exclui:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oSelecRescisao - Método: Exclui")
        mvarRetorno = 2
    End Sub

    ''' <summary>Exclui o lote IdSelecao das pessoas da empresa em uso.</summary>
    Public Sub ExcluiColet()
        On Error GoTo Err_Exclui
        Dim sSql As String

        ' Removes a whole batch by id. The company subquery limits the deletion to people
        ' registered in the logged-in company, so batches of other companies that share the same
        ' id are kept.
        sSql = "DELETE FROM SELECAO_RESCISAO WHERE rscIdSelecao = ?"
        sSql = sSql & " AND rscCodPessoa IN (SELECT mteCodPessoa FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = ?)"
        fComandoBD(mvarCn, sSql, Trim(mrscIdSelecao), CR77LibLogin.HSIS.CodEmpresa).Execute()
        mvarRetorno = 0
        Exit Sub

Err_Exclui:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oSelecRescisao - Método: ExcluiColet")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Seleciona os colaboradores da empresa pCodEmpresa com rescisão na competência
    ''' CompetRescisao (candidatos à rescisão complementar), com os filtros de filial, agrupamento,
    ''' admissão, tipo de contrato, faixas de lotação e cargo, GPS e área.
    ''' </summary>
    Public Sub MontaSetSelColetRescCompl(ByVal pCodEmpresa As String)
        ' Uses its own cursor and reloads only person, branch, external registration, name and
        ' last situation. CompetRescisao, Complementar, DataPagamento and IdSelecao keep their
        ' values for a later Salva on each person.
        On Error GoTo Err_Sel
        Dim sSql As String
        Dim vPar As New System.Collections.Generic.List(Of Object)

        If mvarCn Is Nothing Then
            VBLibrary.VB6Methods.MsgBox6("oSelecRescisao:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSetSelColetRescCompl")
            mvarRetorno = 2
            Exit Sub
        End If

        ' Dropping the old cursor keeps LeProximoSelColet from walking a stale list after a failed
        ' call.
        mvarDsetSel = Nothing

        ' DISTINCT yields one row per person even if the joins produce repeated rows.
        sSql = "SELECT DISTINCT mteCodPessoa, mteNroFilial, mteNroMatrExterno, mteNomeExtenso, mteUltSituacao"
        sSql = sSql & " FROM ((SELECAO_RESCISAO"
        sSql = sSql & " INNER JOIN MATRICULA_EXTERNA ON mteCodPessoa = rscCodPessoa)"
        sSql = sSql & " INNER JOIN PESSOA_FUNC ON pfuCodPessoa = rscCodPessoa)"
        ' These are inner joins, unlike MontaSet's LEFT JOIN: a person missing a PESSOA_FUNC or
        ' PESSOA_FIS_FUNC row is left out of the collective selection.
        sSql = sSql & " INNER JOIN PESSOA_FIS_FUNC ON pffCodPessoa = rscCodPessoa"
        sSql = sSql & " WHERE mteCodEmpresa = ? AND mteCandidato = 0 AND rscCompetRescisao = ?"
        vPar.Add(pCodEmpresa)
        vPar.Add(mrscCompetRescisao)

        If mvarNroFilial > 0 Then
            sSql = sSql & " AND mteNroFilial = ?"
            vPar.Add(mvarNroFilial)
        End If
        If Trim(mvarCodAgrupMatric) <> "" Then
            sSql = sSql & " AND mteCodAgrupMatr = ?"
            vPar.Add(Trim(mvarCodAgrupMatric))
        End If
        ' The admission filter is added only when fDataSql does not give DBNull for DtAdmissaoCol.
        ' The operator comes from Condicao through fOperador; for example, Condicao 3 compares
        ' pfuDtInicioContrato >= the date.
        If Not IsDBNull(fDataSql(mvarDtAdmissaoCol)) Then
            sSql = sSql & " AND pfuDtInicioContrato " & fOperador(mvarCondicao) & " ?"
            vPar.Add(fDataSql(mvarDtAdmissaoCol))
        End If
        If Trim(mvarTpContrato) <> "" Then
            sSql = sSql & " AND pfuTipoContrato = ?"
            vPar.Add(Trim(mvarTpContrato))
        End If
        ' This is called at this point in the chain so that any parameters it appends to vPar land
        ' between the contract-type value and the GPS value, matching where its SQL fragment
        ' falls.
        sSql = sSql & fFiltroLotacaoCargo(vPar, mvarLotacI, mvarLotacF, mvarCargoI, mvarCargoF)
        If mvarCodGPS > 0 Then
            sSql = sSql & " AND pfuCodGRPS = ?"
            vPar.Add(mvarCodGPS)
        End If
        ' The area and restriction fragment also receives vPar, and it is placed last before ORDER
        ' BY so its placeholders close the list.
        sSql = sSql & fFiltroAreaRestricao(vPar, mvarCodArea)
        sSql = sSql & " ORDER BY mteNroMatrExterno ASC, mteCodPessoa ASC"

        ' Placeholder order must match vPar.ToArray(). Moving any clause without moving its Add
        ' shifts every later value into the wrong placeholder.
        mvarDsetSel = fComandoBD(mvarCn, sSql, vPar.ToArray()).Execute()

        If mvarDsetSel.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        sMoveDadosSel()
        Exit Sub

Err_Sel:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oSelecRescisao - Método: MontaSetSelColetRescCompl")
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
        mvarDsetSel.MoveNext()
        If mvarDsetSel.EOF Then
            mvarRetorno = 1
        Else
            sMoveDadosSel()
        End If
    End Sub

    ''' <summary>
    ''' Copies the current listing row into the properties. Each field goes through fLeNumero,
    ''' fLeData or fLeTexto before conversion, and a failed CInt or CShort makes Retorno 2.
    ''' </summary>
    Private Sub sMoveDados()
        On Error GoTo Err_MoveDados

        ' A guard for callers that reach here at EOF or with no cursor: it returns 1 without
        ' touching the properties.
        If mvarDset Is Nothing OrElse mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        With mvarDset
            ' This overwrites the CodPessoa, CompetRescisao and IdSelecao filters with the row's
            ' values, so a later Salva or Exclui acts on this row.
            mrscCodPessoa = CInt(fLeNumero(.Fields("rscCodPessoa").Value))
            mrscCompetRescisao = CInt(fLeNumero(.Fields("rscCompetRescisao").Value))
            mrscComplementar = CShort(fLeNumero(.Fields("rscComplementar").Value))
            mrscDataPagamento = fLeData(.Fields("rscDataPagamento").Value)
            mrscIdSelecao = fLeTexto(.Fields("rscIdSelecao").Value)
            mvarNroFilial = CShort(fLeNumero(.Fields("mteNroFilial").Value))
            mvarCodAgrupMatric = fLeTexto(.Fields("mteCodAgrupMatr").Value)
            mvarNroMatrExterno = CInt(fLeNumero(.Fields("mteNroMatrExterno").Value))
            mvarNomeExtenso = fLeTexto(.Fields("mteNomeExtenso").Value)
            mvarUltSituacao = fLeTexto(.Fields("mteUltSituacao").Value)
        End With
        mvarRetorno = 0
        Exit Sub

Err_MoveDados:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oSelecRescisao - Método: MoveDados")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' The collective counterpart of sMoveDados. It reads the mte-prefixed columns returned by the
    ''' DISTINCT query and sets only those five properties.
    ''' </summary>
    Private Sub sMoveDadosSel()
        On Error GoTo Err_MoveDados

        If mvarDsetSel Is Nothing OrElse mvarDsetSel.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        With mvarDsetSel
            ' The person code comes from mteCodPessoa because the collective query selects no
            ' rsc-prefixed columns.
            mrscCodPessoa = CInt(fLeNumero(.Fields("mteCodPessoa").Value))
            mvarNroFilial = CShort(fLeNumero(.Fields("mteNroFilial").Value))
            mvarNroMatrExterno = CInt(fLeNumero(.Fields("mteNroMatrExterno").Value))
            mvarNomeExtenso = fLeTexto(.Fields("mteNomeExtenso").Value)
            mvarUltSituacao = fLeTexto(.Fields("mteUltSituacao").Value)
        End With
        mvarRetorno = 0
        Exit Sub

Err_MoveDados:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oSelecRescisao - Método: MoveDadosSel")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Text fields start empty, so every optional filter starts unset. Numeric filters start at 0,
    ''' which the queries also treat as unset.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarDset = Nothing
        mvarDsetSel = Nothing
        mvarTipoBanco = -1
        ' 1 means nothing loaded until the first call.
        mvarRetorno = 1
        mrscDataPagamento = ""
        mrscIdSelecao = ""
        mvarCodAgrupMatric = ""
        mvarNomeExtenso = ""
        mvarUltSituacao = ""
        mvarDtAdmissaoCol = ""
        mvarTpContrato = ""
        mvarLotacI = ""
        mvarLotacF = ""
        mvarCargoI = ""
        mvarCargoF = ""
        mvarCodArea = ""
    End Sub

    ''' <summary>
    ''' Releases only the two recordset references. The connection given through BD is not touched
    ''' here and stays with its owner.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        mvarDset = Nothing
        mvarDsetSel = Nothing
        GC.SuppressFinalize(Me)
    End Sub
End Class
