' Keeps one unemployment-insurance row from SEG_DESEMPR, keyed by company code and person code, in
' private fields exposed as properties, and reads or writes it through an ADODB connection the
' caller supplies through BD. MontaSet runs the query, keeps the recordset in a shared cursor, and
' has sMoveDados copy the current row into the fields; LeProximo advances that cursor and copies
' again. Salva and Exclui build SQL from the same key fields. GetVlrRubRem and GetVlrSalCad use
' the global login connection rather than BD, and return values from the payroll tables. Every
' persisting method reports its outcome through Retorno.
Option Strict Off
Option Explicit On

Imports ADODB
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic

Friend Class oSeguroDesemp
	Implements IDisposable
	
	'---------------------------------------------------------------------------------------
	' Procedure : oSeguroDesemp
	' DateTime  : 25/04/2006 17:39
	' Purpose   : Dados para Seguro Desemprego
	'
	' CR-17173
	'---------------------------------------------------------------------------------------
	'
	'-> Class Objects
	Private mvarCn As ADODB.Connection
	''' <summary>
	''' Cursor shared by MontaSet, LeProximo and sMoveDados; it holds the row that the fields were
	''' last loaded from.
	''' </summary>
	Private mvarDset As ADODB.Recordset
	
	'-> Class Properties
	Private mvarRetorno As Short
	''' <summary>
	''' Result of the last MontaSet, sMoveDados, Exclui or Salva call: 0 for success, 1 when no row
	''' was found, 2 when an error was handled.
	''' </summary>
	Private mvarTotalSet As Boolean
	Private mvarOrdemSet As Short
	''' <summary>
	''' Starts at -1 in New, and MontaSet refuses to run while it still holds -1, so TipoBanco must
	''' be assigned first.
	''' </summary>
	Private mvarTipoBanco As Short
	
	'-> Class Fields
	'SEG_DESEMPR - Seguro Desemprego
	Private msdeCodEmpresa As String
	Private msdeCodPessoa As Integer
	Private msdeApMes As String
	Private msdeApSal As String
	Private msdePeMes As String
	Private msdePeSal As String
	Private msdeUlMes As String
	Private msdeUlSal As String
	Private msdeSomaUltSal As String
	Private msdeUl36Meses As String
	''' <summary>
	''' The only numeric data field besides CodPessoa; it is written unquoted in the INSERT and
	''' loaded as 0 when the column is null.
	''' </summary>
	Private msdeUl6Meses As Short
	
	
	'--------------------------------------------------------------------------------
	' CAMPOS: oSeguroDesemp
	'--------------------------------------------------------------------------------
	Public Property CodEmpresa() As String
		Get
			CodEmpresa = msdeCodEmpresa
		End Get
		Set(ByVal Value As String)
			msdeCodEmpresa = Value
		End Set
	End Property
	
	Public Property CodPessoa() As Integer
		Get
			CodPessoa = msdeCodPessoa
		End Get
		Set(ByVal Value As Integer)
			msdeCodPessoa = Value
		End Set
	End Property
	
	Public Property ApMes() As String
		Get
			ApMes = msdeApMes
		End Get
		Set(ByVal Value As String)
			msdeApMes = Value
		End Set
	End Property
	
	Public Property ApSal() As String
		Get
			ApSal = msdeApSal
		End Get
		Set(ByVal Value As String)
			msdeApSal = Value
		End Set
	End Property
	
	Public Property PeMes() As String
		Get
			PeMes = msdePeMes
		End Get
		Set(ByVal Value As String)
			msdePeMes = Value
		End Set
	End Property
	
	Public Property PeSal() As String
		Get
			PeSal = msdePeSal
		End Get
		Set(ByVal Value As String)
			msdePeSal = Value
		End Set
	End Property
	
	Public Property UlMes() As String
		Get
			UlMes = msdeUlMes
		End Get
		Set(ByVal Value As String)
			msdeUlMes = Value
		End Set
	End Property
	
	Public Property UlSal() As String
		Get
			UlSal = msdeUlSal
		End Get
		Set(ByVal Value As String)
			msdeUlSal = Value
		End Set
	End Property
	
	Public Property SomaUltSal() As String
		Get
			SomaUltSal = msdeSomaUltSal
		End Get
		Set(ByVal Value As String)
			msdeSomaUltSal = Value
		End Set
	End Property
	
	Public Property Ul36Meses() As String
		Get
			Ul36Meses = msdeUl36Meses
		End Get
		Set(ByVal Value As String)
			msdeUl36Meses = Value
		End Set
	End Property
	
	Public Property Ul6Meses() As Short
		Get
			Ul6Meses = msdeUl6Meses
		End Get
		Set(ByVal Value As Short)
			msdeUl6Meses = Value
		End Set
	End Property
	
	
	'--------------------------------------------------------------------------------
	' PROPRIEDADES : oSeguroDesemp
	'--------------------------------------------------------------------------------
	Public Property BD() As ADODB.Connection
		Get 
			BD = mvarCn
		End Get
		Set(ByVal Value As ADODB.Connection)
			mvarCn = Value
			' Supplying a connection also sets the TotalSet flag.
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
	
    Public WriteOnly Property OrdemSet() As Short
		Set(ByVal Value As Short)
			mvarOrdemSet = Value
		End Set
	End Property
	
	
	'--------------------------------------------------------------------------------
	' MÉTODOS : oSeguroDesemp
	'--------------------------------------------------------------------------------
	Public Sub MontaSet()
		' Each failure path below sets Retorno to 2, an empty result sets it to 1, and success is
		' left to sMoveDados to report.
		On Error GoTo Err_Descr
		
		Dim sCmd As String
		sCmd = ""
		
		'Verifica se o Banco foi informado
		If mvarCn Is Nothing Then
            VBLibrary.VB6Methods.MsgBox6("oSeguroDesemp:Banco de Dados não informado!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Método: MontaSet")
			mvarRetorno = 2
			Exit Sub
		End If
		
		'Verifica se o Tipo de Banco foi informado
		If mvarTipoBanco = -1 Then 
            VBLibrary.VB6Methods.MsgBox6("oSeguroDesemp:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Método: MontaSet")
			mvarRetorno = 2
			Exit Sub
		End If
		
		mvarDset = Nothing
		mvarDset = New ADODB.Recordset
		
		sCmd = "SELECT *" & " FROM SEG_DESEMPR"
		
		sCmd = sCmd & " WHERE "
		
		' Single quotes in the company code are doubled so the value stays inside its SQL literal;
		' for example O'X becomes 'O''X'.
		sCmd = sCmd & " sdeCodEmpresa ='" & Replace(msdeCodEmpresa, "'", "''") & "'"
		sCmd = sCmd & " AND sdeCodPessoa = " & CStr(msdeCodPessoa)
		
		' Execute returns a new recordset that replaces the empty one created just above.
		mvarDset = mvarCn.Execute(sCmd)
		
		If mvarDset.EOF Then
			'Nenhum valor encontrado
			mvarRetorno = 1 'ENOREG
			Exit Sub
		End If
		
		' A row exists here, so sMoveDados loads it and sets Retorno to 0.
		Call sMoveDados()
		
		Exit Sub
Err_Descr: 
		Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
		mvarRetorno = 2 'EINTERR
	End Sub
	
	''' <summary>
	''' Returns True even when no row matches, leaving rValor at 0; it returns False only when an
	''' error was caught and shown.
	''' </summary>
	Public Function GetVlrRubRem(ByVal pCompet As Integer, ByVal pCodPessoa As Integer, ByVal pRubRemCaged As Short, ByRef rValor As Double) As Boolean
		Dim sCmd As String
		Dim rs As ADODB.Recordset
		On Error GoTo Err_Descr
		
		sCmd = "SELECT finDtInicVigencia,fihDataPagto,finValorMonetario"
		
		GetVlrRubRem = False
		rValor = 0
		
		' Detail rows are joined to their header on all six key columns, so each amount belongs to
		' exactly one payroll header.
		sCmd = sCmd & " FROM FICHAFINANC_DETALHE, FICHAFINANC_HEADER"
		sCmd = sCmd & " WHERE finCodPessoa = fihCodPessoa"
		sCmd = sCmd & " AND finTipoFolha = fihTipoFolha"
		sCmd = sCmd & " AND finTipoFolhaSecund = fihTipoFolhaSecund"
		sCmd = sCmd & " AND finDataCompet = fihDataCompet"
		sCmd = sCmd & " AND finDtInicVigencia = fihDtInicVigencia"
		sCmd = sCmd & " AND finCaracFolha = fihCaracFolha"
		
		sCmd = sCmd & " AND fihCodPessoa=" & CStr(pCodPessoa)
		sCmd = sCmd & " AND fihDataCompet=" & CStr(pCompet)
		sCmd = sCmd & " AND finCodigoRubrica=" & CStr(pRubRemCaged)
		
		' Sorting both dates descending makes the first row the latest validity start, and among
		' equal starts the latest payment date; only that row's amount is read.
		sCmd = sCmd & " ORDER BY finDtInicVigencia DESC, fihDataPagto DESC"
		
		' Runs on the global login connection, not on the connection given through BD, so it works
		' even before BD is set.
		rs = CR77LibLogin.HSIS.BDConexao.Execute(sCmd)
		
		If Not rs.EOF Then
			rValor = CR77Lib.oLib.CR_fFormataValor(rs.Fields("finValorMonetario").Value)
		End If
		
		GetVlrRubRem = True
Sai: 
		rs = Nothing
		Exit Function
Err_Descr: 
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: GetVlrRubRem", 0)
		GetVlrRubRem = False
		Resume Sai
	End Function
	
	Public Function GetVlrSalCad(ByVal pCompet As Integer, ByVal pCodPessoa As Integer, ByRef rValor As Double) As Boolean
		Dim sCmd As String
		Dim rs As ADODB.Recordset
		On Error GoTo Err_Descr
		
		sCmd = "SELECT fihTipoSalario, fihSalario,fihHorasFisicas,fihDtInicVigencia,fihDataPagto"
		
		GetVlrSalCad = False
		rValor = 0
		
		' Headers are restricted to those whose secondary payroll type is marked as consolidating
		' in TIPOFOLHA.
		sCmd = sCmd & " FROM FICHAFINANC_HEADER, TIPOFOLHA WHERE "
		sCmd = sCmd & " fihCodPessoa=" & CStr(pCodPessoa)
		
		sCmd = sCmd & " AND fihDataCompet=" & CStr(pCompet)
		
		sCmd = sCmd & " AND fihTipoFolhaSecund=tflCodFolha"
		sCmd = sCmd & " AND tflFolhaConsolidadora = 1"

		sCmd = sCmd & " ORDER BY fihDtInicVigencia DESC, fihDataPagto DESC"
		
		rs = CR77LibLogin.HSIS.BDConexao.Execute(sCmd)
		
		If Not rs.EOF Then
			' Salary type 1 is multiplied by the physical hours, so 10.5 with 220 hours gives
			' 2310; any other type uses the salary as it stands.
			If rs.Fields("fihTipoSalario").Value = 1 Then
				rValor = CR77Lib.oLib.CR_fFormataValor(rs.Fields("fihSalario").Value * rs.Fields("fihHorasFisicas").Value)
			Else
				rValor = CR77Lib.oLib.CR_fFormataValor(rs.Fields("fihSalario").Value)
			End If
		End If
		
		GetVlrSalCad = True
Sai: 
		rs = Nothing
		Exit Function
Err_Descr: 
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: GetVlrSalCad", 0)
		GetVlrSalCad = False
		Resume Sai
	End Function
	
	Public Sub Salva()
		Dim sCmd As String
		Dim rs As ADODB.Recordset
		Dim iLinComp As Short
		
		On Error GoTo Err_Descr
		
		' Starts by assuming an INSERT is needed; finding an existing row for the same company and
		' person clears the flag.
		iLinComp = 1
		
		'verifica se já existe um registro no banco
		sCmd = "SELECT sdeCodPessoa FROM SEG_DESEMPR"
		
		rs = New ADODB.Recordset
		
		sCmd = sCmd & " WHERE sdeCodEmpresa ='" & Replace(msdeCodEmpresa, "'", "''") & "'"
		sCmd = sCmd & " AND sdeCodPessoa = " & CStr(msdeCodPessoa)
		
		rs = mvarCn.Execute(sCmd)
		
		If Not rs.EOF Then
			iLinComp = 0
		End If
		
TrataErro0: 
		If iLinComp = 1 Then
			sCmd = "INSERT INTO SEG_DESEMPR("
			sCmd = sCmd & "sdeCodEmpresa,"
			sCmd = sCmd & "sdeCodPessoa,"
			sCmd = sCmd & "sdeApMes,"
			sCmd = sCmd & "sdeApSal,"
			sCmd = sCmd & "sdePeMes,"
			sCmd = sCmd & "sdePeSal,"
			sCmd = sCmd & "sdeUlMes,"
			sCmd = sCmd & "sdeUlSal,"
			sCmd = sCmd & "sdeSomaUltSal,"
			sCmd = sCmd & "sdeUl36Meses,"
			sCmd = sCmd & "sdeUl6Meses)"
			
			sCmd = sCmd & " VALUES ("
			
			sCmd = sCmd & "'" & Replace(msdeCodEmpresa, "'", "''") & "',"
			sCmd = sCmd & CStr(msdeCodPessoa) & ","
			sCmd = sCmd & "'" & Replace(msdeApMes, "'", "''") & "',"
			sCmd = sCmd & "'" & Replace(msdeApSal, "'", "''") & "',"
			sCmd = sCmd & "'" & Replace(msdePeMes, "'", "''") & "',"
			sCmd = sCmd & "'" & Replace(msdePeSal, "'", "''") & "',"
			sCmd = sCmd & "'" & Replace(msdeUlMes, "'", "''") & "',"
			sCmd = sCmd & "'" & Replace(msdeUlSal, "'", "''") & "',"
			' SomaUltSal goes through the library's CR_fCheckTexto instead of Replace before it is
			' placed in quotes.
			sCmd = sCmd & "'" & CR77Lib.oLib.CR_fCheckTexto(msdeSomaUltSal) & "',"
			sCmd = sCmd & "'" & Replace(msdeUl36Meses, "'", "''") & "',"
			sCmd = sCmd & CStr(msdeUl6Meses) & ")"
		End If
		
		mvarCn.Execute(sCmd)
		
TrataErro1: 
		mvarRetorno = 0
		Exit Sub
		
Err_Descr: 
		' When the error routine answers 4, Resume retries the very statement that failed; any
		' other answer sets Retorno to 2 and jumps to the exit label.
		If CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva") = 4 Then
			Resume 
		End If
		mvarRetorno = 2 'EINTERR
		Resume TrataErro1
	End Sub
	
	''' <summary>
	''' Loads the current cursor row into the fields, replacing each null column with an empty
	''' string, or with 0 for the two numeric fields. With Option Strict Off, the assignments
	''' convert column values implicitly.
	''' </summary>
	Private Sub sMoveDados()
		'Esta rotina é usada para mover os dados da propriedades
		'da tela para os campos da classe
		
		On Error GoTo MoveDados_Error
		
		' Guard for calls from LeProximo or any other path where no query has run yet.
		If mvarDset Is Nothing Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		If mvarDset.EOF Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		If IsDBNull(mvarDset.Fields("sdeCodEmpresa").Value) Then
			msdeCodEmpresa = ""
		Else 
			msdeCodEmpresa = mvarDset.Fields("sdeCodEmpresa").Value
		End If
		
		If IsDBNull(mvarDset.Fields("sdeCodPessoa").Value) Then
			msdeCodPessoa = 0
		Else 
			msdeCodPessoa = mvarDset.Fields("sdeCodPessoa").Value
		End If
		
		If IsDBNull(mvarDset.Fields("sdeApMes").Value) Then
			msdeApMes = ""
		Else 
			msdeApMes = mvarDset.Fields("sdeApMes").Value
		End If
		
		If IsDBNull(mvarDset.Fields("sdeApSal").Value) Then
			msdeApSal = ""
		Else 
			msdeApSal = mvarDset.Fields("sdeApSal").Value
		End If
		
		If IsDBNull(mvarDset.Fields("sdePeMes").Value) Then
			msdePeMes = ""
		Else 
			msdePeMes = mvarDset.Fields("sdePeMes").Value
		End If
		
		If IsDBNull(mvarDset.Fields("sdePeSal").Value) Then
			msdePeSal = ""
		Else 
			msdePeSal = mvarDset.Fields("sdePeSal").Value
		End If
		
		If IsDBNull(mvarDset.Fields("sdeUlMes").Value) Then
			msdeUlMes = ""
		Else 
			msdeUlMes = mvarDset.Fields("sdeUlMes").Value
		End If
		
		If IsDBNull(mvarDset.Fields("sdeUlSal").Value) Then
			msdeUlSal = ""
		Else 
			msdeUlSal = mvarDset.Fields("sdeUlSal").Value
		End If
		
		If IsDBNull(mvarDset.Fields("sdeSomaUltSal").Value) Then
			msdeSomaUltSal = ""
		Else 
			msdeSomaUltSal = mvarDset.Fields("sdeSomaUltSal").Value
		End If
		
		If IsDBNull(mvarDset.Fields("sdeUl36Meses").Value) Then
			msdeUl36Meses = ""
		Else 
			msdeUl36Meses = mvarDset.Fields("sdeUl36Meses").Value
		End If
		
		If IsDBNull(mvarDset.Fields("sdeUl6Meses").Value) Then
			msdeUl6Meses = 0
		Else 
			msdeUl6Meses = mvarDset.Fields("sdeUl6Meses").Value
		End If
		
		' Reached only when every column was read without error, which marks a successful load.
		mvarRetorno = 0
		Exit Sub
MoveDados_Error: 
		Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
		mvarRetorno = 2 'EINTERR
	End Sub
	
	Public Sub Exclui()
		Dim sCmd As String
		
		On Error GoTo Exclui_Error
		
        sCmd = ""
		
		sCmd = "DELETE FROM SEG_DESEMPR"
		
		sCmd = sCmd & " WHERE "
		
		' The filter uses only the company code, so every row of that company is removed whatever
		' CodPessoa holds.
		sCmd = sCmd & " sdeCodEmpresa ='" & Replace(msdeCodEmpresa, "'", "''") & "'"
		
		mvarCn.Execute(sCmd)
		
		mvarRetorno = 0
		Exit Sub
Exclui_Error: 
		Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
		mvarRetorno = 2 'EINTERR
	End Sub
	
	''' <summary>
	''' Moves the cursor opened by MontaSet to the next row and loads it. Retorno is 1 when there is
	''' no cursor or the end is reached; otherwise it takes the value set by sMoveDados.
	''' </summary>
	Public Sub LeProximo()
        ' Errors raised here are ignored and execution continues, so Retorno is the only sign of
        ' what happened.
        On Error Resume Next
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1 'ENOREG
			Exit Sub
		End If
		
		mvarDset.MoveNext()
		
		If mvarDset.EOF Then
			mvarRetorno = 1 'ENOREG
			Exit Sub
		End If
		
		Call sMoveDados()
	End Sub
	
	
	Private Sub Class_Initialize_VB6()
	End Sub
	
	Private Sub Class_Terminate_VB6()
        On Error Resume Next
		' Only drops the reference to the recordset; the connection supplied through BD is left to
		' its owner.
		mvarDset = Nothing
		
	End Sub
	
	Public Sub New()
		MyBase.New()
		' The connection starts empty, so BD must be assigned before MontaSet, Salva or Exclui
		' will reach the database.
		mvarCn = Nothing
		mvarDset = Nothing
		' -1 is the value MontaSet treats as "database type not informed".
		mvarTipoBanco = -1
		
		' String fields start empty rather than Nothing, so SQL can be built before every property
		' has been set; CodPessoa and Ul6Meses start at 0.
		msdeCodEmpresa = ""
		msdeApMes = ""
		msdeApSal = ""
		msdePeMes = ""
		msdePeSal = ""
		msdeUlMes = ""
		msdeUlSal = ""
		msdeSomaUltSal = ""
		msdeUl36Meses = ""
		Class_Initialize_VB6
	End Sub
	
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Releasing the recordset is done here, so the runtime is told to skip finalization for
        ' this object.
        GC.SuppressFinalize(Me)
    End Sub

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Runs the release step whether disposing is True or False.
        Class_Terminate_VB6()
    End Sub
End Class
