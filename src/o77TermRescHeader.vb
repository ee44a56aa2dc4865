' Reads employee termination data by joining payroll header, employee and termination-selection
' tables, and maintains rows of TERMO_RESC_HEADER keyed by station number, company code and person
' code. Callers set the connection through BD, the database type through TipoBanco and the filters
' through the write-only properties. They then call MontaSet, which runs the query and copies the
' first row through sMoveDados, and LeProximo, which moves to each following row. To write,
' BuscaChave must run before Salva, because Salva uses the key-found flag to choose INSERT or
' UPDATE. Each operation reports its outcome through Retorno.
Option Strict Off
Option Explicit On
Friend Class o77TermRescHeader
	
    Implements IDisposable

	''' <summary>
	''' Set by BuscaChave from whether the key row was found. Salva reads it to choose insert or
	''' update, and a successful insert sets it to True, so a second Salva on the same object is
	''' treated as an update.
	''' </summary>
	Private mvarChaveExiste As Boolean ' local copy
    ''' <summary>
    ''' True only after BuscaChave's query completes. Salva refuses to run while it is False, and an
    ''' error inside BuscaChave resets it to False.
    ''' </summary>
    Private mvarBuscaChave As Boolean ' local copy
	Private mvarCn As ADODB.Connection 'local copy
	''' <summary>
	''' Cursor opened by MontaSet and shared with sMoveDados and LeProximo. Each MontaSet closes the
	''' previous one before replacing it.
	''' </summary>
	Private mvarDset As ADODB.Recordset 'local copy
	''' <summary>
	''' Status of the last operation: 0 success, 1 no row, 2 error. Salva also uses 15 and 45.
	''' </summary>
	Private mvarRetorno As Short 'local copy
	Private mvarTotalSet As Boolean 'local copy
	Private mvarOrdemSet As Short 'local copy
	''' <summary>
	''' The constructor sets -1 to mean "not informed", and MontaSet and BuscaChave stop while it
	''' stays -1. The value is passed to CR_FormatData so that date literals match the database
	''' type.
	''' </summary>
	Private mvarTipoBanco As Short 'local copy
	''' <summary>
	''' Prefix placed before TERMO_RESC_HEADER in BuscaChave, Salva and Exclui. MontaSet's query
	''' does not use it.
	''' </summary>
	Private mvarBDEsquema As String 'local copy
	
	'dados para tabela TERMO_RESC_HEADER
	
	Private mtrhNroEstacao As Integer
	''' <summary>
	''' With mtrhNroEstacao and mtrhCodPessoa this forms the TERMO_RESC_HEADER key. It also filters
	''' MontaSet by fihCodEmpresa.
	''' </summary>
	Private mtrhCodEmpresa As String
	''' <summary>
	''' MontaSet uses it as the filter when Opc is 2. sMoveDados then overwrites it with each
	''' fetched row's person (0 when null), so after a read it holds the current row's person and no
	''' longer the filter.
	''' </summary>
	Private mtrhCodPessoa As Integer
	''' <summary>
	''' This field and the totals and values below are only set by callers and written by Salva.
	''' MontaSet never loads them.
	''' </summary>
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
	
	' parametros de retrieve
	Private mvarCompetencia As Integer
	Private mvarTpFolha As String
	''' <summary>
	''' The date parameters are kept as Object and turned into SQL literals by CR_FormatData for the
	''' chosen database type.
	''' </summary>
	Private mvarDtIniVig As Object
	Private mvarFolhaComplem As Short
	Private mvarDataIni As Object
	Private mvarDataFim As Object
	Private mvarFilial As Short
	Private mvarLotac As String
    Private mvarDtFimVig As Object
	Private mvarIdProc As String
	''' <summary>
	''' Selects MontaSet's scope filter: 0 branch, 1 branch and lotação, 2 one person, 5 GPS code.
	''' Value 3 with a non-blank CodArea joins the area tables. Any other value adds no scope
	''' filter.
	''' </summary>
	Private mvarOpc As Short
	''' <summary>
	''' Any value other than 2 adds an upper bound on fihDtFimVigencia using DtFimVig.
	''' </summary>
	Private mvarTipoFlCalc As Short
	Private mvarCodGPS As Short
	
	''' <summary>
	''' Object so that it can hold either the column's date or an empty string when the column is
	''' null.
	''' </summary>
	Private mtrhDtAvisoPrevio As Object
	Private mtrhAvisoIndenizado As Short
	Private mtrhDtInicPerAquisitivo As Object
	
    ''' <summary>
    ''' The read-only values from here down are filled only by sMoveDados from the current row, with
    ''' 0 for null.
    ''' </summary>
    Private mtrhAvosFeriasVenc As Double ' Avos de Ferias Vencidas
    Private mtrhPensaoAlimFGTS As Double
    Private mtrhHorasDia As Double
	
    Private mtrhAvosFeriasProp As Double ' Avos de Ferias Proporcionais
    Private mtrhAvos13Salario As Double 'Avos de 13 Salario
	
	''' <summary>
	''' Used only together with Opc 3. If it is blank or whitespace, the area join is skipped
	''' entirely.
	''' </summary>
	Private mvarCodArea As String
		
	Public Property NroEstacao() As Integer
		Get 
			NroEstacao = mtrhNroEstacao
		End Get
		Set(Value As Integer)
			mtrhNroEstacao = Value
		End Set
	End Property
	
	Public Property CodEmpresa() As String
		Get
			CodEmpresa = mtrhCodEmpresa
		End Get
		Set(Value As String)
			mtrhCodEmpresa = Value
		End Set
	End Property
	
	Public Property CodPessoa() As Integer
		Get
			CodPessoa = mtrhCodPessoa
		End Get
		Set(Value As Integer)
			mtrhCodPessoa = Value
		End Set
	End Property
	
	Public Property RemFinsResc() As Double
		Get
			RemFinsResc = mtrhRemFinsResc
		End Get
		Set(Value As Double)
			mtrhRemFinsResc = Value
		End Set
	End Property
	
	Public Property PensaoAlim() As Double 
		Get
			PensaoAlim = mtrhPensaoAlim
		End Get
		Set(Value As Double)
			mtrhPensaoAlim = Value
		End Set
	End Property

    Public Property PensaoAlimFGTS() As Double
        Get
            PensaoAlimFGTS = mtrhPensaoAlimFGTS
        End Get
        Set(ByVal Value As Double)
            mtrhPensaoAlimFGTS = Value
        End Set
    End Property
	
	''' <summary>
	''' Comes from fihHorasDia on the current MontaSet row, or 0 when that column is null.
	''' </summary>
	Public ReadOnly Property HorasDia As Double
		Get
			HorasDia = mtrhHorasDia
		End Get
	End Property
	
	Public Property totProv() As Double
		Get
			totProv = mtrhTotProv
		End Get
		Set(Value As Double)
			mtrhTotProv = Value
		End Set
	End Property
	
	Public Property totDesc() As Double 
		Get
			totDesc = mtrhTotDesc
		End Get
		Set(Value As Double)
			mtrhTotDesc = Value
		End Set
	End Property
	
	Public ReadOnly Property AvosFeriasVenc() As Double 
		Get
			AvosFeriasVenc = mtrhAvosFeriasVenc
		End Get
	End Property
	
	Public ReadOnly Property AvosFeriasProp() As Double 
		Get
			AvosFeriasProp = mtrhAvosFeriasProp
		End Get
	End Property
	
	Public ReadOnly Property Avos13Salario() As Double 
		Get
			Avos13Salario = mtrhAvos13Salario
		End Get
	End Property
	
	Public Property TotLiq() As Double 
		Get
			TotLiq = mtrhTotLiq
		End Get
		Set(Value As Double)
			mtrhTotLiq = Value
		End Set
	End Property
	
	Public Property Valor1() As Double 
		Get
			Valor1 = mtrhValor1
		End Get
		Set(Value As Double)
			mtrhValor1 = Value
		End Set
	End Property
	
	Public Property Valor2() As Double 
		Get
			Valor2 = mtrhValor2
		End Get
		Set(Value As Double)
			mtrhValor2 = Value
		End Set
	End Property
	
	Public Property Valor3() As Double 
		Get
			Valor3 = mtrhValor3
		End Get
		Set(Value As Double)
			mtrhValor3 = Value
		End Set
	End Property
	
	Public Property Valor4() As Double 
		Get
			Valor4 = mtrhValor4
		End Get
		Set(Value As Double)
			mtrhValor4 = Value
		End Set
	End Property
	
	Public Property Valor5() As Double 
		Get
			Valor5 = mtrhValor5
		End Get
		Set(Value As Double)
			mtrhValor5 = Value
		End Set
	End Property
	
	Public Property TotPag() As Short 
		Get
			TotPag = mtrhTotPag
		End Get
		Set(Value As Short)
			mtrhTotPag = Value
		End Set
	End Property
	
	Public Property TipoSal() As Short 
		Get
			TipoSal = mtrhTipoSal
		End Get
		Set(Value As Short)
			mtrhTipoSal = Value
		End Set
	End Property
	
	''' <summary>
	''' The single connection used by every query and command in the class. MontaSet checks that it
	''' is set before querying.
	''' </summary>
	Public Property BD() As ADODB.Connection
		Get
			BD = mvarCn
		End Get
		Set(Value As ADODB.Connection)
			mvarCn = Value
			mvarTotalSet = True
		End Set
	End Property
	
	
	''' <summary>
	''' Callers read this after each MontaSet, LeProximo, Salva or Exclui to tell data, end of rows
	''' or failure apart.
	''' </summary>
	Public ReadOnly Property Retorno() As Short 
		Get
			Retorno = mvarRetorno
		End Get
	End Property
	
	Public WriteOnly Property TotalSet() As Boolean 
		Set(Value As Boolean)
			mvarTotalSet = Value
		End Set
	End Property
	
	
	Public WriteOnly Property Competencia() As Integer
		Set(Value As Integer)
			mvarCompetencia = Value
		End Set
	End Property
	
	Public WriteOnly Property TpFolha() As String 
		Set(Value As String)
			mvarTpFolha = Value
		End Set
	End Property
	
	Public WriteOnly Property DtIniVig As Object
        Set(Value As Object) 
			mvarDtIniVig = Value
		End Set
	End Property
	
	Public WriteOnly Property FolhaComplem() As Short
		Set(Value As Short)
			mvarFolhaComplem = Value
		End Set
	End Property
	
	Public WriteOnly Property Opc() As Short 
		Set(Value As Short)
			mvarOpc = Value
		End Set
	End Property
	
	Public WriteOnly Property CodGPS() As Short 
		Set(Value As Short)
			mvarCodGPS = Value
		End Set
	End Property
	
	Public WriteOnly Property DataIni() As Object
        Set(Value As Object) 
			mvarDataIni = Value
		End Set
	End Property
	
	Public WriteOnly Property DataFim() As Object
        Set(Value As Object)
            mvarDataFim = Value
        End Set
	End Property
	
	Public WriteOnly Property Filial() As Short
		Set(Value As Short)
			mvarFilial = Value
		End Set
	End Property
	
	Public WriteOnly Property TipoFlCalc() As Short 
		Set(Value As Short)
			mvarTipoFlCalc = Value
		End Set
	End Property
	
	Public WriteOnly Property Lotac() As String 
		Set(Value As String)
			mvarLotac = Value
		End Set
	End Property
	
    Public WriteOnly Property DtFimVig As Object
        Set(Value As Object)
            mvarDtFimVig = Value
        End Set
    End Property
	
	Public WriteOnly Property IdProc() As String 
		Set(Value As String)
			mvarIdProc = Value
		End Set
	End Property
	
	Public WriteOnly Property TipoBanco() As Short 
		Set(Value As Short)
			mvarTipoBanco = Value
		End Set
	End Property
	
	Public WriteOnly Property OrdemSet() As Short
		Set(Value As Short)
			mvarOrdemSet = Value
		End Set
	End Property
	
	Public WriteOnly Property CodArea As String
		Set(Value As String)
			mvarCodArea = Value
		End Set
	End Property
	
	'Esquema do Banco de Dados
	Public WriteOnly Property BDEsquema() As String 
		Set(Value As String)
			mvarBDEsquema = Value
			' Appends a dot so a schema such as "ESQ" becomes "ESQ." and the table name reads
			' "ESQ.TERMO_RESC_HEADER". An empty value stays empty, so the table name is used
			' unqualified.
			If mvarBDEsquema <> "" Then
				If Right(mvarBDEsquema, 1) <> "." Then
					mvarBDEsquema = mvarBDEsquema & "."
				End If
			End If
		End Set
	End Property
	
	''' <summary>
	''' Builds one SELECT from the filter fields, opens it into mvarDset and loads the first row.
	''' Retorno is 1 when nothing matches and 2 on a missing connection, a missing database type or
	''' a query error.
	''' </summary>
	Public Sub MontaSet()
		'*** Dimensiona variaveis
		
		Dim sSQL As String
		
		sSQL = ""
		
		'*** Valida Conexao
		
		If mvarCn Is Nothing Then
			VBLibrary.VB6Methods.MsgBox6("oTermRescHeader:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
			mvarRetorno = 2 '2=erro
			Exit Sub
		End If
		
		'*** Valida Tipo Banco
		
		If mvarTipoBanco = -1 Then
			VBLibrary.VB6Methods.MsgBox6("oTermRescHeader:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
			mvarRetorno = 2 '2=erro
			Exit Sub
		End If
		
		' The handler is enabled only after the two checks, so those failures show a message box
		' instead of going through CR_TrataErros.
		On Error GoTo TrataErro
		
		'*** Destr¢i recordset
		
		If Not mvarDset Is Nothing Then
            ' Closing the previous cursor first lets MontaSet be called repeatedly without leaving
            ' recordsets open.
            mvarDset.Close()
			mvarDset = Nothing
        End If

        sSQL = "SELECT * "

        ' The three tables are joined by the WHERE conditions on fihCodPessoa, pffCodPessoa and
        ' rscCodPessoa added further down.
        sSQL = sSQL & " FROM FICHAFINANC_HEADER, PESSOA_FIS_FUNC, SELECAO_RESCISAO "

        ' This condition must stay identical to the one guarding the area join conditions below.
        ' Those conditions reference these two tables, and without them the added tables would be
        ' unjoined.
        If mvarOpc = 3 And Trim(mvarCodArea) <> "" Then
            sSQL = sSQL & " , CAD_AREA_LOTACAO, PESSOA_FUNC "
        End If
		
		'*** Where ***
		
		sSQL = sSQL & " WHERE fihCodEmpresa = '" & Replace(mtrhCodEmpresa, "'", "''") & "'"
		
		' The competence is numeric and concatenated without quotes, while text filters have
		' single quotes doubled.
		sSQL = sSQL & " AND fihDataCompet = " & mvarCompetencia
		
        sSQL = sSQL & " AND fihTipoFolhaSecund = '" & Replace(mvarTpFolha, "'", "''") & "'"
		
        sSQL = sSQL & " AND fihDtInicVigencia >= " & CR77Lib.oLib.CR_FormatData(mvarDtIniVig, mvarTipoBanco)
		
		sSQL = sSQL & " AND fihCaracFolha = " & mvarFolhaComplem
		
		sSQL = sSQL & " AND fihCodPessoa = pffCodPessoa"
		
		sSQL = sSQL & " AND pffCodPessoa = rscCodPessoa"
		
        ' BETWEEN includes both ends, so terminations dated exactly on DataIni or DataFim are
        ' returned.
        sSQL = sSQL & " AND pffDtRescisao BETWEEN " & CR77Lib.oLib.CR_FormatData(mvarDataIni, mvarTipoBanco)
		
        sSQL = sSQL & " AND " & CR77Lib.oLib.CR_FormatData(mvarDataFim, mvarTipoBanco)
		
		' Only one scope branch applies. For example, Opc 1 with Filial 3 and Lotac "A1" adds both
		' fihNroFilial = 3 and fihCodLotacao = 'A1'.
		If mvarOpc = 0 Then ' Por Filial
			sSQL = sSQL & " AND fihNroFilial = " & mvarFilial
		ElseIf mvarOpc = 1 Then ' Por Filial e Lotação
			sSQL = sSQL & " AND fihNroFilial = " & mvarFilial
			sSQL = sSQL & " AND fihCodLotacao = '" & Replace(mvarLotac, "'", "''") & "'"
		ElseIf mvarOpc = 2 Then ' Por Trabalhador
			sSQL = sSQL & " AND fihCodPessoa =" & mtrhCodPessoa
        ElseIf mvarOpc = 5 Then ' Por GPS
            sSQL = sSQL & " AND fihCodGRPS =" & CStr(mvarCodGPS)
        End If
		
		If mvarOpc = 3 And Trim(mvarCodArea) <> "" Then
			sSQL = sSQL & " AND pfuCodPessoa = pffCodPessoa"
			sSQL = sSQL & " AND CAD_AREA_LOTACAO.CodLotacao = pfuCodLotacao"
			sSQL = sSQL & " AND CAD_AREA_LOTACAO.CodEmpresa ='" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "'"
			sSQL = sSQL & " AND CAD_AREA_LOTACAO.CodArea = '" & Replace(mvarCodArea, "'", "''") & "'"
		End If
		
        ' With TipoFlCalc equal to 2, payroll headers are not bounded by their end-of-validity
        ' date.
        If mvarTipoFlCalc <> 2 Then
            sSQL = sSQL & " and  fihDtFimVigencia <= " & CR77Lib.oLib.CR_FormatData(mvarDtFimVig, mvarTipoBanco)
        End If
		
		' An empty IdProc leaves every selection row of the matched people eligible.
		If mvarIdProc <> "" Then
			sSQL = sSQL & " AND SELECAO_RESCISAO.rscIdSelecao = '" & Replace(mvarIdProc, "'", "''") & "'"
		End If
		
		Dim sSQLAux As String
		
		' The library builds an access-restriction clause for the logged-in company over the
		' branch and lotação columns. Its text is concatenated as returned after the last
		' condition.
		sSQLAux = CR77Lib.CR_GetSqlAplRestricao((CR77LibLogin.HSIS.CodEmpresa), "fihNroFilial", "fihCodLotacao", CType(CR77Lib.oModObj.CR_TipoRestricao, Global.CR77Lib.crEnumTipoRestricao))
		sSQL = sSQL & sSQLAux
		
		mvarDset = mvarCn.Execute(sSQL, , 0)
		
		' With no rows, the loaded fields keep whatever values they held before this call.
		If mvarDset.EOF Then
			mvarRetorno = 1 '1=EOF ou BOF
			Exit Sub
		End If
		
		' Copies the first row and sets Retorno to 0 when it succeeds.
		sMoveDados()
		
		
		Exit Sub
		
TrataErro: 
		CR77Lib.oErr.CR_TrataErros((Err.Number), (Err.Description), CType(0, Global.CR77Lib.crEnumParada), "Método: MontaSet")
		mvarRetorno = 2 '2=erro
		Exit Sub
	End Sub
	
    Public ReadOnly Property AvisoIndenizado As Short
        Get
            AvisoIndenizado = mtrhAvisoIndenizado
        End Get
    End Property

    Public ReadOnly Property DtAvisoPrevio As Object
        Get
            DtAvisoPrevio = mtrhDtAvisoPrevio
        End Get
    End Property

    Public ReadOnly Property DtInicPerAquisitivo As Object
        Get
            DtInicPerAquisitivo = mtrhDtInicPerAquisitivo
        End Get
    End Property

    ''' <summary>
    ''' Checks whether a TERMO_RESC_HEADER row exists for the current station, company and person.
    ''' It records the answer for Salva and closes its own recordset. It does not change Retorno.
    ''' When TipoBanco is -1 it returns False and leaves the search flag as it was.
    ''' </summary>
    Public Function BuscaChave() As Boolean


        'dimensiona variáveis

        Dim sSQL As String
        Dim dset As ADODB.Recordset

        sSQL = ""


        '*** Valida Tipo Banco

        If mvarTipoBanco = -1 Then
            VBLibrary.VB6Methods.MsgBox6("oTermRescHeader:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: BuscaChave")
            Exit Function
        End If

        On Error GoTo TrataErro


        sSQL = "SELECT * FROM " & mvarBDEsquema & "TERMO_RESC_HEADER"
        sSQL = sSQL & " WHERE "
        sSQL = sSQL & " trhNroEstacao = " & mtrhNroEstacao
        sSQL = sSQL & " AND trhCodEmpresa ='" & Replace(mtrhCodEmpresa, "'", "''") & "'"
        sSQL = sSQL & " AND trhCodPessoa = " & mtrhCodPessoa


        dset = mvarCn.Execute(sSQL, , 0)

        If dset.EOF Then
            mvarChaveExiste = False
            BuscaChave = False
        Else
            mvarChaveExiste = True
            BuscaChave = True
        End If

        ' Reached only when the query ran, which allows Salva to proceed.
        mvarBuscaChave = True

' Both the success path and the error path, through Resume, end here so the temporary recordset is
' closed.
TrataFim:
        If Not dset Is Nothing Then
            dset.Close()
        End If
        dset = Nothing

        Exit Function

TrataErro:
        CR77Lib.oErr.CR_TrataErros((Err.Number), (Err.Description), CType(0, Global.CR77Lib.crEnumParada), "Método: BuscaChave")
        mvarBuscaChave = False
        BuscaChave = False
        Resume TrataFim

    End Function


    ''' <summary>
    ''' Modes: key missing with pModo 1 inserts; key missing with any other mode sets Retorno to 45;
    ''' key present with pModo 1 sets Retorno to 15; key present with any other mode updates.
    ''' Retorno is 0 after a successful command.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)

        ' Modo 1 - Inclusão
        ' Modo 2 - Alteração

        'dimensiona variávias

        Dim sSQL As String
        Dim iModo As Short

        sSQL = ""

        If mvarBuscaChave = False Then
            VBLibrary.VB6Methods.MsgBox6("oTermRescHeader:Método BuscaChave não executado!", MsgBoxStyle.Critical, "Método: Salva")
            mvarRetorno = 2 '2=erro
            Exit Sub
        End If

        On Error GoTo TrataErro

        If mvarChaveExiste = False Then
            If pModo = 1 Then
                iModo = 1
            Else
                mvarRetorno = 45
                Exit Sub
            End If
        Else
            If pModo = 1 Then
                mvarRetorno = 15
                Exit Sub
            Else
                iModo = 0
            End If
        End If

' Target of the timeout Resume. The statement is rebuilt and run again as long as CR_TrataErros
' reports a timeout.
MontaSQL:
        If iModo = 1 Then

            sSQL = "INSERT INTO " & mvarBDEsquema & "TERMO_RESC_HEADER("
            sSQL = sSQL & "trhNroEstacao,"
            sSQL = sSQL & "trhCodEmpresa,"
            sSQL = sSQL & "trhCodPessoa,"
            sSQL = sSQL & "trhRemFinsResc,"
            sSQL = sSQL & "trhPensaoAlim,"
            sSQL = sSQL & "trhTotProv,"
            sSQL = sSQL & "trhTotDesc,"
            sSQL = sSQL & "trhTotLiq,"
            sSQL = sSQL & "trhValor1,"
            sSQL = sSQL & "trhValor2,"
            sSQL = sSQL & "trhValor3,"
            sSQL = sSQL & "trhValor4,"
            sSQL = sSQL & "trhValor5,"
            sSQL = sSQL & "trhTotPag,"
            sSQL = sSQL & "trhTipoSal,"
            sSQL = sSQL & "trhPensaoAlimFGTS)"
            sSQL = sSQL & " VALUES ("
            sSQL = sSQL & "" & mtrhNroEstacao & ","
            sSQL = sSQL & "'" & Replace(mtrhCodEmpresa, "'", "''") & "',"
            sSQL = sSQL & "" & mtrhCodPessoa & ","
            ' CR_DesformatVlr turns each Double into the numeric text placed directly in the
            ' statement.
            sSQL = sSQL & "" & CR77Lib.oLib.CR_DesformatVlr(mtrhRemFinsResc) & ","
            sSQL = sSQL & "" & CR77Lib.oLib.CR_DesformatVlr(mtrhPensaoAlim) & ","
            sSQL = sSQL & "" & CR77Lib.oLib.CR_DesformatVlr(mtrhTotProv) & ","
            sSQL = sSQL & "" & CR77Lib.oLib.CR_DesformatVlr(mtrhTotDesc) & ","
            sSQL = sSQL & "" & CR77Lib.oLib.CR_DesformatVlr(mtrhTotLiq) & ","
            sSQL = sSQL & "" & CR77Lib.oLib.CR_DesformatVlr(mtrhValor1) & ","
            sSQL = sSQL & "" & CR77Lib.oLib.CR_DesformatVlr(mtrhValor2) & ","
            sSQL = sSQL & "" & CR77Lib.oLib.CR_DesformatVlr(mtrhValor3) & ","
            sSQL = sSQL & "" & CR77Lib.oLib.CR_DesformatVlr(mtrhValor4) & ","
            sSQL = sSQL & "" & CR77Lib.oLib.CR_DesformatVlr(mtrhValor5) & ","
            sSQL = sSQL & "" & mtrhTotPag & ","
            sSQL = sSQL & "" & mtrhTipoSal & ","
            sSQL = sSQL & "" & CR77Lib.oLib.CR_DesformatVlr(mtrhPensaoAlimFGTS) & ")"
        Else
            ' The update leaves the three key columns untouched and targets the row by those keys.
            sSQL = "UPDATE " & mvarBDEsquema & "TERMO_RESC_HEADER SET "
            sSQL = sSQL & "trhRemFinsResc = " & CR77Lib.oLib.CR_DesformatVlr(mtrhRemFinsResc) & ","
            sSQL = sSQL & "trhPensaoAlim = " & CR77Lib.oLib.CR_DesformatVlr(mtrhPensaoAlim) & ","
            sSQL = sSQL & "trhTotProv = " & CR77Lib.oLib.CR_DesformatVlr(mtrhTotProv) & ","
            sSQL = sSQL & "trhTotDesc = " & CR77Lib.oLib.CR_DesformatVlr(mtrhTotDesc) & ","
            sSQL = sSQL & "trhTotLiq = " & CR77Lib.oLib.CR_DesformatVlr(mtrhTotLiq) & ","
            sSQL = sSQL & "trhValor1 = " & CR77Lib.oLib.CR_DesformatVlr(mtrhValor1) & ","
            sSQL = sSQL & "trhValor2 = " & CR77Lib.oLib.CR_DesformatVlr(mtrhValor2) & ","
            sSQL = sSQL & "trhValor3 = " & CR77Lib.oLib.CR_DesformatVlr(mtrhValor3) & ","
            sSQL = sSQL & "trhValor4 = " & CR77Lib.oLib.CR_DesformatVlr(mtrhValor4) & ","
            sSQL = sSQL & "trhValor5 = " & CR77Lib.oLib.CR_DesformatVlr(mtrhValor5) & ","
            sSQL = sSQL & "trhTotPag = " & mtrhTotPag & ","
            sSQL = sSQL & "trhTipoSal = " & mtrhTipoSal & ","
            sSQL = sSQL & "trhPensaoAlimFGTS = " & CR77Lib.oLib.CR_DesformatVlr(mtrhPensaoAlimFGTS)
            sSQL = sSQL & " WHERE "
            sSQL = sSQL & " trhNroEstacao = " & mtrhNroEstacao
            sSQL = sSQL & " AND trhCodEmpresa ='" & Replace(mtrhCodEmpresa, "'", "''") & "'"
            sSQL = sSQL & " AND trhCodPessoa = " & mtrhCodPessoa

        End If

        mvarCn.Execute(sSQL)
        ' Marks the row as existing, so a later Salva with pModo 1 on this object returns 15.
        If iModo = 1 Then mvarChaveExiste = True

        mvarRetorno = 0

TrataFim:
        Exit Sub

TrataErro:
		' The failing SQL text is passed along with the error so that the handler receives it.
		Select Case CR77Lib.oErr.CR_TrataErros((Err.Number), (Err.Description), CType(0, Global.CR77Lib.crEnumParada), "Método: Salva" & vbNewLine & sSQL)
			Case CR77Lib.crEnumErro.crErroTimeOut
				Resume MontaSQL
		End Select
		mvarRetorno = 2 '2=erro
		Resume TrataFim
	End Sub
	
	''' <summary>
	''' Copies the person, notice, acquisition-period, vacation and thirteenth-salary fields of the
	''' current row into the read-only members. Null columns become 0 for numbers and an empty
	''' string for dates.
	''' </summary>
	Private Sub sMoveDados()
		On Error GoTo TrataErro
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1 '1=EOF ou BOF
			Exit Sub
		End If
		
		If mvarDset.EOF Then
			mvarRetorno = 1 '1=EOF ou BOF
			Exit Sub
		End If
		
        With mvarDset
            If IsDBNull(.Fields("fihCodPessoa").Value) Then
                mtrhCodPessoa = 0
            Else
                mtrhCodPessoa = .Fields("fihCodPessoa").Value
            End If

            If IsDBNull(.Fields("pffAvisoIndenizado").Value) Then
                mtrhAvisoIndenizado = 0
            Else
                mtrhAvisoIndenizado = .Fields("pffAvisoIndenizado").Value
            End If

            If IsDBNull(.Fields("pffDtAvisoPrevio").Value) Then
                mtrhDtAvisoPrevio = ""
            Else
                mtrhDtAvisoPrevio = .Fields("pffDtAvisoPrevio").Value
            End If

            If IsDBNull(.Fields("rscDtInicPerAquisitivo").Value) Then
                mtrhDtInicPerAquisitivo = ""
            Else
                mtrhDtInicPerAquisitivo = .Fields("rscDtInicPerAquisitivo").Value
            End If

            If IsDBNull(.Fields("rscAvosFeriasVenc").Value) Then
                mtrhAvosFeriasVenc = 0
            Else
                mtrhAvosFeriasVenc = .Fields("rscAvosFeriasVenc").Value
            End If

            If IsDBNull(.Fields("fihHorasDia").Value) Then
                mtrhHorasDia = 0
            Else
                mtrhHorasDia = .Fields("fihHorasDia").Value
            End If

            If IsDBNull(.Fields("rscAvosFeriasProp").Value) Then
                mtrhAvosFeriasProp = 0
            Else
                mtrhAvosFeriasProp = .Fields("rscAvosFeriasProp").Value
            End If

            If IsDBNull(.Fields("rscAvos13Salario").Value) Then
                mtrhAvos13Salario = 0
            Else
                mtrhAvos13Salario = .Fields("rscAvos13Salario").Value
            End If
        End With
		
		mvarRetorno = 0
		
		Exit Sub
		
TrataErro: 
		' On the library's EOF error code, execution resumes at the statement after the failing
		' one. The remaining fields are still copied and Retorno ends as 0.
		Select Case CR77Lib.oErr.CR_TrataErros((Err.Number), (Err.Description), CType(0, Global.CR77Lib.crEnumParada), "Método: MoveDados")
			Case CR77Lib.crEnumErro.crErroRecordsetEOF
				Resume Next
		End Select
		mvarRetorno = 2 '2=erro
		Exit Sub
	End Sub
	
	''' <summary>
	''' The DELETE filters only by station number, so it removes that station's rows for every
	''' company and person. It does not reset the key-found flag.
	''' </summary>
	Public Sub Exclui()
		
		'dimensiona variables
		
		Dim sSQL As String
		
		sSQL = ""
		
		On Error GoTo TrataErro
		
		'*** MONTA INSTRUCAO SQL
		
		sSQL = "DELETE FROM " & mvarBDEsquema & "TERMO_RESC_HEADER"
		sSQL = sSQL & " WHERE "
		sSQL = sSQL & " trhNroEstacao = " & mtrhNroEstacao
		mvarCn.Execute(sSQL)
		
		mvarRetorno = 0
		
		Exit Sub
		
TrataErro: 
		CR77Lib.oErr.CR_TrataErros((Err.Number), (Err.Description), CType(0, Global.CR77Lib.crEnumParada), "Método: Exclui")
		mvarRetorno = 2 '2=erro
		Exit Sub
	End Sub
	
	''' <summary>
	''' Moves the MontaSet cursor one row forward and loads it. Retorno is 1 past the last row or
	''' with no cursor, and 2 if the move fails.
	''' </summary>
	Public Sub LeProximo()
		
		' Errors are not raised here; a failed MoveNext sets Retorno to 2.
		On Error Resume Next
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1 '1=EOF ou BOF
			Exit Sub
		End If
		
		' The error is cleared just before the move so that the check below reflects only
		' MoveNext.
		Err.Clear()
		mvarDset.MoveNext()
		If Err.Number <> 0 Then
			mvarRetorno = 2 '2=erro
			Exit Sub
		End If
		
		If mvarDset.EOF Then
			mvarRetorno = 1 '1=EOF ou BOF
			Exit Sub
		End If
		
		sMoveDados()
		
	End Sub
	
	Private Sub Class_Initialize_VB6()
	End Sub

    ''' <summary>
    ''' Sets -1 as the "type not informed" marker and starts the string fields as empty strings.
    ''' Trim, Replace and concatenation in the queries therefore work with text rather than Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        mvarChaveExiste = False
        mvarBuscaChave = False
        mvarCn = Nothing
        mvarDset = Nothing
        mvarTipoBanco = -1
        mvarBDEsquema = ""
        mtrhCodEmpresa = ""
        mvarTpFolha = ""
        mvarLotac = ""
        mvarIdProc = ""
        mvarCodArea = ""
        Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Closes the recordset and drops the reference. The connection set through BD is
    ''' left open for the caller.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        CR77Lib.CR_ReleaseObject(mvarDset)
        mvarDset = Nothing
    End Sub

    ''' <summary>
    ''' Dispose closes only the recordset; it never closes the connection.
    ''' </summary>
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        System.GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Runs the same recordset cleanup whether disposing is True or False.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)

        Class_Terminate_VB6()

    End Sub
End Class
