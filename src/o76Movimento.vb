Option Strict Off
Option Explicit On

Imports System.Collections.Generic

''' <summary>
''' Lançamentos de movimento (MOVIMENTO): the entries of a person for a rubric in a payroll
''' (movTipoFolhaSecund, with the appropriated payroll in movTipoFolha), competência and period,
''' typed one by one, by batch (movIdentProces = lote) or imported (movIdentProces = process id).
''' An entry is identified by company, person, payroll, competência, start of validity, rubric,
''' lotação and launch date. Values go into the SQL as parameters.
''' </summary>
Friend Class o76Movimento
    Implements IDisposable
    '--------------------------------------------------------------------------
    ' DataSet dos dados da Classe
    '--------------------------------------------------------------------------
    Private mvarCn As ADODB.Connection
    ''' <summary>
    ''' Cursor opened by MontaSet and advanced by LeProximo. sFechaSet closes it before each new
    ''' MontaSet and again in Dispose.
    ''' </summary>
    Private mvarDset As ADODB.Recordset
    '--------------------------------------------------------------------------
    ' Retorno: 0 - registro lido / gravado / excluído; 1 - nenhum registro (ou fim do set);
    '          2 - falha; 462 - folha encerrada (nada é gravado nem excluído)
    '--------------------------------------------------------------------------
    Private mvarRetorno As Short
    ''' <summary>
    ''' Set to True in New and again every time BD is assigned. To read a single key, a caller must
    ''' therefore set TotalSet to False after assigning BD, not before.
    ''' </summary>
    Private mvarTotalSet As Boolean
    Private mvarTipoBanco As Short
    '--------------------------------------------------------------------------
    ' Opções do set
    '--------------------------------------------------------------------------
    Private mvarLoteSet As Boolean
    Private mvarMovFuturo As Boolean
    Private mvarBuscaEspecifica As Boolean
    ''' <summary>
    ''' Compared trimmed and upper-cased, so "n" and " N " both select the movReserva order.
    ''' </summary>
    Private mvarClassificacao As String
    Private mvarSomaMovim As Boolean
    '--------------------------------------------------------------------------
    ' Acompanhamento: rubricas e folhas monitoradas (opções 15 e 16 do módulo)
    '--------------------------------------------------------------------------
    Private mvarListaRubricas As String
    ''' <summary>
    ''' A blank payroll list places no payroll restriction on monitoring. A blank rubric list, by
    ''' contrast, means no entry is monitored, because fNaLista finds nothing in an empty list.
    ''' </summary>
    Private mvarListaFolhas As String
    Private mvarNomeFolha As String
    Private mvarCodUsuario As String
    '--------------------------------------------------------------------------
    ' Dados de Instancia
    '--------------------------------------------------------------------------
    Private mmovCodEmpresa As String
    Private mmovCodPessoa As Integer
    Private mmovTipoFolha As String
    Private mmovTipoFolhaSecund As String
    Private mmovDataCompetencia As Integer
    ''' <summary>
    ''' The date fields are Object values that may hold a Date, text, "" or DBNull. fData normalises
    ''' them before they reach SQL; "" and text without digits become NULL.
    ''' </summary>
    Private mmovDtInicVigencial As Object
    Private mmovDtFimVigencia As Object
    Private mmovCodRubrica As Short
    Private mmovNroSequencial As Short
    Private mmovDtLancamento As Object
    Private mmovCodLotacao As String
    Private mmovCodCentroCusto As String
    Private mmovNroMatrExterno As Integer
    Private mmovNroFilial As Short
    ''' <summary>
    ''' Valor and Referencia are Doubles, so fComando sends them through its text branch rather than
    ''' as integers.
    ''' </summary>
    Private mmovValor As Double
    Private mmovReferencia As Double
    Private mmovNroRegistro As Integer
    Private mmovIdentProces As String
    Private mmovReserva As String
    ''' <summary>
    ''' Filled only by sMoveDados from the LEFT JOIN on RUBRICA. They stay "" when the rubric is not
    ''' in the table of the rubric company.
    ''' </summary>
    Private mrubDenominacao As String
    Private mrubTipo As String

#Region "Propriedades"

    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mmovCodEmpresa
        End Get
        Set(ByVal Value As String)
            mmovCodEmpresa = Value
        End Set
    End Property

    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mmovCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mmovCodPessoa = Value
        End Set
    End Property

    ''' <summary>The appropriated payroll (movTipoFolha).</summary>
    Public Property TipoFolha() As String
        Get
            TipoFolha = mmovTipoFolha
        End Get
        Set(ByVal Value As String)
            mmovTipoFolha = Value
        End Set
    End Property

    ''' <summary>The selected payroll (movTipoFolhaSecund).</summary>
    Public Property TipoFolhaSecund() As String
        Get
            TipoFolhaSecund = mmovTipoFolhaSecund
        End Get
        Set(ByVal Value As String)
            mmovTipoFolhaSecund = Value
        End Set
    End Property

    Public Property DataCompetencia() As Integer
        Get
            DataCompetencia = mmovDataCompetencia
        End Get
        Set(ByVal Value As Integer)
            mmovDataCompetencia = Value
        End Set
    End Property

    Public Property DtInicVigencial() As Object
        Get
            DtInicVigencial = mmovDtInicVigencial
        End Get
        Set(ByVal Value As Object)
            mmovDtInicVigencial = Value
        End Set
    End Property

    Public Property DtFimVigencia() As Object
        Get
            DtFimVigencia = mmovDtFimVigencia
        End Get
        Set(ByVal Value As Object)
            mmovDtFimVigencia = Value
        End Set
    End Property

    Public Property CodRubrica() As Short
        Get
            CodRubrica = mmovCodRubrica
        End Get
        Set(ByVal Value As Short)
            mmovCodRubrica = Value
        End Set
    End Property

    Public Property NroSequencial() As Short
        Get
            NroSequencial = mmovNroSequencial
        End Get
        Set(ByVal Value As Short)
            mmovNroSequencial = Value
        End Set
    End Property

    Public Property DtLancamento() As Object
        Get
            DtLancamento = mmovDtLancamento
        End Get
        Set(ByVal Value As Object)
            mmovDtLancamento = Value
        End Set
    End Property

    Public Property CodLotacao() As String
        Get
            CodLotacao = mmovCodLotacao
        End Get
        Set(ByVal Value As String)
            mmovCodLotacao = Value
        End Set
    End Property

    Public Property CodCentroCusto() As String
        Get
            CodCentroCusto = mmovCodCentroCusto
        End Get
        Set(ByVal Value As String)
            mmovCodCentroCusto = Value
        End Set
    End Property

    Public Property NroMatrExterno() As Integer
        Get
            NroMatrExterno = mmovNroMatrExterno
        End Get
        Set(ByVal Value As Integer)
            mmovNroMatrExterno = Value
        End Set
    End Property

    Public Property NroFilial() As Short
        Get
            NroFilial = mmovNroFilial
        End Get
        Set(ByVal Value As Short)
            mmovNroFilial = Value
        End Set
    End Property

    Public Property Valor() As Double
        Get
            Valor = mmovValor
        End Get
        Set(ByVal Value As Double)
            mmovValor = Value
        End Set
    End Property

    Public Property Referencia() As Double
        Get
            Referencia = mmovReferencia
        End Get
        Set(ByVal Value As Double)
            mmovReferencia = Value
        End Set
    End Property

    Public Property NroRegistro() As Integer
        Get
            NroRegistro = mmovNroRegistro
        End Get
        Set(ByVal Value As Integer)
            mmovNroRegistro = Value
        End Set
    End Property

    ''' <summary>Batch code or import process id; "" for entries typed one by one.</summary>
    Public Property IdentProces() As String
        Get
            IdentProces = mmovIdentProces
        End Get
        Set(ByVal Value As String)
            mmovIdentProces = Value
        End Set
    End Property

    Public Property Reserva() As String
        Get
            Reserva = mmovReserva
        End Get
        Set(ByVal Value As String)
            mmovReserva = Value
        End Set
    End Property

    ''' <summary>rubDenominacao of the rubric (company P_EmpRubrica), read by MontaSet.</summary>
    Public ReadOnly Property NomeRubrica() As String
        Get
            NomeRubrica = mrubDenominacao
        End Get
    End Property

    ''' <summary>rubTipo of the rubric, read by MontaSet.</summary>
    Public ReadOnly Property TipoRubrica() As String
        Get
            TipoRubrica = mrubTipo
        End Get
    End Property

    ''' <summary>True: Salva adds Valor and Referencia to an entry of the same rubric and period.</summary>
    Public Property SomaMovim() As Boolean
        Get
            SomaMovim = mvarSomaMovim
        End Get
        Set(ByVal Value As Boolean)
            mvarSomaMovim = Value
        End Set
    End Property

    ''' <summary>List sets: True also lists the person's entries of later competências.</summary>
    Public WriteOnly Property MovFuturo() As Boolean
        Set(ByVal Value As Boolean)
            mvarMovFuturo = Value
        End Set
    End Property

    ''' <summary>True: MontaSet reads the single entry of the key, launch date included.</summary>
    Public WriteOnly Property BuscaEspecifica() As Boolean
        Set(ByVal Value As Boolean)
            mvarBuscaEspecifica = Value
        End Set
    End Property

    ''' <summary>Order of a batch set: "N" the order of entry, anything else registration and rubric.</summary>
    Public WriteOnly Property Classificacao() As String
        Set(ByVal Value As String)
            mvarClassificacao = Value
        End Set
    End Property

    ''' <summary>True: MontaSet (and Exclui) work on every entry of the batch IdentProces.</summary>
    Public WriteOnly Property LoteSet() As Boolean
        Set(ByVal Value As Boolean)
            mvarLoteSet = Value
        End Set
    End Property

    ''' <summary>Monitored payroll codes (module option 16), separated by ";", "," or spaces.</summary>
    Public WriteOnly Property ListaFolhas() As String
        Set(ByVal Value As String)
            mvarListaFolhas = Value
        End Set
    End Property

    ''' <summary>Monitored rubric codes (module option 15), separated by ";", "," or spaces.</summary>
    Public WriteOnly Property ListaRubricas() As String
        Set(ByVal Value As String)
            mvarListaRubricas = Value
        End Set
    End Property

    ''' <summary>Name of the payroll, for the audit record of a monitored entry.</summary>
    Public WriteOnly Property NomeFolha() As String
        Set(ByVal Value As String)
            mvarNomeFolha = Value
        End Set
    End Property

    ''' <summary>User who types the entry, for the audit record of a monitored entry.</summary>
    Public WriteOnly Property CodUsuario() As String
        Set(ByVal Value As String)
            mvarCodUsuario = Value
        End Set
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal vnData As ADODB.Connection)
            mvarCn = vnData
            ' As in the other o-classes, giving the connection turns TotalSet on.
            mvarTotalSet = True
        End Set
    End Property

    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property

    ''' <summary>True lists the entries of the person; False reads the entry of the key.</summary>
    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal Value As Boolean)
            mvarTotalSet = Value
        End Set
    End Property

    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Opens the entries and loads the first one. LoteSet: the entries of batch IdentProces in the
    ''' company, competência, payroll and period, in the order of Classificacao. Otherwise, with
    ''' BuscaEspecifica or TotalSet False, the entry of the key (rubric, lotação and, with
    ''' BuscaEspecifica, launch date); else every entry of the person in the competência and
    ''' period, or from the competência on when MovFuturo is set. Retorno: 0 row loaded,
    ''' 1 nothing found, 2 failure.
    ''' </summary>
    Public Sub MontaSet()
        On Error GoTo Err_MontaSet
        Dim strSql As String
        Dim vValores As New List(Of Object)

        If mvarCn Is Nothing Then
            ' Without a connection, no query is built and Retorno is 2.
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "o76Movimento - Método: MontaSet", smtSilenciosa)
            mvarRetorno = 2
            Exit Sub
        End If
        ' The previous set is closed before the query. A failure after this point leaves mvarDset
        ' as Nothing, and LeProximo then ends with Retorno 1.
        Call sFechaSet()

        strSql = "SELECT M.*, R.rubDenominacao, R.rubTipo FROM MOVIMENTO M"
        ' The rubric join is keyed on CR77Lib.P_EmpRubrica, not on the entry's company. Its value
        ' is added first because its ? appears before the WHERE markers.
        strSql = strSql & " LEFT JOIN RUBRICA R ON R.rubCodEmpresa = ? AND R.rubCodigoRubrica = M.movCodRubrica"
        ' Concatenating with "" turns Nothing into an empty string, so the parameter is sent as
        ' text rather than NULL.
        vValores.Add("" & CR77Lib.P_EmpRubrica)
        strSql = strSql & " WHERE M.movCodEmpresa = ? AND M.movTipoFolhaSecund = ?"
        vValores.Add("" & mmovCodEmpresa)
        vValores.Add("" & mmovTipoFolhaSecund)

        ' Branch precedence: LoteSet wins over everything else. BuscaEspecifica then wins even
        ' when TotalSet is True. Only TotalSet True with both other flags off lists the person's
        ' entries.
        If mvarLoteSet Then
            strSql = strSql & " AND M.movDataCompetencia = ? AND M.movDtInicVigencial = ? AND M.movIdentProces = ?"
            vValores.Add(mmovDataCompetencia)
            vValores.Add(fData(mmovDtInicVigencial))
            vValores.Add("" & mmovIdentProces)
            If UCase(Trim("" & mvarClassificacao)) = "N" Then
                strSql = strSql & " ORDER BY M.movReserva, M.movNroMatrExterno, M.movCodRubrica"
            Else
                strSql = strSql & " ORDER BY M.movNroMatrExterno, M.movCodRubrica, M.movDtLancamento"
            End If
        ElseIf mvarBuscaEspecifica Or Not mvarTotalSet Then
            strSql = strSql & " AND M.movCodPessoa = ? AND M.movDataCompetencia = ? AND M.movDtInicVigencial = ?"
            strSql = strSql & " AND M.movCodRubrica = ? AND M.movCodLotacao = ?"
            vValores.Add(mmovCodPessoa)
            vValores.Add(mmovDataCompetencia)
            vValores.Add(fData(mmovDtInicVigencial))
            vValores.Add(mmovCodRubrica)
            vValores.Add("" & mmovCodLotacao)
            If mvarBuscaEspecifica Then
                strSql = strSql & " AND M.movDtLancamento = ?"
                vValores.Add(fData(mmovDtLancamento))
            End If
            strSql = strSql & " ORDER BY M.movDtLancamento"
        Else
            strSql = strSql & " AND M.movCodPessoa = ?"
            vValores.Add(mmovCodPessoa)
            ' With MovFuturo set, DtInicVigencial is not used at all. Every period of the
            ' competência and of later competências is listed.
            If mvarMovFuturo Then
                strSql = strSql & " AND M.movDataCompetencia >= ?"
                vValores.Add(mmovDataCompetencia)
            Else
                strSql = strSql & " AND M.movDataCompetencia = ? AND M.movDtInicVigencial = ?"
                vValores.Add(mmovDataCompetencia)
                vValores.Add(fData(mmovDtInicVigencial))
            End If
            strSql = strSql & " ORDER BY M.movDataCompetencia, M.movDtInicVigencial, M.movDtLancamento, M.movCodRubrica"
        End If

        mvarDset = fComando(strSql, vValores.ToArray()).Execute()
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        ' sMoveDados sets Retorno to 0, or to 2 when a field cannot be converted.
        sMoveDados()
        Exit Sub

Err_MontaSet:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76Movimento - Método: MontaSet")
        mvarRetorno = 2
    End Sub

    ''' <summary>Loads the next entry; Retorno 1 at the end.</summary>
    Public Sub LeProximo()
        ' MoveNext is not guarded by an EOF test. A call after the end raises an error that is
        ' ignored here, EOF stays True, and the result is still Retorno 1.
        On Error Resume Next
        If mvarDset Is Nothing Then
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

    ''' <summary>
    ''' Writes the entry. With SomaMovim, an entry of the same rubric, lotação and period takes
    ''' Valor and Referencia added to its own; otherwise the entry of the same key (launch date
    ''' included) is replaced, or a new one is inserted. A closed payroll (its selection in
    ''' PARAMCALC marked closed) refuses the entry: Retorno 462. An entry of a monitored rubric
    ''' and payroll (ListaRubricas / ListaFolhas) is recorded in the audit trail.
    ''' </summary>
    Public Sub Salva()
        On Error GoTo Err_Salva
        Dim strSql As String
        Dim sChave As String
        Dim vChave As New List(Of Object)
        Dim vValores As New List(Of Object)
        Dim rs As ADODB.Recordset
        Dim vAfetados As Object = Nothing
        Dim bSomado As Boolean = False

        If mvarCn Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "o76Movimento - Método: Salva", smtSilenciosa)
            mvarRetorno = 2
            Exit Sub
        End If
        ' The closed-payroll test runs before any statement. When it refuses, fFolhaEncerrada has
        ' already reported the refusal and set Retorno to 462.
        If fFolhaEncerrada("Salva") Then Exit Sub

        ' Chave sem a data de lançamento
        sChave = " WHERE movCodEmpresa = ? AND movCodPessoa = ? AND movTipoFolhaSecund = ? AND movDataCompetencia = ?"
        sChave = sChave & " AND movDtInicVigencial = ? AND movCodRubrica = ? AND movCodLotacao = ?"
        ' vChave holds values in the order of the ? markers in sChave. It is reused by the
        ' SomaMovim update and, after the launch date is appended below, by the replacing update.
        vChave.Add("" & mmovCodEmpresa)
        vChave.Add(mmovCodPessoa)
        vChave.Add("" & mmovTipoFolhaSecund)
        vChave.Add(mmovDataCompetencia)
        vChave.Add(fData(mmovDtInicVigencial))
        vChave.Add(mmovCodRubrica)
        vChave.Add("" & mmovCodLotacao)

        ' The search ignores the launch date and takes the first existing entry of the key in
        ' movDtLancamento order. Only when none exists does the code fall through to
        ' replace-or-insert.
        If mvarSomaMovim Then
            rs = fComando("SELECT movDtLancamento FROM MOVIMENTO" & sChave & " ORDER BY movDtLancamento", vChave.ToArray()).Execute()
            If Not rs.EOF Then
                ' Soma no primeiro lançamento existente do mesmo período
                vValores.Add(mmovValor)
                vValores.Add(mmovReferencia)
                vValores.AddRange(vChave)
                ' The launch date is passed twice because the predicate uses two markers. A plain
                ' "= NULL" is never true in SQL, so a NULL launch date can match only through the
                ' IS NULL branch. A DBNull read here goes to fComando as a NULL parameter.
                vValores.Add(rs.Fields("movDtLancamento").Value)
                vValores.Add(rs.Fields("movDtLancamento").Value)
                ' The amounts are added, not replaced. For example, an entry holding Valor 100 and
                ' Referencia 2 receives 30 and 1, and ends with 130 and 3.
                strSql = "UPDATE MOVIMENTO SET movValor = movValor + ?, movReferencia = movReferencia + ?" & sChave
                strSql = strSql & " AND (movDtLancamento = ? OR (movDtLancamento IS NULL AND ? IS NULL))"
                rs.Close()
                fComando(strSql, vValores.ToArray()).Execute()
                bSomado = True
                ' Jumping past the replace and insert leaves the summed entry's other columns,
                ' such as movTipoFolha or movCodCentroCusto, exactly as they were.
                GoTo L_Gravado
            End If
            rs.Close()
        End If

        ' Mesma chave com a mesma data de lançamento: substitui
        sChave = sChave & " AND (movDtLancamento = ? OR (movDtLancamento IS NULL AND ? IS NULL))"
        vChave.Add(fData(mmovDtLancamento))
        vChave.Add(fData(mmovDtLancamento))

        ' Only non-key columns are rewritten. The key columns stay as they are and appear only in
        ' the WHERE clause.
        strSql = "UPDATE MOVIMENTO SET movTipoFolha = ?, movDtFimVigencia = ?, movNroSequencial = ?,"
        strSql = strSql & " movCodCentroCusto = ?, movNroMatrExterno = ?, movNroFilial = ?, movValor = ?,"
        strSql = strSql & " movReferencia = ?, movNroRegistro = ?, movIdentProces = ?, movReserva = ?" & sChave
        vValores.Add("" & mmovTipoFolha)
        vValores.Add(fData(mmovDtFimVigencia))
        vValores.Add(mmovNroSequencial)
        vValores.Add("" & mmovCodCentroCusto)
        vValores.Add(mmovNroMatrExterno)
        vValores.Add(mmovNroFilial)
        vValores.Add(mmovValor)
        vValores.Add(mmovReferencia)
        vValores.Add(mmovNroRegistro)
        vValores.Add("" & mmovIdentProces)
        vValores.Add("" & mmovReserva)
        vValores.AddRange(vChave)
        ' The ByRef argument of Execute receives the number of rows the update touched.
        fComando(strSql, vValores.ToArray()).Execute(vAfetados)

        ' When no row matched, a new row is inserted. A different launch date therefore creates a
        ' second entry for the same rubric, lotação and period when SomaMovim is off.
        If CInt(vAfetados) = 0 Then
            strSql = "INSERT INTO MOVIMENTO (movCodEmpresa, movCodPessoa, movTipoFolha, movTipoFolhaSecund,"
            strSql = strSql & " movDataCompetencia, movDtInicVigencial, movDtFimVigencia, movCodRubrica, movNroSequencial,"
            strSql = strSql & " movDtLancamento, movCodLotacao, movCodCentroCusto, movNroMatrExterno, movNroFilial,"
            strSql = strSql & " movValor, movReferencia, movNroRegistro, movIdentProces, movReserva)"
            strSql = strSql & " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            ' The values follow the column list one to one. Dates pass through fData, so an empty
            ' date becomes NULL.
            fComando(strSql, "" & mmovCodEmpresa, mmovCodPessoa, "" & mmovTipoFolha, "" & mmovTipoFolhaSecund, _
                     mmovDataCompetencia, fData(mmovDtInicVigencial), fData(mmovDtFimVigencia), mmovCodRubrica, _
                     mmovNroSequencial, fData(mmovDtLancamento), "" & mmovCodLotacao, "" & mmovCodCentroCusto, _
                     mmovNroMatrExterno, mmovNroFilial, mmovValor, mmovReferencia, mmovNroRegistro, _
                     "" & mmovIdentProces, "" & mmovReserva).Execute()
        End If

' Both the summing path and the replace-or-insert path arrive here with Retorno 0.
L_Gravado:
        mvarRetorno = 0
        If fMonitorado() Then
            ' On the summing path the logged Valor and Referencia are the amounts added, not the
            ' totals now stored; " (somado)" marks that case.
            CR77Lib.oAudit.CR_Registra("Movimento monitorado - Folha: " & mmovTipoFolhaSecund & " " & mvarNomeFolha & _
                                       " / Rubrica: " & mmovCodRubrica & " / Matrícula: " & mmovNroMatrExterno & _
                                       " / Compet.: " & mmovDataCompetencia & " / Ref.: " & mmovReferencia & _
                                       " / Valor: " & mmovValor & If(bSomado, " (somado)", "") & _
                                       " / Usuário: " & mvarCodUsuario)
        End If
        Exit Sub

Err_Salva:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76Movimento - Método: Salva")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Deletes the entry of the key (launch date included) or, with LoteSet, every entry of batch
    ''' IdentProces. Retorno: 0 deleted, 1 nothing to delete, 2 failure, 462 payroll closed.
    ''' </summary>
    Public Sub Exclui()
        On Error GoTo Err_Exclui
        Dim strSql As String
        Dim vAfetados As Object = Nothing

        If mvarCn Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "o76Movimento - Método: Exclui", smtSilenciosa)
            mvarRetorno = 2
            Exit Sub
        End If
        If fFolhaEncerrada("Exclui") Then Exit Sub

        ' The batch delete is bounded only by company, payroll, competência, period and batch
        ' code, so every person and rubric in the batch is removed.
        If mvarLoteSet Then
            strSql = "DELETE FROM MOVIMENTO WHERE movCodEmpresa = ? AND movTipoFolhaSecund = ? AND movDataCompetencia = ?"
            strSql = strSql & " AND movDtInicVigencial = ? AND movIdentProces = ?"
            fComando(strSql, "" & mmovCodEmpresa, "" & mmovTipoFolhaSecund, mmovDataCompetencia, _
                     fData(mmovDtInicVigencial), "" & mmovIdentProces).Execute(vAfetados)
        Else
            strSql = "DELETE FROM MOVIMENTO WHERE movCodEmpresa = ? AND movCodPessoa = ? AND movTipoFolhaSecund = ?"
            strSql = strSql & " AND movDataCompetencia = ? AND movDtInicVigencial = ? AND movCodRubrica = ?"
            ' The launch date is passed twice for the same NULL-aware match used in Salva.
            strSql = strSql & " AND movCodLotacao = ? AND (movDtLancamento = ? OR (movDtLancamento IS NULL AND ? IS NULL))"
            fComando(strSql, "" & mmovCodEmpresa, mmovCodPessoa, "" & mmovTipoFolhaSecund, mmovDataCompetencia, _
                     fData(mmovDtInicVigencial), mmovCodRubrica, "" & mmovCodLotacao, _
                     fData(mmovDtLancamento), fData(mmovDtLancamento)).Execute(vAfetados)
        End If
        ' Zero affected rows gives Retorno 1, so deleting an entry that does not exist is not
        ' treated as a failure.
        mvarRetorno = If(CInt(vAfetados) > 0, 0S, 1S)
        Exit Sub

Err_Exclui:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76Movimento - Método: Exclui")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Fills the combo with the process ids of the imports made into the company, competência,
    ''' payroll and period (batch codes of MOVIM_LOTE left out).
    ''' </summary>
    Public Sub CarregaIdentMov(ByVal pCombo As VBLibrary.VB6ComboBox)
        On Error GoTo Err_Carrega
        Dim strSql As String
        Dim rs As ADODB.Recordset

        ' The combo is cleared first, so it is left empty even when the call fails.
        pCombo.Clear()
        If mvarCn Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "o76Movimento - Método: CarregaIdentMov", smtSilenciosa)
            mvarRetorno = 2
            Exit Sub
        End If

        strSql = "SELECT DISTINCT movIdentProces FROM MOVIMENTO WHERE movCodEmpresa = ? AND movDataCompetencia = ?"
        strSql = strSql & " AND movTipoFolhaSecund = ? AND movDtInicVigencial = ?"
        ' NULL and blank ids are left out, so manually typed entries never appear in the combo.
        strSql = strSql & " AND movIdentProces IS NOT NULL AND movIdentProces <> ''"
        strSql = strSql & " AND movIdentProces NOT IN (SELECT mvlCodLote FROM MOVIM_LOTE WHERE mvlCodEmpresa = ?"
        strSql = strSql & " AND mvlDataCompetencia = ? AND mvlTipoFolhaSecund = ? AND mvlDtInicVigencia = ?"
        ' NULL codes are kept out of the subquery because NOT IN against a list containing NULL is
        ' never true, which would hide every id.
        strSql = strSql & " AND mvlCodLote IS NOT NULL)"
        strSql = strSql & " ORDER BY movIdentProces"
        ' The same four values appear twice: first for the outer query, then for the subquery over
        ' MOVIM_LOTE.
        rs = fComando(strSql, "" & mmovCodEmpresa, mmovDataCompetencia, "" & mmovTipoFolhaSecund, fData(mmovDtInicVigencial), _
                      "" & mmovCodEmpresa, mmovDataCompetencia, "" & mmovTipoFolhaSecund, fData(mmovDtInicVigencial)).Execute()
        ' Retorno stays 1 unless at least one id is added.
        mvarRetorno = 1
        Do While Not rs.EOF
            pCombo.AddItem(Trim("" & rs.Fields("movIdentProces").Value))
            mvarRetorno = 0
            rs.MoveNext()
        Loop
        rs.Close()
        Exit Sub

Err_Carrega:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76Movimento - Método: CarregaIdentMov")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Undoes an import: deletes exactly the entries whose movIdentProces is IdentProces in the
    ''' company, competência, payroll and period. A blank id or a closed payroll raises an error
    ''' (the caller's handler reports it); so does a database failure.
    ''' </summary>
    Public Sub DesfazImportacao()
        ' There is no error handler here. Every raised error, including the ones raised below and
        ' any database failure, goes to the caller.
        Dim strSql As String
        Dim vAfetados As Object = Nothing

        If mvarCn Is Nothing Then
            Err.Raise(CR_ERRO_CRIACAO_OBJ, "o76Movimento.DesfazImportacao", "Banco de Dados não informado!")
        End If
        If Trim("" & mmovIdentProces) = "" Then
            Err.Raise(5, "o76Movimento.DesfazImportacao", "Identificação da importação não informada!")
        End If
        ' An empty pMetodo keeps fFolhaEncerrada silent and leaves Retorno unchanged, so the
        ' refusal reaches the caller only through this raise.
        If fFolhaEncerrada("") Then
            Err.Raise(462, "o76Movimento.DesfazImportacao", "Folha encerrada: o movimento não pode ser removido!")
        End If

        strSql = "DELETE FROM MOVIMENTO WHERE movCodEmpresa = ? AND movDataCompetencia = ? AND movTipoFolhaSecund = ?"
        strSql = strSql & " AND movDtInicVigencial = ? AND movIdentProces = ?"
        ' The id is trimmed, so " L01 " and "L01" remove the same rows.
        fComando(strSql, "" & mmovCodEmpresa, mmovDataCompetencia, "" & mmovTipoFolhaSecund, _
                 fData(mmovDtInicVigencial), Trim("" & mmovIdentProces)).Execute(vAfetados)
        mvarRetorno = If(CInt(vAfetados) > 0, 0S, 1S)
    End Sub

    '------------------------------------------------------------------------------
    ' Folha encerrada: the selection of the payroll, competência and start exists and every
    ' row of it is marked closed (first character of pclReserva = "1"). With pMetodo the refusal
    ' is reported and Retorno set to 462; with "" only the answer is given.
    '------------------------------------------------------------------------------
    Private Function fFolhaEncerrada(ByVal pMetodo As String) As Boolean
        Dim strSql As String
        Dim rs As ADODB.Recordset
        Dim iAbertas As Integer = 0
        Dim iFechadas As Integer = 0

        fFolhaEncerrada = False
        ' Without a start of validity, the payroll never counts as closed, and PARAMCALC is not
        ' queried.
        If fData(mmovDtInicVigencial) Is Nothing Then Exit Function

        strSql = "SELECT pclReserva FROM PARAMCALC WHERE pclCodEmpresa = ? AND pclCodFolha = ?"
        strSql = strSql & " AND pclDataCompetencia = ? AND pclDtInicVigencia = ?"
        rs = fComando(strSql, "" & mmovCodEmpresa, "" & mmovTipoFolhaSecund, mmovDataCompetencia, fData(mmovDtInicVigencial)).Execute()
        Do While Not rs.EOF
            ' A NULL pclReserva becomes "" and counts as open.
            If Left("" & rs.Fields("pclReserva").Value, 1) = "1" Then
                iFechadas = iFechadas + 1
            Else
                iAbertas = iAbertas + 1
            End If
            rs.MoveNext()
        Loop
        rs.Close()

        ' The payroll is closed only if at least one row exists and no row is open. For example,
        ' two rows marked "1" mean closed, one "1" plus one "0" means open, and no rows means
        ' open.
        If iFechadas > 0 And iAbertas = 0 Then
            fFolhaEncerrada = True
            If pMetodo <> "" Then
                CR77Lib.oErr.CR_ExibeErros(462, "Folha encerrada: o movimento não pode ser alterado!", sdtErro, "o76Movimento - Método: " & pMetodo, smtNormal)
                mvarRetorno = 462
            End If
        End If
    End Function

    '------------------------------------------------------------------------------
    ' Rubrica (e folha) na lista de acompanhamento
    '------------------------------------------------------------------------------
    Private Function fMonitorado() As Boolean
        fMonitorado = False
        ' Rubric codes are compared numerically, so "015" in the list matches rubric 15.
        If Not fNaLista(mvarListaRubricas, CStr(mmovCodRubrica), True) Then Exit Function
        ' An empty payroll list places no restriction here. The payroll codes are compared as
        ' text, ignoring case.
        If Trim("" & mvarListaFolhas) <> "" Then
            If Not fNaLista(mvarListaFolhas, Trim("" & mmovTipoFolhaSecund), False) Then Exit Function
        End If
        fMonitorado = True
    End Function

    Private Function fNaLista(ByVal pLista As String, ByVal pCodigo As String, ByVal pNumerico As Boolean) As Boolean
        Dim sItem As String
        fNaLista = False
        ' ";" and "," are first turned into spaces, then the text is split on spaces. The empty
        ' items left by runs of separators are skipped. For example, "15; 20,30" yields 15, 20 and
        ' 30.
        For Each sItem In Split(Replace(Replace("" & pLista, ";", " "), ",", " "), " ")
            sItem = Trim(sItem)
            If sItem <> "" Then
                If pNumerico Then
                    ' Val makes the comparison numeric. For example, "20" and "020" are equal, and
                    ' a non-numeric item counts as 0.
                    If Val(sItem) = Val(pCodigo) Then fNaLista = True
                ElseIf StrComp(sItem, pCodigo, CompareMethod.Text) = 0 Then
                    fNaLista = True
                End If
            End If
        Next
    End Function

    '------------------------------------------------------------------------------
    'Move Dados do Recordset para Variaveis
    '------------------------------------------------------------------------------
    Private Sub sMoveDados()
        On Error GoTo Err_MoveDados
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        With mvarDset
            ' Company and lotação are kept exactly as read, without trimming. Because lotação is
            ' part of the key in Salva and Exclui, the value loaded here matches the stored value
            ' exactly.
            mmovCodEmpresa = "" & .Fields("movCodEmpresa").Value
            mmovCodPessoa = fInteiro(.Fields("movCodPessoa").Value)
            mmovTipoFolha = Trim("" & .Fields("movTipoFolha").Value)
            mmovTipoFolhaSecund = Trim("" & .Fields("movTipoFolhaSecund").Value)
            mmovDataCompetencia = fInteiro(.Fields("movDataCompetencia").Value)
            mmovDtInicVigencial = fLeDataValor(.Fields("movDtInicVigencial").Value)
            mmovDtFimVigencia = fLeDataValor(.Fields("movDtFimVigencia").Value)
            ' A value outside the Short range raises an overflow, which the handler turns into
            ' Retorno 2.
            mmovCodRubrica = CShort(fInteiro(.Fields("movCodRubrica").Value))
            mmovNroSequencial = CShort(fInteiro(.Fields("movNroSequencial").Value))
            mmovDtLancamento = fLeDataValor(.Fields("movDtLancamento").Value)
            mmovCodLotacao = "" & .Fields("movCodLotacao").Value
            mmovCodCentroCusto = "" & .Fields("movCodCentroCusto").Value
            mmovNroMatrExterno = fInteiro(.Fields("movNroMatrExterno").Value)
            mmovNroFilial = CShort(fInteiro(.Fields("movNroFilial").Value))
            ' A NULL amount becomes 0.
            mmovValor = If(IsDBNull(.Fields("movValor").Value), 0.0#, CDbl(.Fields("movValor").Value))
            mmovReferencia = If(IsDBNull(.Fields("movReferencia").Value), 0.0#, CDbl(.Fields("movReferencia").Value))
            mmovNroRegistro = fInteiro(.Fields("movNroRegistro").Value)
            mmovIdentProces = Trim("" & .Fields("movIdentProces").Value)
            mmovReserva = "" & .Fields("movReserva").Value
            ' The rubric columns are NULL when the LEFT JOIN found no rubric, and then become "".
            mrubDenominacao = "" & .Fields("rubDenominacao").Value
            mrubTipo = Trim("" & .Fields("rubTipo").Value)
        End With
        mvarRetorno = 0
        Exit Sub

Err_MoveDados:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76Movimento - Método: MoveDados")
        mvarRetorno = 2
    End Sub

    Private Sub sFechaSet()
        ' The set is closed only if it is open, any error is ignored, and the reference is always
        ' cleared.
        On Error Resume Next
        If Not mvarDset Is Nothing Then
            If mvarDset.State <> ADODB.ObjectStateEnum.adStateClosed Then mvarDset.Close()
        End If
        mvarDset = Nothing
    End Sub

    '------------------------------------------------------------------------------
    ' Comando com marcadores ? preenchidos, na ordem, pelos valores dados
    '------------------------------------------------------------------------------
    Private Function fComando(ByVal pSql As String, ByVal ParamArray pValores() As Object) As ADODB.Command
        Dim oCmd As New ADODB.Command
        Dim vValor As Object
        oCmd.ActiveConnection = mvarCn
        oCmd.CommandText = pSql
        For Each vValor In pValores
            If vValor Is Nothing OrElse IsDBNull(vValor) Then
                ' Nothing and DBNull both become a size-1 adVarChar parameter with no value.
                oCmd.Parameters.Append(oCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 1, Nothing))
            ElseIf TypeOf vValor Is Boolean Then
                ' A Boolean is sent as the integer 1 or 0.
                oCmd.Parameters.Append(oCmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, If(CBool(vValor), 1, 0)))
            ElseIf TypeOf vValor Is Short OrElse TypeOf vValor Is Integer OrElse TypeOf vValor Is Byte Then
                oCmd.Parameters.Append(oCmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CInt(vValor)))
            Else
                ' Strings, Doubles and Dates go through here as adVarChar, sized to the length of
                ' their CStr text with a minimum of 1. The value itself is passed unconverted for
                ' ADO to handle.
                oCmd.Parameters.Append(oCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(CStr(vValor)), 1), vValor))
            End If
        Next
        fComando = oCmd
    End Function

    '------------------------------------------------------------------------------
    ' Data de uma propriedade (Date ou texto dd/mm/aaaa) para parâmetro; vazio = NULL
    '------------------------------------------------------------------------------
    Private Function fData(ByVal pValor As Object) As Object
        Dim dData As Date
        Dim sTexto As String
        fData = Nothing
        ' A missing value becomes Nothing, which fComando binds as NULL.
        If pValor Is Nothing OrElse IsDBNull(pValor) Then Exit Function
        If TypeOf pValor Is Date Then
            ' The time part is dropped, so only the day is compared and stored.
            fData = CDate(pValor).Date
            Exit Function
        End If
        sTexto = Trim(CStr(pValor))
        ' Text without any digit, such as "" or "  /  /    ", counts as empty and becomes NULL.
        If Not sTexto Like "*#*" Then Exit Function
        ' The fixed formats are tried first under the invariant culture, and the pt-BR parse is
        ' the fallback. Both read the day first, so "05/03/…" is the fifth of March.
        If Date.TryParseExact(sTexto, New String() {"dd/MM/yyyy", "d/M/yyyy", "dd/MM/yyyy HH:mm:ss", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"}, _
                              Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dData) _
           OrElse Date.TryParse(sTexto, Globalization.CultureInfo.GetCultureInfo("pt-BR"), Globalization.DateTimeStyles.None, dData) Then
            fData = dData.Date
        Else
            ' Text with digits that matches no accepted form raises error 13. Methods with an
            ' error handler turn that into Retorno 2, while DesfazImportacao passes it on to its
            ' caller.
            Err.Raise(13, "o76Movimento", "Data inválida: " & sTexto)
        End If
    End Function

    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarDset = Nothing
        mvarTipoBanco = -1
        ' TotalSet defaults to True, so MontaSet lists the person's entries unless the caller
        ' switches to a single-key read.
        mvarTotalSet = True
        mvarClassificacao = ""
        mvarListaRubricas = ""
        mvarListaFolhas = ""
        mvarNomeFolha = ""
        mvarCodUsuario = ""
        mmovCodEmpresa = ""
        mmovTipoFolha = ""
        mmovTipoFolhaSecund = ""
        ' The empty dates become NULL through fData, and they also stop fFolhaEncerrada from
        ' querying PARAMCALC.
        mmovDtInicVigencial = ""
        mmovDtFimVigencia = ""
        mmovDtLancamento = ""
        mmovCodLotacao = ""
        mmovCodCentroCusto = ""
        mmovIdentProces = ""
        mmovReserva = ""
        mrubDenominacao = ""
        mrubTipo = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only the recordset is closed. The connection belongs to whoever assigned BD.
        Call sFechaSet()
        GC.SuppressFinalize(Me)
    End Sub
End Class
