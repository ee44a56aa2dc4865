' Reads and appends rows of the PARAMETRO_INSTALACAO table one row at a time, using the NroParam,
' NomeParam and Conteudo properties as the current row. Abre runs the query ordered by sequence
' number and loads the first row. LeProximo moves that same recordset forward and loads each next
' row, so Abre must run before LeProximo. Salva inserts the current property values as a new row.
' Each method reports through Retorno instead of raising: 0 for a loaded or saved row, 1 past the
' last row, and 2 or -1 on error.
Option Strict Off
Option Explicit On

Imports ADODB
Friend Class o76ParametroInicializacao
	Implements IDisposable
	
	''' <summary>
	''' BDConexao stores and returns this connection, but the statements below run on
	''' CR77LibLogin.HSIS.BDConexao.
	''' </summary>
	Private mvarCn As Connection 
	''' <summary>
	''' Abre opens this recordset and LeProximo walks it; it is released before each new Abre and on
	''' Dispose.
	''' </summary>
	Private mvarDset As Recordset 
	Private mvarBDClasse As Short 
	
	Private mvarParNroSeq As Short
	Private mvarNomeParam As String = ""
	Private mvarParConteudo As String = ""
	
	Private mvarRetorno As Short
	
	
	Public Property BDConexao() As ADODB.Connection
		Get
			BDConexao = mvarCn
		End Get
		Set(ByVal Value As ADODB.Connection)
			mvarCn = Value
		End Set
	End Property
	
	Public WriteOnly Property BDClasse() As Short
		Set(ByVal Value As Short)
			mvarBDClasse = Value
		End Set
	End Property
	
	Public ReadOnly Property Retorno() As Short
		Get
			Retorno = mvarRetorno
		End Get
	End Property
	
	
	Public Property NomeParam() As String
		Get
			NomeParam = mvarNomeParam
		End Get
		Set(ByVal Value As String)
			mvarNomeParam = Value
		End Set
	End Property
	
	Public Property NroParam() As Short
		Get
			NroParam = mvarParNroSeq
		End Get
		Set(ByVal Value As Short)
			mvarParNroSeq = Value
		End Set
	End Property
	
	Public Property Conteudo() As String
		Get
			Conteudo = mvarParConteudo
		End Get
		Set(ByVal Value As String)
			mvarParConteudo = Value
		End Set
	End Property
	
	Public Sub Salva()
		
		On Error GoTo VBRig_ErrorHandler
		
		
		
		Dim mSQLExec As String
		
		mSQLExec = "INSERT INTO PARAMETRO_INSTALACAO"
		mSQLExec = mSQLExec & "(parInsNroSequencial,parInsNomeParametro,parInsConteudoParam)"
		mSQLExec = mSQLExec & "VALUES("
		
		mSQLExec = mSQLExec & mvarParNroSeq & ","
		' Single quotes are doubled so the value stays one SQL literal, e.g. d'agua becomes
		' 'd''agua'.
		mSQLExec = mSQLExec & "'" & Replace(mvarNomeParam, "'", "''") & "',"
		mSQLExec = mSQLExec & "'" & Replace(mvarParConteudo, "'", "''") & "')"
		
		CR77LibLogin.HSIS.BDConexao.Execute(mSQLExec)
		
		
		mvarRetorno = 0
		
		
		
VBRig_ExitHandler: 
		
		Exit Sub
VBRig_ErrorHandler: 
		
		' The error is shown to the user and then reported as Retorno 2 rather than raised to the
		' caller.
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical + vbOKOnly, "Método: Salva", 0)
		mvarRetorno = 2
		
	End Sub
	
	Public Sub Abre()
		
		On Error GoTo VBRig_ErrorHandler
		
		
		Dim mSQLExec As String
		
		
		mSQLExec = "SELECT * FROM PARAMETRO_INSTALACAO "
		mSQLExec = mSQLExec & " ORDER BY parInsNroSequencial"
		
		
		' The previous recordset is released first, so calling Abre again restarts from the lowest
		' sequence number.
		CR77Lib.CR_ReleaseObject(mvarDset)
		mvarDset = CR77LibLogin.HSIS.BDConexao.Execute(mSQLExec)
		
		If mvarDset.EOF Then
			
			mvarRetorno = 1
			
		Else
			
			mvarParNroSeq = mvarDset.Fields("parInsNroSequencial").Value
			mvarNomeParam = "" & mvarDset.Fields("parInsNomeParametro").Value
			' Concatenating with "" turns a database null into an empty string before Trim; the
			' name is kept untrimmed.
			mvarParConteudo = Trim("" & mvarDset.Fields("parInsConteudoParam").Value)
			mvarRetorno = 0
			
		End If
		
		
VBRig_ExitHandler: 
		
		Exit Sub
VBRig_ErrorHandler: 
		
		' Unlike Salva, a failure here shows no message; only Retorno becomes 2.
		mvarRetorno = 2
		
	End Sub
	
	Public Sub LeProximo()
		
		On Error GoTo VBRig_ErrorHandler
		
		' Before Abre, mvarDset is Nothing, so MoveNext fails and the handler sets Retorno to -1.
		mvarDset.MoveNext()
		If mvarDset.EOF Then
			
			mvarRetorno = 1
			
		Else
			
			mvarParNroSeq = mvarDset.Fields("parInsNroSequencial").Value
			mvarNomeParam = "" & mvarDset.Fields("parInsNomeParametro").Value
			mvarParConteudo = Trim("" & mvarDset.Fields("parInsConteudoParam").Value)
			
			mvarRetorno = 0
			
		End If
		
		
VBRig_ExitHandler: 
		
		Exit Sub
VBRig_ErrorHandler: 
		
		mvarRetorno = -1
		
	End Sub
	
	Private Sub Class_Initialize_VB6()
		
		On Error Resume Next
		
		
		mvarDset = Nothing
		
	End Sub
	
	Private Sub Class_Terminate_VB6()
		
		On Error Resume Next
		
		
		CR77Lib.CR_ReleaseObject(mvarDset)
		mvarDset = Nothing
		
	End Sub
	Public Sub New()
		MyBase.New()
		Class_Initialize_VB6()
	End Sub
	
	''' <summary>
	''' Dispose only releases the recordset through Class_Terminate_VB6; the connection is left as
	''' it is.
	''' </summary>
	Public Sub Dispose() Implements IDisposable.Dispose
		Dispose(False)
		GC.SuppressFinalize(Me)
	End Sub
	
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		Class_Terminate_VB6()
	End Sub
End Class
