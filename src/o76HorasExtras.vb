' Reads, inserts and deletes rows of the HORAS_EXTRAS table, one row at a time. The row is
' identified by eight key columns, from hexCodEmpresa to hexNroMatrExterno. The caller first
' assigns BDConexao and BDClasse, then fills the key properties, then calls MontaSet to load and
' LeProximo to step, BuscaChave to test existence, Salva to insert or Exclui to delete. Every
' statement is written with $[...], % and # markers and passed through CR77Lib.oSQL.CR_Traduz, and
' only CR_SQLGerado reaches the connection. Most methods report through Retorno: 0 for success, 1
' for no row or end of cursor, and 2 for an error already shown by CR_ExibeErros.
Option Strict Off
Option Explicit On

Friend Class o76HorasExtras
	Implements IDisposable
	
	'--------------------------------------------------------------------------------
	' VB Class Module : HORAS_EXTRAS
	' DataTime        : 14/05/2015 16:53:41
	'--------------------------------------------------------------------------------
	
	Const ctObj As String = "o76HorasExtras"
	
	''' <summary>
	''' BuscaChave sets this flag to whether a matching row exists, and sets mBuscaChave to True
	''' only when the lookup query actually ran.
	''' </summary>
	Private mChaveExiste As Boolean
	Private mBuscaChave As Boolean
	Private mCnx As ADODB.Connection
	''' <summary>
	''' Cursor opened by MontaSet and kept open between calls, so LeProximo can continue from it and
	''' sMoveDados can copy its current row; it is released by the next MontaSet or by disposal.
	''' </summary>
	Private mDset As ADODB.Recordset
	''' <summary>
	''' Shared by MontaSet, Salva, Exclui, sMoveDados and LeProximo; BuscaChave reports through its
	''' return value instead.
	''' </summary>
	Private mRetorno As Short
	Private mTotalSet As Boolean
	Private mOrdemSet As Short
	''' <summary>
	''' Left at -1 by the constructor, which makes MontaSet and BuscaChave refuse to run until
	''' BDClasse has been assigned.
	''' </summary>
	Private mTipoBanco As Short
	
	'Propriedades de HORAS_EXTRAS
	Private mhexCodEmpresa As String
	''' <summary>
	''' Together with CodEmpresa, this field and the six after it form the WHERE key of MontaSet and
	''' BuscaChave; QtdHoras and VlrHoras are only written by Salva and read back by sMoveDados.
	''' </summary>
	Private mhexCompetencia As Integer
	Private mhexCodPessoa As Integer
	Private mhexNroFilial As Short
	Private mhexCodLotacao As String
	Private mhexCodCargo As String
	Private mhexTipoPessoa As String
	Private mhexNroMatrExterno As Integer
	Private mhexQtdHoras As Double
	Private mhexVlrHoras As Double
	
    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mhexCodEmpresa
        End Get
        Set(ByVal Value As String)
            mhexCodEmpresa = Value
        End Set
    End Property

    Public Property Competencia() As Integer
        Get
            Competencia = mhexCompetencia
        End Get
        Set(ByVal Value As Integer)
            mhexCompetencia = Value
        End Set
    End Property

    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mhexCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mhexCodPessoa = Value
        End Set
    End Property

    Public Property NroFilial() As Short
        Get
            NroFilial = mhexNroFilial
        End Get
        Set(ByVal Value As Short)
            mhexNroFilial = Value
        End Set
    End Property

    Public Property CodLotacao() As String
        Get
            CodLotacao = mhexCodLotacao
        End Get
        Set(ByVal Value As String)
            mhexCodLotacao = Value
        End Set
    End Property

    Public Property CodCargo() As String
        Get
            CodCargo = mhexCodCargo
        End Get
        Set(ByVal Value As String)
            mhexCodCargo = Value
        End Set
    End Property

    Public Property TipoPessoa() As String
        Get
            TipoPessoa = mhexTipoPessoa
        End Get
        Set(ByVal Value As String)
            mhexTipoPessoa = Value
        End Set
    End Property

    Public Property NroMatrExterno() As Integer
        Get
            NroMatrExterno = mhexNroMatrExterno
        End Get
        Set(ByVal Value As Integer)
            mhexNroMatrExterno = Value
        End Set
    End Property

    Public Property QtdHoras() As Double
        Get
            QtdHoras = mhexQtdHoras
        End Get
        Set(ByVal Value As Double)
            mhexQtdHoras = Value
        End Set
    End Property

    Public Property VlrHoras() As Double
        Get
            VlrHoras = mhexVlrHoras
        End Get
        Set(ByVal Value As Double)
            mhexVlrHoras = Value
        End Set
    End Property

	
	Public Property BDConexao() As ADODB.Connection
		Get
			BDConexao = mCnx
		End Get
		Set(ByVal Value As ADODB.Connection)
			' Only the caller's connection object is kept. Setting it also sets mTotalSet to True,
			' and Class_Terminate_VB6 later drops the reference without closing the connection.
			mCnx = New ADODB.Connection
			mCnx = Value
			mTotalSet = True
		End Set
	End Property
	
	Public ReadOnly Property Retorno() As Short
		Get
			Retorno = mRetorno
		End Get
	End Property
	
	Public WriteOnly Property TotalSet() As Boolean
		Set(ByVal Value As Boolean)
			mTotalSet = Value
		End Set
	End Property
	
	Public WriteOnly Property BDClasse() As Short
		Set(ByVal Value As Short)
			mTipoBanco = Value
		End Set
	End Property
	
	Public WriteOnly Property OrdemSet() As Short
		Set(ByVal Value As Short)
			mOrdemSet = Value
		End Set
	End Property
	
	Public Sub MontaSet()
		On Error GoTo RotErro
		
		Dim vSQL As String
		
		vSQL = ""
		
		' Both guards run before any SQL is built, so a missing connection or database kind
		' returns 2 without touching mDset.
		If mCnx Is Nothing Then
			Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
			mRetorno = 2
			Exit Sub
		End If
		
		If mTipoBanco = -1 Then
			Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: MontaSet", 1)
			mRetorno = 2
			Exit Sub
		End If
		
		' The previous cursor is released first, so repeated MontaSet calls never leave an earlier
		' recordset open.
		CR77Lib.CR_ReleaseObject(mDset)
		mDset = Nothing
		mDset = New ADODB.Recordset
		vSQL = "SELECT * FROM HORAS_EXTRAS"
		vSQL = vSQL & " WHERE "
		' Text values are wrapped in $[...] and whole numbers are prefixed with %. CR_Traduz turns
		' this into CR_SQLGerado, which is what gets executed.
		vSQL = vSQL & " hexCodEmpresa =$[" & mhexCodEmpresa & "]"
		' With CodEmpresa "01", Competencia 7 and CodPessoa 15, the text so far reads
		' "hexCodEmpresa =$[01] AND hexCompetencia = %7 AND hexCodPessoa = %15".
		vSQL = vSQL & " AND hexCompetencia = %" & mhexCompetencia
		vSQL = vSQL & " AND hexCodPessoa = %" & mhexCodPessoa
		vSQL = vSQL & " AND hexNroFilial = %" & mhexNroFilial
		vSQL = vSQL & " AND hexCodLotacao =$[" & mhexCodLotacao & "]"
		vSQL = vSQL & " AND hexCodCargo =$[" & mhexCodCargo & "]"
		vSQL = vSQL & " AND hexTipoPessoa =$[" & mhexTipoPessoa & "]"
		vSQL = vSQL & " AND hexNroMatrExterno = %" & mhexNroMatrExterno
		' Only the eight key columns filter; the hours and value are what the row holds.
		
		With CR77Lib.oSQL
			' On a translation failure the message shows the generated SQL, and mDset is left as a
			' fresh, unopened Recordset.
			If Not .CR_Traduz(vSQL, False) Then
				Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: MontaSet", 0)
				mRetorno = 2
				Exit Sub
			End If
			mDset = mCnx.Execute(.CR_SQLGerado, , 0)
		End With
		
		' With no match, Retorno becomes 1 and the properties keep whatever values they held
		' before.
		If mDset.EOF Then
			mRetorno = 1
			Exit Sub
		End If
		
		' Copies the first matching row into the fields; after that, LeProximo reads any further
		' rows.
		Call sMoveDados()
		Exit Sub
		
		
RotErro: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
		mRetorno = 2
	End Sub
	
	Public Function BuscaChave() As Boolean
		On Error GoTo RotErro
		
		Dim vSQL As String
		
		vSQL = ""
		
		' Both results are reset up front, so every early exit reports False.
		mBuscaChave = False
		BuscaChave = False
		
		If mCnx Is Nothing Then
			Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: BuscaChave", 1)
			BuscaChave = False
			Exit Function
		End If
		
		If mTipoBanco = -1 Then
			Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: BuscaChave", 1)
			BuscaChave = False
			Exit Function
		End If
		
		' Criação do vSql de busca da chave do registro
		'----------------------------------------------------------------------
		vSQL = "SELECT * FROM HORAS_EXTRAS"
		vSQL = vSQL & " WHERE "
		vSQL = vSQL & " hexCodEmpresa =$[" & mhexCodEmpresa & "]"
		vSQL = vSQL & " AND hexCompetencia = %" & mhexCompetencia
		vSQL = vSQL & " AND hexCodPessoa = %" & mhexCodPessoa
		vSQL = vSQL & " AND hexNroFilial = %" & mhexNroFilial
		vSQL = vSQL & " AND hexCodLotacao =$[" & mhexCodLotacao & "]"
		vSQL = vSQL & " AND hexCodCargo =$[" & mhexCodCargo & "]"
		vSQL = vSQL & " AND hexTipoPessoa =$[" & mhexTipoPessoa & "]"
		vSQL = vSQL & " AND hexNroMatrExterno = %" & mhexNroMatrExterno
		
		'----------------------------------------------------------------------
		
		Dim RegTmp As ADODB.Recordset
		With CR77Lib.oSQL
			If Not .CR_Traduz(vSQL, False) Then
				Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: BuscaChave", 0)
				BuscaChave = False
				GoTo Sair
			End If
			
			RegTmp = mCnx.Execute(.CR_SQLGerado, , 0)
		End With
		
		' Only the presence of a row matters here; none of its columns are copied into the
		' properties.
		If RegTmp.EOF Then
			mChaveExiste = False
			BuscaChave = False
		Else
			mChaveExiste = True
			BuscaChave = True
		End If
		
		mBuscaChave = True
		BuscaChave = mChaveExiste
		
		
Sair: 
		CR77Lib.CR_ReleaseObject(RegTmp)
		RegTmp = Nothing
		Exit Function
		
RotErro: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: BuscaChave", 0)
		mBuscaChave = False
		BuscaChave = False
		' The handler returns through Sair, so RegTmp is released on the error path as well.
		Resume Sair
		
	End Function
	
	Public Sub Salva(ByVal pModo As Short)
		On Error GoTo RotErro
		
		Dim vSQL As String
		
		vSQL = ""
		
' The error handler jumps back to this label, so a retry rebuilds the INSERT from the current
' field values.
Retenta: 
		' Monta SQL de inclusão de horas extras
		'-------------------------------------------------------------------
		vSQL = "INSERT INTO HORAS_EXTRAS("
		vSQL = vSQL & "hexCodEmpresa,"
		vSQL = vSQL & "hexCompetencia,"
		vSQL = vSQL & "hexCodPessoa,"
		vSQL = vSQL & "hexNroFilial,"
		vSQL = vSQL & "hexCodLotacao,"
		vSQL = vSQL & "hexCodCargo,"
		vSQL = vSQL & "hexTipoPessoa,"
		vSQL = vSQL & "hexNroMatrExterno,"
		vSQL = vSQL & "hexQtdHoras,"
		vSQL = vSQL & "hexVlrHoras)"
		vSQL = vSQL & " VALUES ("
		vSQL = vSQL & "$[" & mhexCodEmpresa & "],"
		vSQL = vSQL & "%" & mhexCompetencia & ","
		vSQL = vSQL & "%" & mhexCodPessoa & ","
		vSQL = vSQL & "%" & mhexNroFilial & ","
		vSQL = vSQL & "$[" & mhexCodLotacao & "],"
		vSQL = vSQL & "$[" & mhexCodCargo & "],"
		vSQL = vSQL & "$[" & mhexTipoPessoa & "],"
		vSQL = vSQL & "%" & mhexNroMatrExterno & ","
		' Hours and value are Doubles and use the # marker instead of the % marker used for the
		' integer key columns.
		vSQL = vSQL & "#" & mhexQtdHoras & ","
		vSQL = vSQL & "#" & mhexVlrHoras & ")"
		
		'-------------------------------------------------------------------
		
		With CR77Lib.oSQL
			If Not .CR_Traduz(vSQL, False) Then
				Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: Salva", 0)
				mRetorno = 2
				Exit Sub
			End If
			
			mCnx.Execute(.CR_SQLGerado, , ADODB.ExecuteOptionEnum.adOptionUnspecified)
		End With
		
		mRetorno = 0
		
Sair: 
		Exit Sub
		
RotErro: 
		' Only a result of 4 from CR_ExibeErros re-runs the insert; any other result sets Retorno
		' to 2.
		If CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", 0) = 4 Then
			Resume Retenta
		End If
		mRetorno = 2
		Resume Sair
		
	End Sub
	
	Private Sub sMoveDados()
		On Error GoTo RotErro
		
		' Also reached from LeProximo, so the Nothing and EOF checks protect both callers.
		If mDset Is Nothing Then
			mRetorno = 1
			Exit Sub
		End If
		
		If mDset.EOF Then
			mRetorno = 1
			Exit Sub
		End If
		
		' Lista de campos (Propriedades) de HORAS_EXTRAS
		'------------------------------------------------------------------------
		If IsDbNull(mDset.Fields("hexCodEmpresa").value) Then
			' NULL columns map to "" for text fields and to 0 for numeric fields, so later string
			' and number use never meets DBNull.
			mhexCodEmpresa = ""
		Else
			mhexCodEmpresa = mDset.Fields("hexCodEmpresa").value
		End If
		
		If IsDbNull(mDset.Fields("hexCompetencia").value) Then
			mhexCompetencia = 0
		Else
			mhexCompetencia = mDset.Fields("hexCompetencia").value
		End If
		
		If IsDbNull(mDset.Fields("hexcodpessoa").value) Then
			mhexCodPessoa = 0
		Else
			mhexCodPessoa = mDset.Fields("hexcodpessoa").value
		End If
		
		If IsDbNull(mDset.Fields("hexNroFilial").value) Then
			mhexNroFilial = 0
		Else
			mhexNroFilial = mDset.Fields("hexNroFilial").value
		End If
		
		If IsDbNull(mDset.Fields("hexCodLotacao").value) Then
			mhexCodLotacao = ""
		Else
			mhexCodLotacao = mDset.Fields("hexCodLotacao").value
		End If
		
		If IsDbNull(mDset.Fields("hexCodCargo").value) Then
			mhexCodCargo = ""
		Else
			mhexCodCargo = mDset.Fields("hexCodCargo").value
		End If
		
		If IsDbNull(mDset.Fields("hexTipoPessoa").value) Then
			mhexTipoPessoa = ""
		Else
			mhexTipoPessoa = mDset.Fields("hexTipoPessoa").value
		End If
		
		If IsDbNull(mDset.Fields("hexNroMatrExterno").value) Then
			mhexNroMatrExterno = 0
		Else
			mhexNroMatrExterno = mDset.Fields("hexNroMatrExterno").value
		End If
		
		If IsDbNull(mDset.Fields("hexQtdHoras").value) Then
			mhexQtdHoras = 0
		Else
			' The hours and value pass through CR_fFormataValor before being stored; the other
			' columns are assigned directly.
			mhexQtdHoras = CR77Lib.oLib.CR_fFormataValor(mDset.Fields("hexQtdHoras").value)
		End If
		
		If IsDbNull(mDset.Fields("hexVlrHoras").value) Then
			mhexVlrHoras = 0
		Else
			mhexVlrHoras = CR77Lib.oLib.CR_fFormataValor(mDset.Fields("hexVlrHoras").value)
		End If
		'------------------------------------------------------------------------
		
		mRetorno = 0
		Exit Sub
		
RotErro: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados", 0)
		mRetorno = 2
	End Sub
	
	Public Sub Exclui()
		On Error GoTo RotErro
		
		Dim vSQL As String
		
		vSQL = ""
		
		' Monta SQL para excluir as horas extras
		'-------------------------------------------------------------------
		vSQL = "DELETE FROM HORAS_EXTRAS"
		vSQL = vSQL & " WHERE "
		' The DELETE filters only on hexCodEmpresa, so every row of that company is removed,
		' whatever the other key properties hold.
		vSQL = vSQL & " hexCodEmpresa =$[" & mhexCodEmpresa & "]"
		'-------------------------------------------------------------------
		
		With CR77Lib.oSQL
			If Not .CR_Traduz(vSQL, False) Then
				Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: Exclui", 0)
				mRetorno = 2
				Exit Sub
			End If
			
			mCnx.Execute(.CR_SQLGerado, , ADODB.ExecuteOptionEnum.adOptionUnspecified)
		End With
		
		mRetorno = 0
		Exit Sub
		
RotErro: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)
		mRetorno = 2
	End Sub
	
	Public Sub LeProximo()
		' With Resume Next, a failing MoveNext is not reported; the EOF test that follows decides
		' whether Retorno becomes 1.
		On Error Resume Next
		
		If mDset Is Nothing Then
			mRetorno = 1
			Exit Sub
		End If
		
		' Each call advances one row; once EOF is reached, every further call keeps returning 1.
		Call mDset.MoveNext()
		If mDset.EOF Then
			mRetorno = 1
			Exit Sub
		End If
		
		Call sMoveDados()
		
	End Sub
	
	Private Sub Class_Initialize_VB6()
	End Sub
	
	Private Sub Class_Terminate_VB6()
		On Error Resume Next
		
		'  Fecha o Recordset
		'----------------------------
		CR77Lib.CR_ReleaseObject(mDset)
		mDset = Nothing
		' Errors while releasing are ignored, so disposal cannot fail after a broken query.
		mCnx = Nothing
		
	End Sub
	
	Public Sub New()
		MyBase.New()
		mChaveExiste = False
		mBuscaChave = False
		mCnx = Nothing
		mDset = Nothing
		' The text keys start as empty strings, and the numeric keys keep their default of 0.
		mTipoBanco = -1
		mhexCodEmpresa = ""
		mhexCodLotacao = ""
		mhexCodCargo = ""
		mhexTipoPessoa = ""
		Class_Initialize_VB6()
	End Sub
	
	Public Sub Dispose() Implements IDisposable.Dispose
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
	
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		' The disposing flag is not checked, so both Dispose paths run the same release steps.
		Class_Terminate_VB6()
	End Sub
End Class
