' Reads the financial detail lines of one person for one payroll period, joined with their rubric
' attributes, and inserts, updates or deletes rows of the TERMO_RESC_DETALHE table keyed by
' station, company, person, page and line. Callers set BD and TipoBanco first; MontaSet opens a
' cursor and loads its first row into the read-only properties, and LeProximo advances it one row
' at a time. To write, the caller sets the key properties and calls BuscaChave to record whether
' that key exists. Salva then inserts or updates according to that result and the requested mode.
' MontaSet, Salva, Exclui and LeProximo report their outcome through Retorno, and MontaSet,
' BuscaChave, Salva, Exclui and sMoveDados pass errors to CR_TrataErros.
Imports VBLibrary
Imports CR77Lib.oLib
Imports CR77Lib.oErr

''' <summary>
''' Every method works on the same instance fields, so one instance holds one open cursor and one
''' current key at a time.
''' </summary>
Friend Class o77TermRescDetalhe
    Implements IDisposable

    ''' <summary>
    ''' Set by BuscaChave (a successful insert also sets mvarChaveExiste), and Salva reads both to
    ''' choose between insert and update. They are never reset when the key values change.
    ''' </summary>
    Dim mvarChaveExiste As Boolean = False
    ''' <summary>
    ''' Salva refuses to run until this is True. A failed BuscaChave query sets it back to False, so
    ''' a later Salva is blocked again.
    ''' </summary>
    Dim mvarBuscaChave As Boolean = False

#Region "Dependências"
    ''' <summary>
    ''' Connection supplied through BD and used by every query. MontaSet only checks it for Nothing,
    ''' and no method here opens it.
    ''' </summary>
    Dim mvarCn As ADODB.Connection = Nothing
    ''' <summary>
    ''' Cursor opened by MontaSet and walked by LeProximo. MontaSet closes any earlier one before
    ''' reopening, and disposal releases it.
    ''' </summary>
    Dim mvarDset As ADODB.Recordset = Nothing
#End Region

#Region "Variáveis Locais"
    ''' <summary>
    ''' Outcome of the last operation: 0 success, 1 no rows or past the last row, 2 handled error,
    ''' 15 when Salva is asked to insert an existing key, 45 when Salva is asked to update a missing
    ''' key.
    ''' </summary>
    Dim mvarRetorno As Short
    Dim mvarTotalSet As Boolean

    Dim mvarOrdemSet As Short
    Dim mvarTipoBanco As Short = -1 ' -1-nao setada / 0-SQL Server / 1-Access / 2-ORACLE
    Dim mvarBDEsquema As String = ""

    ''' <summary>
    ''' Station, company, person, page and line together form the row key used by BuscaChave and by
    ''' Salva's UPDATE. Exclui uses the station number alone.
    ''' </summary>
    Dim mtrdNroEstacao As Integer
    Dim mtrdCodEmpresa As String = ""
    Dim mtrdCodPessoa As Integer
    Dim mtrdNroPagina As Short
    Dim mtrdNroLinha As Short
    Dim mtrdTituloQuadro As String = ""
    Dim mtrdCodRubrica1 As Short
    Dim mtrdReferencia1 As Double
    Dim mtrdValor1 As Double
    Dim mtrdCodRubrica2 As Short
    Dim mtrdReferencia2 As Double
    Dim mtrdValor2 As Double

    ''' <summary>
    ''' Filters used only by MontaSet's query. DtIniVig is passed with TipoBanco to CR_FormatData to
    ''' build the date literal, so its form depends on the database type.
    ''' </summary>
    Dim mvarCompetencia As Integer
    Dim mvarTpFolha As String = ""
    Dim mvarDtIniVig As Object
    Dim mvarFolhaComplem As Short

    ''' <summary>
    ''' Filled from the current cursor row by sMoveDados. A NULL column becomes 0 or an empty
    ''' string, never Nothing.
    ''' </summary>
    Dim mfinCodigoRubrica As Short
    Dim mfinValorReferencia As Double
    Dim mfinValorMonetario As Double
    Dim mrubTipo As String = ""
    Dim mrubVinculacao As String = ""
    Dim mtrdCodRubrica3 As Short
    Dim mtrdReferencia3 As Double
    Dim mtrdValor3 As Double

    Dim mtrdDenRubrica1 As String = ""
    Dim mtrdDenRubrica2 As String = ""
    Dim mtrdDenRubrica3 As String = ""

    ''' <summary>
    ''' Selects which item columns Salva's UPDATE writes. The INSERT ignores it and always writes
    ''' all three.
    ''' </summary>
    Dim mvarColRubrica As Short
    Dim mrubTipoReferencia As String = ""

#End Region

#Region "Propriedades de Leitura"

    Public ReadOnly Property Tipo() As String
        Get
            Tipo = mrubTipo
        End Get
    End Property

    Public ReadOnly Property Vinculacao() As String
        Get
            Vinculacao = mrubVinculacao
        End Get
    End Property

    Public ReadOnly Property CodigoRubrica() As Short
        Get
            CodigoRubrica = mfinCodigoRubrica

        End Get
    End Property

    Public ReadOnly Property ValorMonetario() As Double
        Get
            ValorMonetario = mfinValorMonetario
        End Get
    End Property

    Public ReadOnly Property ValorReferencia() As Double
        Get
            ValorReferencia = mfinValorReferencia
        End Get
    End Property

#End Region

#Region "Propriedades de Gravação"

#Region "Dependencias"
    Public WriteOnly Property Competencia() As Integer
        Set(ByVal Value As Integer)
            mvarCompetencia = Value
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

    Public WriteOnly Property TpFolha() As String
        Set(ByVal Value As String)
            mvarTpFolha = Value
        End Set
    End Property
#End Region

#Region "Dados Termo Rescisão Detalhe"
    Public Property NroEstacao() As Integer
        Get
            NroEstacao = mtrdNroEstacao
        End Get
        Set(ByVal Value As Integer)
            mtrdNroEstacao = Value
        End Set
    End Property

    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mtrdCodEmpresa
        End Get
        Set(ByVal Value As String)
            mtrdCodEmpresa = Value
        End Set
    End Property

    Public Property DenRubrica1() As String
        Get
            DenRubrica1 = mtrdDenRubrica1
        End Get
        Set(ByVal Value As String)
            mtrdDenRubrica1 = Value
        End Set
    End Property

    Public Property DenRubrica2() As String
        Get
            DenRubrica2 = mtrdDenRubrica2
        End Get
        Set(ByVal Value As String)
            mtrdDenRubrica2 = Value
        End Set
    End Property

    Public Property DenRubrica3() As String
        Get
            DenRubrica3 = mtrdDenRubrica3
        End Get
        Set(ByVal Value As String)
            mtrdDenRubrica3 = Value
        End Set
    End Property

    Public Property TipoReferencia() As String
        Get
            TipoReferencia = mrubTipoReferencia
        End Get
        Set(ByVal Value As String)
            mrubTipoReferencia = Value
        End Set
    End Property

    Public Property TituloQuadro() As String
        Get
            TituloQuadro = mtrdTituloQuadro
        End Get
        Set(ByVal Value As String)
            mtrdTituloQuadro = Value
        End Set
    End Property

    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mtrdCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mtrdCodPessoa = Value
        End Set
    End Property

    Public Property NroPagina() As Short
        Get
            NroPagina = mtrdNroPagina
        End Get
        Set(ByVal Value As Short)
            mtrdNroPagina = Value
        End Set
    End Property

    Public Property NroLinha() As Short
        Get
            NroLinha = mtrdNroLinha
        End Get
        Set(ByVal Value As Short)
            mtrdNroLinha = Value
        End Set
    End Property

    Public Property CodRubrica1() As Short
        Get
            CodRubrica1 = mtrdCodRubrica1
        End Get
        Set(ByVal Value As Short)
            mtrdCodRubrica1 = Value
        End Set
    End Property

    Public Property Referencia1() As Double
        Get
            Referencia1 = mtrdReferencia1
        End Get
        Set(ByVal Value As Double)
            mtrdReferencia1 = Value
        End Set
    End Property

    Public Property Referencia3() As Double
        Get
            Referencia3 = mtrdReferencia3
        End Get
        Set(ByVal Value As Double)
            mtrdReferencia3 = Value
        End Set
    End Property

    Public Property Valor1() As Double
        Get
            Valor1 = mtrdValor1
        End Get
        Set(ByVal Value As Double)
            mtrdValor1 = Value
        End Set
    End Property

    Public Property Valor3() As Double
        Get
            Valor3 = mtrdValor3
        End Get
        Set(ByVal Value As Double)
            mtrdValor3 = Value
        End Set
    End Property


    Public Property CodRubrica2() As Short
        Get
            CodRubrica2 = mtrdCodRubrica2
        End Get
        Set(ByVal Value As Short)
            mtrdCodRubrica2 = Value
        End Set
    End Property

    Public Property CodRubrica3() As Short
        Get
            CodRubrica3 = mtrdCodRubrica3
        End Get
        Set(ByVal Value As Short)
            mtrdCodRubrica3 = Value
        End Set
    End Property

    Public Property Referencia2() As Double
        Get
            Referencia2 = mtrdReferencia2
        End Get
        Set(ByVal Value As Double)
            mtrdReferencia2 = Value
        End Set
    End Property

    Public Property Valor2() As Double
        Get
            Valor2 = mtrdValor2
        End Get
        Set(ByVal Value As Double)
            mtrdValor2 = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Setting the connection also sets mvarTotalSet to True, the same flag the TotalSet property
    ''' writes.
    ''' </summary>
    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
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

    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property

    Public Property ColRubrica() As Short
        Get
            ColRubrica = mvarColRubrica
        End Get
        Set(ByVal Value As Short)
            mvarColRubrica = Value
        End Set
    End Property

    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal Value As Short)
            mvarOrdemSet = Value
        End Set
    End Property

    ''' <summary>
    ''' Appends the separator only when it is missing: "dbo" becomes "dbo.", "dbo." stays as given,
    ''' and an empty value leaves table names unprefixed.
    ''' </summary>
    Public WriteOnly Property BDEsquema() As String
        Set(ByVal Value As String)
            mvarBDEsquema = Value
            If mvarBDEsquema <> "" Then
                If Right(mvarBDEsquema, 1) <> "." Then
                    mvarBDEsquema += "."
                End If
            End If
        End Set
    End Property

#End Region

#Region "Construtor de Listas"
    ''' <summary>
    ''' Opens the detail cursor for the current person and period and loads its first row. Retorno
    ''' is 2 when a precondition fails or an error occurs, 1 when no row matches, and otherwise the
    ''' value sMoveDados sets.
    ''' </summary>
    Public Sub MontaSet()

        ' *-------------------------------------------
        ' * Monta o Conjunto de Listas com Parâmetros
        ' *-------------------------------------------

        Dim sSQL As String = ""

        ' Both checks run before the error handler is armed, so they report through a message box
        ' and Retorno 2 instead of through CR_TrataErros.
        If mvarCn Is Nothing Then
            VB6Methods.MsgBox6("oTermRescDetalh:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        ElseIf mvarTipoBanco = -1 Then
            VB6Methods.MsgBox6("oTermRescDetalh:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If

        On Error GoTo TrataErro

        ' The previous cursor is closed before the new query replaces it, so repeated calls do not
        ' leave earlier recordsets open.
        If Not mvarDset Is Nothing Then
            mvarDset.Close()
            mvarDset = Nothing
        End If

        ' An implicit join on finCodigoRubrica = rubCodigoRubrica adds three RUBRICA columns to
        ' each detail row, which sMoveDados then reads by name.
        sSQL = "SELECT FICHAFINANC_DETALHE.*, RUBRICA.rubTipo, RUBRICA.rubTipoReferencia, RUBRICA.rubVinculacao"
        sSQL += " FROM FICHAFINANC_DETALHE, RUBRICA "
        sSQL += " WHERE finCodPessoa = " & mtrdCodPessoa
        sSQL += " AND finDataCompet = " & mvarCompetencia
        ' The payroll type is the only text filter, so its single quotes are doubled before it is
        ' quoted in the statement. The other filters are numbers or a formatted date.
        sSQL += " AND finTipoFolhaSecund = '" & Replace(mvarTpFolha, "'", "''") & "'"
        sSQL += " AND finDtInicVigencia >= " & CR_FormatData(mvarDtIniVig, mvarTipoBanco)
        sSQL += " AND finCaracFolha = " & mvarFolhaComplem

        sSQL += " AND finCodigoRubrica = rubCodigoRubrica"
        ' A rubric is kept if its type is 'P' or 'D', or if its link value is one of five names.
        ' Each name is matched in two spellings, so "TotProv" and "TOTPROV" both match while any
        ' other casing does not.
        sSQL += " AND (rubTipo = 'P' OR rubTipo = 'D'"
        sSQL += " OR rubVinculacao = 'TotProv' OR rubVinculacao = 'TOTPROV'"
        sSQL += " OR rubVinculacao = 'TotDesc' OR rubVinculacao = 'TOTDESC'"
        sSQL += " OR rubVinculacao = 'Liquido' OR rubVinculacao = 'LIQUIDO'"
        sSQL += " OR rubVinculacao = 'MaiorRem' OR rubVinculacao = 'MAIORREM'"
        sSQL += " OR rubVinculacao = 'RemCaged' OR rubVinculacao = 'REMCAGED')"

        ' Descending type order puts 'P' rows before 'D' rows. Within a type, rows are ordered by
        ' rubric code, so P 10, P 25, D 5 comes out in that order.
        sSQL += " ORDER BY rubTipo DESC, finCodigoRubrica ASC"

        mvarDset = mvarCn.Execute(sSQL, , 0)

        ' With no rows, the cursor is kept open at its end and the read-only properties keep the
        ' values of the previous row.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        ' Loads the first row. From here on, LeProximo moves through the rest.
        sMoveDados()

        Exit Sub

' Any error during the query or the first load ends here, so callers only see Retorno 2.
TrataErro:
        CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
        mvarRetorno = 2
        Exit Sub

    End Sub
#End Region

#Region "Buscar Item Específico"
    ''' <summary>
    ''' Looks up the current five-part key and stores the answer in mvarChaveExiste. It returns
    ''' False both when the row is absent and when the query fails, and only the second case also
    ''' clears mvarBuscaChave.
    ''' </summary>
    Public Function BuscaChave() As Boolean

        ' *-------------------------------------------
        ' * Procura Item na Tabela
        ' *-------------------------------------------

        Dim sSQL As String = ""
        Dim mDset As ADODB.Recordset

        ' This exit leaves mvarChaveExiste and mvarBuscaChave as an earlier call left them, even
        ' though this query builds no date literal.
        If mvarTipoBanco = -1 Then
            VB6Methods.MsgBox6("oTermRescDetalh:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Método: BuscaChave")
            Exit Function
        End If

        On Error GoTo TrataErro

        sSQL = "SELECT * FROM " & mvarBDEsquema & "TERMO_RESC_DETALHE"
        sSQL += " WHERE "
        sSQL += " trdNroEstacao = " & mtrdNroEstacao
        sSQL += " AND trdCodEmpresa ='" & Replace(mtrdCodEmpresa, "'", "''") & "'"
        sSQL += " AND trdCodPessoa = " & mtrdCodPessoa
        sSQL += " AND trdNroPagina = " & mtrdNroPagina
        sSQL += " AND trdNroLinha = " & mtrdNroLinha

        ' A connection that is Nothing fails here and goes to TrataErro, which reports it and
        ' returns False.
        mDset = mvarCn.Execute(sSQL, , 0)

        If mDset.EOF Then
            mvarChaveExiste = False
            BuscaChave = False
        Else
            mvarChaveExiste = True
            BuscaChave = True
        End If

        ' Reached only when the query succeeded, whichever way the key check came out.
        mvarBuscaChave = True

' Both the success path and the error path (through Resume) close the local recordset here, so no
' cursor outlives the call.
Final_BuscaChave:
        If Not mDset Is Nothing Then
            mDset.Close()
        End If
        mDset = Nothing

        Exit Function

TrataErro:
        CR_TrataErros(Err.Number, Err.Description, 0, "Método: BuscaChave")

        mvarBuscaChave = False
        BuscaChave = False

        Resume Final_BuscaChave

    End Function
#End Region

#Region "Salvar"
    ''' <summary>
    ''' Inserts when pModo is 1 and updates for any other value. The choice must agree with the key
    ''' state that BuscaChave recorded.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)
        'pModo 	= xxxINCLUSAO ou xxxALTERACAO

        Dim sSQL As String = ""

        ' Blocks Salva until BuscaChave has run successfully at least once on this instance.
        If Not mvarBuscaChave Then
            VB6Methods.MsgBox6("oTermRescDetalh:Método BuscaChave não executado!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Método: Salva")
            mvarRetorno = 2
            Exit Sub
        End If

        On Error GoTo TrataErro


        Dim Inclusao As Short

        ' Mode and key state must agree. For example, an existing key with pModo 1 gives Retorno
        ' 15, a missing key with pModo 2 gives 45, and in both cases nothing is written.
        If mvarChaveExiste Then 'já existe o valor tabela
            If pModo = 1 Then 'estou tentando incluir
                mvarRetorno = 15
                Exit Sub
            End If
            Inclusao = 0
        Else 'o registro ainda não existe
            If pModo <> 1 Then  'estou tentando alterar
                mvarRetorno = 45
                Exit Sub
            End If
            Inclusao = 1
        End If

' Jump target for a retry from TrataErro. The statement is rebuilt from the current field values
' and Inclusao keeps its value.
MontaSQL:
        If Inclusao = 1 Then

            ' *--------------------------------------------
            ' * Se registro novo efetua inclusao na tabela
            ' *--------------------------------------------

            'Monta SQL de inclusao
            sSQL = "INSERT INTO " & mvarBDEsquema & "TERMO_RESC_DETALHE("
            sSQL += "trdNroEstacao,"
            sSQL += "trdCodEmpresa,"
            sSQL += "trdCodPessoa,"
            sSQL += "trdNroPagina,"
            sSQL += "trdNroLinha,"
            sSQL += "trdTituloQuadro,"
            sSQL += "trdCodRubrica1,"
            sSQL += "trdReferencia1,"
            sSQL += "trdValor1,"
            sSQL += "trdCodRubrica2,"
            sSQL += "trdReferencia2,"
            sSQL += "trdValor2,"
            sSQL += "trdCodRubrica3,"
            sSQL += "trdReferencia3,"
            sSQL += "trdValor3,"

            sSQL += "trdDenRubrica1,"
            sSQL += "trdDenRubrica2,"
            sSQL += "trdDenRubrica3)"

            sSQL += " VALUES ("
            sSQL += mtrdNroEstacao & ","
            ' The company code has its quotes doubled here, while the title and the rubric names
            ' pass through CR_fCheckTexto before being quoted.
            sSQL += "'" & Replace(mtrdCodEmpresa, "'", "''") & "',"
            sSQL += mtrdCodPessoa & ","
            sSQL += mtrdNroPagina & ","
            sSQL += mtrdNroLinha & ","
            sSQL += "'" & CR_fCheckTexto(mtrdTituloQuadro) & "',"
            sSQL += mtrdCodRubrica1 & ","
            ' References and values pass through CR_DesformatVlr and are written unquoted, as
            ' numeric literals.
            sSQL += CR_DesformatVlr(mtrdReferencia1) & ","
            sSQL += CR_DesformatVlr(mtrdValor1) & ","

            sSQL += mtrdCodRubrica2 & ","
            sSQL += CR_DesformatVlr(mtrdReferencia2) & ","
            sSQL += CR_DesformatVlr(mtrdValor2) & ","

            sSQL += mtrdCodRubrica3 & ","
            sSQL += CR_DesformatVlr(mtrdReferencia3) & ","
            sSQL += CR_DesformatVlr(mtrdValor3) & ","

            sSQL += "'" & CR_fCheckTexto(mtrdDenRubrica1) & "',"
            sSQL += "'" & CR_fCheckTexto(mtrdDenRubrica2) & "',"
            sSQL += "'" & CR_fCheckTexto(mtrdDenRubrica3) & "')"


        Else

            ' *----------------------------------------------------------
            ' * Se registro já existente efetua alteração na tabela
            ' *----------------------------------------------------------

            sSQL = "UPDATE " & mvarBDEsquema & "TERMO_RESC_DETALHE SET "

            ' A value of 0 writes all three item columns. 21 also writes column 3, and 22 does
            ' the same in the next block. Any other value writes no item column and only the
            ' title is updated.
            If mvarColRubrica = 1 Or mvarColRubrica = 0 Or mvarColRubrica = 21 Then
                sSQL += "trdCodRubrica1 = " & mtrdCodRubrica1 & ","
                sSQL += "trdReferencia1 = " & CR_DesformatVlr(mtrdReferencia1) & ","
                sSQL += "trdValor1 = " & CR_DesformatVlr(mtrdValor1) & ","

                sSQL += "trdDenRubrica1 = '" & CR_fCheckTexto(mtrdDenRubrica1) & "',"

                ' Column 3 is written together with column 1 only for 21. Column 3's own block
                ' below handles only 3 and 0, so 0 never writes it twice.
                If mvarColRubrica = 21 Then
                    sSQL += "trdCodRubrica3 = " & mtrdCodRubrica3 & ","
                    sSQL += "trdReferencia3 = " & CR_DesformatVlr(mtrdReferencia3) & ","
                    sSQL += "trdValor3 = " & CR_DesformatVlr(mtrdValor3) & ","

                    sSQL += "trdDenRubrica3 = '" & CR_fCheckTexto(mtrdDenRubrica3) & "',"

                End If

            End If
            If mvarColRubrica = 2 Or mvarColRubrica = 0 Or mvarColRubrica = 22 Then

                sSQL += "trdCodRubrica2 = " & mtrdCodRubrica2 & ","
                sSQL += "trdReferencia2 = " & CR_DesformatVlr(mtrdReferencia2) & ","
                sSQL += "trdValor2 = " & CR_DesformatVlr(mtrdValor2) & ","

                sSQL += "trdDenRubrica2 = '" & CR_fCheckTexto(mtrdDenRubrica2) & "',"

                If mvarColRubrica = 22 Then
                    sSQL += "trdCodRubrica3 = " & mtrdCodRubrica3 & ","
                    sSQL += "trdReferencia3 = " & CR_DesformatVlr(mtrdReferencia3) & ","
                    sSQL += "trdValor3 = " & CR_DesformatVlr(mtrdValor3) & ","

                    sSQL += "trdDenRubrica3 = '" & CR_fCheckTexto(mtrdDenRubrica3) & "',"

                End If

            End If
            If mvarColRubrica = 3 Or mvarColRubrica = 0 Then

                sSQL += "trdCodRubrica3 = " & mtrdCodRubrica3 & ","
                sSQL += "trdReferencia3 = " & CR_DesformatVlr(mtrdReferencia3) & ","
                sSQL += "trdValor3 = " & CR_DesformatVlr(mtrdValor3) & ","

                sSQL += "trdDenRubrica3 = '" & CR_fCheckTexto(mtrdDenRubrica3) & "',"

            End If

            ' Each item block ends its assignments with a comma, and the title always comes last
            ' with none. This keeps the SET list well formed for every ColRubrica value.
            sSQL += "trdTituloQuadro ='" & CR_fCheckTexto(mtrdTituloQuadro) & "'"

            ' The update matches the full five-part key, so at most the one row that BuscaChave
            ' found is targeted.
            sSQL += " WHERE "
            sSQL += " trdNroEstacao = " & mtrdNroEstacao
            sSQL += " AND trdCodEmpresa ='" & Replace(mtrdCodEmpresa, "'", "''") & "'"
            sSQL += " AND trdCodPessoa = " & mtrdCodPessoa
            sSQL += " AND trdNroPagina = " & mtrdNroPagina
            sSQL += " AND trdNroLinha = " & mtrdNroLinha

        End If

        'Executa sql de inclusao/atualizacao
        mvarCn.Execute(sSQL)
        ' After an insert the key now exists, so a second Salva(1) on the same key returns 15
        ' instead of trying a duplicate insert.
        If Inclusao = 1 Then mvarChaveExiste = True

        'sucesso
        mvarRetorno = 0

Final_Salva:
        Exit Sub

TrataErro:
        ' When CR_TrataErros returns 4, the statement is rebuilt and run again. Any other result
        ' ends with Retorno 2 and leaves mvarChaveExiste unchanged.
        If CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva" & vbNewLine & sSQL) = 4 Then
            Resume MontaSQL

        Else
            mvarRetorno = 2
            Resume Final_Salva
        End If

    End Sub
#End Region

#Region "Moveção de Dados"
    ''' <summary>
    ''' Copies the cursor's current row into the mfin and mrub fields, sets Retorno 0 on success,
    ''' and sets Retorno 1 when there is no cursor or no current row.
    ''' </summary>
    Private Sub sMoveDados()

        On Error GoTo TrataErro

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        ElseIf mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        ' Every field read follows the same pattern: DBNull becomes 0 or "". Otherwise the value
        ' is converted, with monetary and reference values going through CR_fFormataValor.
        If IsDBNull(mvarDset.Fields("finCodigoRubrica").Value) Then
            mfinCodigoRubrica = 0
        Else
            mfinCodigoRubrica = CShort(mvarDset.Fields("finCodigoRubrica").Value)
        End If

        If IsDBNull(mvarDset.Fields("finValorReferencia").Value) Then
            mfinValorReferencia = 0
        Else
            mfinValorReferencia = CR_fFormataValor(mvarDset.Fields("finValorReferencia").Value)
        End If

        If IsDBNull(mvarDset.Fields("finValorMonetario").Value) Then
            mfinValorMonetario = 0
        Else
            mfinValorMonetario = CR_fFormataValor(mvarDset.Fields("finValorMonetario").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubTipo").Value) Then
            mrubTipo = ""
        Else
            mrubTipo = mvarDset.Fields("rubTipo").Value
        End If

        If IsDBNull(mvarDset.Fields("rubVinculacao").Value) Then
            mrubVinculacao = ""
        Else
            mrubVinculacao = mvarDset.Fields("rubVinculacao").Value
        End If

        If IsDBNull(mvarDset.Fields("rubTipoReferencia").Value) Then
            mrubTipoReferencia = ""
        Else
            mrubTipoReferencia = mvarDset.Fields("rubTipoReferencia").Value
        End If


        ' Also reached after skipped lines, so 0 here does not prove that every field was loaded.
        mvarRetorno = 0
        Exit Sub

TrataErro:
        Dim sMsg As Short

        ' When CR_TrataErros returns 5, execution goes on with the line after the one that failed,
        ' leaving that field at its previous value. Otherwise Retorno is 2 and the remaining
        ' fields are not read.
        sMsg = CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
        If sMsg = 5 Then
            Resume Next
        End If
        mvarRetorno = 2
        Exit Sub

    End Sub
#End Region

#Region "Exclusão"
    ''' <summary>
    ''' Runs a DELETE and reports 0 on success or 2 after CR_TrataErros. It does not reset
    ''' mvarChaveExiste, so a following Salva still acts on the earlier lookup.
    ''' </summary>
    Public Sub Exclui()
        ' * Exclui item de tabela de códigos
        ' * retorna sucesso (0) ou erro tratado (2)

        Dim sSQL As String = ""
        On Error GoTo TrataErro

        ' The condition uses only the station number, so every row with that station is removed,
        ' whatever company, person, page or line it has.
        sSQL = "DELETE FROM " & mvarBDEsquema & "TERMO_RESC_DETALHE"
        sSQL += " WHERE "
        sSQL += " trdNroEstacao = " & mtrdNroEstacao

        mvarCn.Execute(sSQL)
        mvarRetorno = 0

        Exit Sub

TrataErro:
        CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
        mvarRetorno = 2

    End Sub
#End Region

#Region "Paginação"
    ''' <summary>
    ''' Errors are not raised here. Retorno is 1 when there is no cursor or the cursor has passed
    ''' the last row, 2 when MoveNext fails, and otherwise is set by sMoveDados.
    ''' </summary>
    Public Sub LeProximo()
        On Error Resume Next

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        ' Clears any earlier error so that only a failure of MoveNext itself is reported as 2.
        Err.Clear()
        mvarDset.MoveNext()
        If Err.Number <> 0 Then
            mvarRetorno = 2
            Exit Sub
        End If

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        ' The new current row is loaded, and sMoveDados decides the final Retorno.
        sMoveDados()

    End Sub
#End Region

#Region "Construtores"
    ''' <summary>
    ''' Construction only runs the empty initializer. The connection, database type and key must all
    ''' be set through properties before any method is useful.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        Class_Initialize_VB6()

    End Sub

    Private Sub Class_Initialize_VB6()

    End Sub
#End Region

#Region "Destrutores"
    ''' <summary>
    ''' Closes and drops the recordset. The connection is left untouched.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        ' Errors are ignored so that disposal succeeds even when no cursor was ever opened.
        On Error Resume Next

        CR77Lib.CR_ReleaseObject(mvarDset)
        mvarDset = Nothing

    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The disposing flag is not checked, and a repeated call only repeats the release of a
    ''' recordset that is already Nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

#End Region

End Class
