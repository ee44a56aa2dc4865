' Reads and writes rescission-term header rows in TERMO_RESC_HEADER through an ADODB connection
' supplied by the caller, and lists the people whose payroll headers fall in a rescission
' selection. MontaSet runs a filtered join over FICHAFINANC_HEADER, PESSOA_FIS_FUNC and
' SELECAO_RESCISAO and loads the first row's person code into CodPessoa through sMoveDados.
' LeProximo then walks the same open recordset. Writing takes two steps: BuscaChave checks the key
' (NroEstacao, CodEmpresa, CodPessoa) and sets the shared flags that Salva reads to choose between
' INSERT and UPDATE. Most operations report through Retorno, while BuscaChave returns a Boolean,
' and Dispose or finalization releases the open recordset.
Imports VBLibrary.VB6Methods

Friend Class oTermRescHeader
    Implements IDisposable

    ''' <summary>
    ''' mvarChaveExiste holds the last BuscaChave result, or True after an insert. mvarBuscaChave
    ''' records whether that check succeeded, and Salva refuses to run without it.
    ''' </summary>
    Private mvarChaveExiste As Boolean = False : Private mvarBuscaChave As Boolean = False

    ''' <summary>
    ''' Comes from the BD property and is never opened or closed inside this class.
    ''' </summary>
    Private mvarCn As ADODB.Connection = Nothing
    ''' <summary>
    ''' Opened by MontaSet and walked by LeProximo, it stays open between calls and is released only
    ''' by a new MontaSet call or by Class_Terminate_VB6.
    ''' </summary>
    Private mvarDset As ADODB.Recordset = Nothing

    ''' <summary>
    ''' Status of the last operation: 0 success, 1 no row or past the last row, 2 error or missing
    ''' setup, 15 when Salva was asked to insert an existing key, 45 when it was asked to update a
    ''' missing one.
    ''' </summary>
    Private mvarRetorno As Short : Private mvarTotalSet As Boolean
    Private mvarOrdemSet As Short

    ''' <summary>
    ''' -1 means the database type was never set, and MontaSet and BuscaChave refuse to run in that
    ''' state. Any other value is handed to oLib.CR_FormatData along with each date filter.
    ''' </summary>
    Private mvarTipoBanco As Short = -1 : Private mvarBDEsquema As String = ""

    'Declaração de variáveis----------

    '-------Properties--------------
    Private mtrhNroEstacao As Integer
    ''' <summary>
    ''' Together with mtrhNroEstacao and mtrhCodPessoa this forms the key used by BuscaChave and by
    ''' Salva's UPDATE; Exclui uses only the station number.
    ''' </summary>
    Private mtrhCodEmpresa As String = ""
    ''' <summary>
    ''' Also overwritten by sMoveDados with each row read from MontaSet's recordset. After MontaSet
    ''' it no longer holds a person code that was set for the Opc = 2 filter.
    ''' </summary>
    Private mtrhCodPessoa As Integer
    Private mtrhRemFinsResc As Double
    Private mtrhPensaoAlim As Double
    Private mtrhTotProv As Double
    Private mtrhTotDesc As Double
    Private mtrhTotLiq As Double
    Private mtrhValor1 As Double
    Private mtrhValor2 As Double
    Private mtrhValor3 As Double
    Private mtrhValor4 As Double
    Private mtrhValor5 As Double
    Private mtrhTotPag As Short
    Private mtrhTipoSal As Short
    '------------------------------------------

    Private mvarCompetencia As Integer
    Private mvarTpFolha As String = ""
    ''' <summary>
    ''' The four date filters are kept as Object and are only ever passed to oLib.CR_FormatData
    ''' together with TipoBanco.
    ''' </summary>
    Private mvarDtIniVig As Object
    Private mvarFolhaComplem As Short
    Private mvarDataIni As Object
    Private mvarDataFim As Object
    Private mvarFilial As Short
    Private mvarLotac As String = ""
    Private mvarDtFimVig As Object
    Private mvarIdProc As String = ""
    Private mvarOpc As Short
    Private mvarTipoFlCalc As Short
    Private mvarCodGPS As Short

    'Propriedades-------
    Public Property NroEstacao() As Integer
        Get
            NroEstacao = mtrhNroEstacao
        End Get
        Set(ByVal Value As Integer)
            mtrhNroEstacao = Value
        End Set
    End Property
    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mtrhCodEmpresa
        End Get
        Set(ByVal Value As String)
            mtrhCodEmpresa = Value
        End Set
    End Property
    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mtrhCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mtrhCodPessoa = Value
        End Set
    End Property
    Public Property RemFinsResc() As Double
        Get
            RemFinsResc = mtrhRemFinsResc
        End Get
        Set(ByVal Value As Double)
            mtrhRemFinsResc = Value
        End Set
    End Property
    Public Property PensaoAlim() As Double
        Get
            PensaoAlim = mtrhPensaoAlim
        End Get
        Set(ByVal Value As Double)
            mtrhPensaoAlim = Value
        End Set
    End Property
    Public Property totProv() As Double
        Get
            totProv = mtrhTotProv
        End Get
        Set(ByVal Value As Double)
            mtrhTotProv = Value
        End Set
    End Property
    Public Property totDesc() As Double
        Get
            totDesc = mtrhTotDesc
        End Get
        Set(ByVal Value As Double)
            mtrhTotDesc = Value
        End Set
    End Property
    Public Property TotLiq() As Double
        Get
            TotLiq = mtrhTotLiq
        End Get
        Set(ByVal Value As Double)
            mtrhTotLiq = Value
        End Set
    End Property
    Public Property Valor1() As Double
        Get
            Valor1 = mtrhValor1
        End Get
        Set(ByVal Value As Double)
            mtrhValor1 = Value
        End Set
    End Property
    Public Property Valor2() As Double
        Get
            Valor2 = mtrhValor2
        End Get
        Set(ByVal Value As Double)
            mtrhValor2 = Value
        End Set
    End Property
    Public Property Valor3() As Double
        Get
            Valor3 = mtrhValor3
        End Get
        Set(ByVal Value As Double)
            mtrhValor3 = Value
        End Set
    End Property
    Public Property Valor4() As Double
        Get
            Valor4 = mtrhValor4
        End Get
        Set(ByVal Value As Double)
            mtrhValor4 = Value
        End Set
    End Property
    Public Property Valor5() As Double
        Get
            Valor5 = mtrhValor5
        End Get
        Set(ByVal Value As Double)
            mtrhValor5 = Value
        End Set
    End Property
    Public Property TotPag() As Short
        Get
            TotPag = mtrhTotPag
        End Get
        Set(ByVal Value As Short)
            mtrhTotPag = Value
        End Set
    End Property
    Public Property TipoSal() As Short
        Get
            TipoSal = mtrhTipoSal
        End Get
        Set(ByVal Value As Short)
            mtrhTipoSal = Value
        End Set
    End Property
    '-------------------

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal vData As ADODB.Connection)
            mvarCn = vData
            mvarTotalSet = True
        End Set
    End Property
    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property
    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal Value As Boolean)
            mvarTotalSet = Value
        End Set
    End Property
    Public WriteOnly Property Competencia() As Integer
        Set(ByVal Value As Integer)
            mvarCompetencia = Value
        End Set
    End Property
    Public WriteOnly Property TpFolha() As String
        Set(ByVal Value As String)
            mvarTpFolha = Value
        End Set
    End Property
    Public WriteOnly Property DtIniVig() As Object
        Set(ByVal Value As Object)
            mvarDtIniVig = Value
        End Set
    End Property
    Public WriteOnly Property FolhaComplem() As Short
        Set(ByVal Value As Short)
            mvarFolhaComplem = Value
        End Set
    End Property
    Public WriteOnly Property Opc() As Short
        Set(ByVal Value As Short)
            mvarOpc = Value
        End Set
    End Property
    Public WriteOnly Property CodGPS() As Short
        Set(ByVal Value As Short)
            mvarCodGPS = Value
        End Set
    End Property
    Public WriteOnly Property DataIni() As Object
        Set(ByVal Value As Object)
            mvarDataIni = Value
        End Set
    End Property
    Public WriteOnly Property DataFim() As Object
        Set(ByVal Value As Object)
            mvarDataFim = Value
        End Set
    End Property
    Public WriteOnly Property Filial() As Short
        Set(ByVal Value As Short)
            mvarFilial = Value
        End Set
    End Property
    Public WriteOnly Property TipoFlCalc() As Short
        Set(ByVal Value As Short)
            mvarTipoFlCalc = Value
        End Set
    End Property
    Public WriteOnly Property Lotac() As String
        Set(ByVal Value As String)
            mvarLotac = Value
        End Set
    End Property
    Public WriteOnly Property DtFimVig() As Object
        Set(ByVal Value As Object)
            mvarDtFimVig = Value
        End Set
    End Property
    Public WriteOnly Property IdProc() As String
        Set(ByVal Value As String)
            mvarIdProc = Value
        End Set
    End Property

    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property
    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal Value As Short)
            mvarOrdemSet = Value
        End Set
    End Property
    Public WriteOnly Property BDEsquema() As String
        Set(ByVal Value As String)
            mvarBDEsquema = Value
            ' A non-empty schema gets a trailing dot so it can be put in front of the table name:
            ' "RH" becomes "RH.", "RH." is left alone, and an empty value leaves the table
            ' unqualified. The prefix is used in the TERMO_RESC_HEADER statements; MontaSet names
            ' its tables without it.
            If mvarBDEsquema <> "" Then
                If Right(mvarBDEsquema, 1) <> "." Then
                    mvarBDEsquema = mvarBDEsquema & "."
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Runs the selection query and moves to its first row. BD and TipoBanco must be set; otherwise
    ''' a message box appears, Retorno becomes 2 and no query runs. Afterwards Retorno is 0 with
    ''' CodPessoa loaded, 1 when nothing matches, or 2 after oErr.CR_TrataErros has handled an
    ''' error.
    ''' </summary>
    Public Sub MontaSet()
        Dim sSql As String
        Dim sFiliais As String
        sSql = "" : sFiliais = ""
        If mvarCn Is Nothing Then
            MsgBox6("oTermRescHeader:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If
        If mvarTipoBanco = -1 Then
            MsgBox6("oTermRescHeader:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If
        On Error GoTo LbTrataErro
        ' Releases the cursor from an earlier MontaSet before it is replaced, so the same object
        ' can run several selections in turn.
        If Not mvarDset Is Nothing Then mvarDset.Close() : mvarDset = Nothing

        sSql = "SELECT * FROM FICHAFINANC_HEADER, PESSOA_FIS_FUNC, SELECAO_RESCISAO"
        ' Text values are embedded with their single quotes doubled, so a value such as A'B
        ' becomes 'A''B' and stays inside its literal.
        sSql = sSql & " WHERE fihCodEmpresa = '" & Replace(mtrhCodEmpresa, "'", "''") & "'"
        sSql = sSql & " AND fihDataCompet = " & mvarCompetencia
        sSql = sSql & " AND fihTipoFolhaSecund = '" & Replace(mvarTpFolha, "'", "''") & "'"
        ' Only headers whose validity starts on or after DtIniVig are taken; the upper bound is
        ' added further down, depending on TipoFlCalc.
        sSql = sSql & " AND fihDtInicVigencia >= " & oLib.CR_FormatData(mvarDtIniVig, mvarTipoBanco)
        sSql = sSql & " AND fihCaracFolha = " & mvarFolhaComplem

        ' These two conditions join the three tables on the person code: header to employee
        ' record, then employee record to rescission selection.
        sSql = sSql & " AND fihCodPessoa = pffCodPessoa"

        sSql = sSql & " AND pffCodPessoa = rscCodPessoa"

        ' BETWEEN includes both ends, so rescissions dated exactly DataIni or DataFim are
        ' selected.
        sSql = sSql & " AND pffDtRescisao BETWEEN " & oLib.CR_FormatData(mvarDataIni, mvarTipoBanco)
        sSql = sSql & " AND " & oLib.CR_FormatData(mvarDataFim, mvarTipoBanco)

        ' Opc picks the scope: 0 is one Filial, 1 is one Filial and one Lotac, 2 is the single
        ' person in CodPessoa, and 5 is one GRPS code. Any other value adds no scope condition.
        If mvarOpc = 0 Then
            sSql = sSql & " AND fihNroFilial = " & mvarFilial
        ElseIf mvarOpc = 1 Then
            sSql = sSql & " AND fihNroFilial = " & mvarFilial
            sSql = sSql & " AND fihCodLotacao = '" & Replace(mvarLotac, "'", "''") & "'"
        ElseIf mvarOpc = 2 Then
            sSql = sSql & " AND fihCodPessoa =" & mtrhCodPessoa
        ElseIf mvarOpc = 5 Then
            sSql = sSql & " AND fihCodGRPS =" & mvarCodGPS
        End If

        ' With TipoFlCalc = 2 the end-of-validity bound is skipped and DtFimVig is ignored. Any
        ' other value requires fihDtFimVigencia on or before DtFimVig.
        If mvarTipoFlCalc <> 2 Then
            sSql = sSql & " and  fihDtFimVigencia <= " & oLib.CR_FormatData(mvarDtFimVig, mvarTipoBanco)
        End If

        ' An empty IdProc leaves every selection id in SELECAO_RESCISAO eligible.
        If mvarIdProc <> "" Then
            sSql = sSql & " AND SELECAO_RESCISAO.rscIdSelecao = '" & Replace(mvarIdProc, "'", "''") & "'"
        End If

        ' The restriction fragment for the logged-in company is appended unchanged after the last
        ' condition, so it has to be empty or begin with its own connective.
        sFiliais = CR77Lib.CR_GetSqlAplRestricao(CR77LibLogin.HSIS.CodEmpresa, "fihNroFilial", "fihCodLotacao", CR77Lib.oModObj.CR_TipoRestricao)

        sSql = sSql & sFiliais

        mvarDset = mvarCn.Execute(sSql, , 0)

        ' An empty result keeps the new recordset assigned and sets Retorno to 1 without touching
        ' CodPessoa.
        If mvarDset.EOF Then
            mvarRetorno = 1 : Exit Sub
        End If

        sMoveDados()
        Exit Sub

LbTrataErro:
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
        mvarRetorno = 2

    End Sub

    ''' <summary>
    ''' Looks up the row keyed by NroEstacao, CodEmpresa and CodPessoa and returns whether it
    ''' exists. A completed lookup sets the flag that Salva requires, and a failed one clears it and
    ''' returns False. When TipoBanco is unset it returns False and leaves both flags as they were.
    ''' </summary>
    Public Function BuscaChave() As Boolean
        Dim sSql As String
        Dim oDsetTrhBusca As ADODB.Recordset
        sSql = ""
        If mvarTipoBanco = -1 Then
            MsgBox6("oTermRescHeader:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: BuscaChave")
            Exit Function
        End If
        On Error GoTo LbTrataErro

        ' Only existence matters here. The row's values are not copied into the properties.
        sSql = "SELECT * FROM " & mvarBDEsquema & "TERMO_RESC_HEADER"
        sSql = sSql & " WHERE "
        sSql = sSql & " trhNroEstacao = " & mtrhNroEstacao
        sSql = sSql & " AND trhCodEmpresa ='" & Replace(mtrhCodEmpresa, "'", "''") & "'"
        sSql = sSql & " AND trhCodPessoa = " & mtrhCodPessoa

        oDsetTrhBusca = mvarCn.Execute(sSql, , 0)

        If oDsetTrhBusca.EOF Then
            mvarChaveExiste = False
            BuscaChave = False
        Else
            mvarChaveExiste = True
            BuscaChave = True
        End If

        ' The flags are not reset when key properties change afterwards, so BuscaChave has to run
        ' again for a new key before Salva.
        mvarBuscaChave = True

' The normal path and the error handler (through Resume) both end here, so the lookup recordset is
' closed whenever one was opened.
LbLimpaVar:
        If Not oDsetTrhBusca Is Nothing Then oDsetTrhBusca.Close()
        oDsetTrhBusca = Nothing
        Exit Function
LbTrataErro:
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: BuscaChave")
        mvarBuscaChave = False
        BuscaChave = False

        Resume LbLimpaVar
    End Function

    ''' <summary>
    ''' Writes the current property values to TERMO_RESC_HEADER. pModo 1 asks for an insert and any
    ''' other value asks for an update, and the request is checked against what BuscaChave found.
    ''' Retorno is 0 when written, 2 when BuscaChave has not succeeded or on error, 15 for an insert
    ''' of an existing key and 45 for an update of a missing one. No SQL runs in the 15 and 45
    ''' cases.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)
        Dim sSql As String
        Dim iGerXI As Short

        sSql = ""

        If mvarBuscaChave = False Then
            MsgBox6("oTermRescHeader:Método BuscaChave não executado!", MsgBoxStyle.Critical, "Método: Salva")
            mvarRetorno = 2
            Exit Sub
        End If
        On Error GoTo TrataErro

        '-------------------------------------------------------------------------
        'Montagem da Instrução SQL de acordo com o Modo de Gravação
        '-------------------------------------------------------------------------

        If mvarChaveExiste = False Then
            ' For example, a missing key with pModo 1 inserts and with pModo 2 gives 45, while an
            ' existing key with pModo 1 gives 15 and with pModo 2 updates.
            If pModo = 1 Then
                iGerXI = 1
            Else
                mvarRetorno = 45
                Exit Sub
            End If
        Else
            If pModo = 1 Then
                mvarRetorno = 15
                Exit Sub
            Else
                iGerXI = 0
            End If
        End If

' The error handler jumps back here when CR_TrataErros returns 4. The statement is then rebuilt
' from the current fields and run again, and iGerXI keeps the insert-or-update choice across the
' retry.
LbMontaSql:
        If iGerXI = 1 Then
            sSql = "INSERT INTO " & mvarBDEsquema & "TERMO_RESC_HEADER("
            sSql = sSql & "trhNroEstacao,"
            sSql = sSql & "trhCodEmpresa,"
            sSql = sSql & "trhCodPessoa,"
            sSql = sSql & "trhRemFinsResc,"
            sSql = sSql & "trhPensaoAlim,"
            sSql = sSql & "trhTotProv,"
            sSql = sSql & "trhTotDesc,"
            sSql = sSql & "trhTotLiq,"
            sSql = sSql & "trhValor1,"
            sSql = sSql & "trhValor2,"
            sSql = sSql & "trhValor3,"
            sSql = sSql & "trhValor4,"
            sSql = sSql & "trhValor5,"
            sSql = sSql & "trhTotPag,"
            sSql = sSql & "trhTipoSal)"

            sSql = sSql & " VALUES ("
            sSql = sSql & mtrhNroEstacao & ","
            sSql = sSql & "'" & Replace(mtrhCodEmpresa, "'", "''") & "',"
            sSql = sSql & mtrhCodPessoa & ","
            ' Amounts pass through oLib.CR_DesformatVlr before concatenation, while the Integer
            ' and Short columns are concatenated directly.
            sSql = sSql & oLib.CR_DesformatVlr(mtrhRemFinsResc) & ","
            sSql = sSql & oLib.CR_DesformatVlr(mtrhPensaoAlim) & ","
            sSql = sSql & oLib.CR_DesformatVlr(mtrhTotProv) & ","
            sSql = sSql & oLib.CR_DesformatVlr(mtrhTotDesc) & ","
            sSql = sSql & oLib.CR_DesformatVlr(mtrhTotLiq) & ","
            sSql = sSql & oLib.CR_DesformatVlr(mtrhValor1) & ","
            sSql = sSql & oLib.CR_DesformatVlr(mtrhValor2) & ","
            sSql = sSql & oLib.CR_DesformatVlr(mtrhValor3) & ","
            sSql = sSql & oLib.CR_DesformatVlr(mtrhValor4) & ","
            sSql = sSql & oLib.CR_DesformatVlr(mtrhValor5) & ","
            sSql = sSql & mtrhTotPag & ","
            sSql = sSql & mtrhTipoSal & ")"
        Else
            ' The UPDATE leaves the three key columns unchanged and uses them only in the WHERE
            ' clause, so it rewrites the rows matching the key that BuscaChave checked.
            sSql = "UPDATE " & mvarBDEsquema & "TERMO_RESC_HEADER SET "
            sSql = sSql & "trhRemFinsResc = " & oLib.CR_DesformatVlr(mtrhRemFinsResc) & ","
            sSql = sSql & "trhPensaoAlim = " & oLib.CR_DesformatVlr(mtrhPensaoAlim) & ","
            sSql = sSql & "trhTotProv = " & oLib.CR_DesformatVlr(mtrhTotProv) & ","
            sSql = sSql & "trhTotDesc = " & oLib.CR_DesformatVlr(mtrhTotDesc) & ","
            sSql = sSql & "trhTotLiq = " & oLib.CR_DesformatVlr(mtrhTotLiq) & ","
            sSql = sSql & "trhValor1 = " & oLib.CR_DesformatVlr(mtrhValor1) & ","
            sSql = sSql & "trhValor2 = " & oLib.CR_DesformatVlr(mtrhValor2) & ","
            sSql = sSql & "trhValor3 = " & oLib.CR_DesformatVlr(mtrhValor3) & ","
            sSql = sSql & "trhValor4 = " & oLib.CR_DesformatVlr(mtrhValor4) & ","
            sSql = sSql & "trhValor5 = " & oLib.CR_DesformatVlr(mtrhValor5) & ","
            sSql = sSql & "trhTotPag = " & mtrhTotPag & ","
            sSql = sSql & "trhTipoSal = " & mtrhTipoSal
            '-------------------------------------------------------------------------
            'WHERE
            '-------------------------------------------------------------------------
            sSql = sSql & " WHERE "
            sSql = sSql & " trhNroEstacao = " & mtrhNroEstacao
            sSql = sSql & " AND trhCodEmpresa ='" & Replace(mtrhCodEmpresa, "'", "''") & "'"
            sSql = sSql & " AND trhCodPessoa = " & mtrhCodPessoa
        End If
        '-------------------------------------------------------------------------


        mvarCn.Execute(sSql)
        ' After an insert the row exists, so a later Salva on this object needs a mode other than
        ' 1 to update it; mode 1 would give 15.
        If iGerXI = 1 Then mvarChaveExiste = True
        mvarRetorno = 0

LbFimSalva:
        Exit Sub
TrataErro:
        ' A return of 4 retries the statement, and any other return ends with Retorno 2.
        If oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva") = 4 Then
            Resume LbMontaSql
        End If

        mvarRetorno = 2
        Resume LbFimSalva

    End Sub

    ''' <summary>
    ''' Copies the current row's fihCodPessoa into CodPessoa, the only column taken from MontaSet's
    ''' join; a NULL becomes 0. Retorno becomes 0, or 1 when there is no recordset or it is past the
    ''' end.
    ''' </summary>
    Private Sub sMoveDados()
        On Error GoTo LbTrataErro
        If mvarDset Is Nothing Then mvarRetorno = 1 : Exit Sub
        If mvarDset.EOF Then
            mvarRetorno = 1 : Exit Sub
        End If
        If IsDBNull(mvarDset.Fields("fihCodPessoa").Value) Then
            mtrhCodPessoa = 0
        Else
            mtrhCodPessoa = mvarDset.Fields("fihCodPessoa").Value
        End If
        mvarRetorno = 0
        Exit Sub

LbTrataErro:
        ' On a return of 5, execution continues after the failing statement. Retorno can then end
        ' as 0 even though CodPessoa was not updated.
        If oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados") = 5 Then
            Resume Next
        End If
        mvarRetorno = 2

    End Sub

    ''' <summary>
    ''' Deletes by station number alone, so every TERMO_RESC_HEADER row with that NroEstacao goes,
    ''' whatever its CodEmpresa or CodPessoa. It needs no BuscaChave and leaves the flags set by
    ''' BuscaChave unchanged.
    ''' </summary>
    Public Sub Exclui()
        Dim sSql As String
        sSql = ""
        On Error GoTo LbTrataErro
        '----------------------------------------------------------------------
        ' Monta comando SQL de acordo com as variáveis setadas pelo usuário
        '----------------------------------------------------------------------
        sSql = "DELETE FROM " & mvarBDEsquema & "TERMO_RESC_HEADER"

        '----------------------------------------------------------------------
        ' WHERE
        '----------------------------------------------------------------------
        sSql = sSql & " WHERE "
        sSql = sSql & " trhNroEstacao = " & mtrhNroEstacao

        mvarCn.Execute(sSql)

        mvarRetorno = 0 : Exit Sub
LbTrataErro:
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
        mvarRetorno = 2
    End Sub


    ''' <summary>
    ''' Moves MontaSet's recordset forward one row and loads it. A caller loops while Retorno is 0
    ''' (MontaSet, read CodPessoa, LeProximo, read CodPessoa, and so on) until Retorno becomes 1 at
    ''' the end or 2 on error.
    ''' </summary>
    Public Sub LeProximo()
        ' Errors are not raised here; a failed MoveNext sets Retorno to 2.
        On Error Resume Next
        If mvarDset Is Nothing Then
            mvarRetorno = 1
        Else
            ' Clearing first makes the test below reflect only MoveNext, not an error left over
            ' from earlier.
            Err.Clear()
            mvarDset.MoveNext()
            If Err.Number <> 0 Then
                mvarRetorno = 2
            ElseIf mvarDset.EOF Then
                mvarRetorno = 1
            Else
                ' sMoveDados sets Retorno itself, to 0 for a loaded row.
                sMoveDados()
            End If
        End If
    End Sub

    Private Sub Class_Initialize_VB6()
    End Sub


    ''' <summary>
    ''' Errors during the release are ignored, since this also runs from Finalize, where no caller
    ''' could handle them.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        CR77Lib.CR_ReleaseObject(mvarDset)
        mvarDset = Nothing

    End Sub

    ''' <summary>
    ''' Class_Initialize_VB6 is empty, so a new object holds only the field initializers, such as
    ''' TipoBanco -1 and empty strings.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Runs the same release when Dispose was never called.
    ''' </summary>
    Protected Overrides Sub Finalize()
        Class_Terminate_VB6()
    End Sub
#Region "IDisposable Support"
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Suppressing finalization keeps Class_Terminate_VB6 from running a second time after an
        ' explicit Dispose.
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The disposing flag is not checked, so the release is the same whether it comes from Dispose
    ''' or elsewhere.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' Closes and releases the result set opened by MontaSet.
        Class_Terminate_VB6()
    End Sub
#End Region

End Class
