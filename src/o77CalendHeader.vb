Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

''' <summary>
''' Wraps rows of FIN_CALEND_HEADER: a calendar code with its description, scope, company, branch
''' number and enabled flag. MontaSet reads one header, or all of them for stepping with LeProximo.
''' BuscaChave followed by Salva inserts or updates the current code, and Exclui deletes it. After
''' MontaSet, Salva, Exclui and LeProximo, Retorno holds 0 for success, 1 for no row and 2 for an
''' error.
''' </summary>
Friend Class o77CalendHeader
	Implements System.IDisposable
	
	'======================================================
	' PROPRIEDADES LOCAIS
	'------------------------------------------------------
	Dim mChaveExiste As Boolean
	''' <summary>
	''' mBuscaChave becomes True once BuscaChave has completed a query, and mChaveExiste records
	''' whether that query found the code. Salva refuses to run while mBuscaChave is False, and it
	''' chooses INSERT or UPDATE from mChaveExiste. Call BuscaChave again after changing CodCalend,
	''' because Salva always uses the answer from the last lookup.
	''' </summary>
	Dim mBuscaChave As Boolean
	'------------------------------------------------------
	Dim mCnx As ADODB.Connection 'Conexão a ser utilizada
	''' <summary>
	''' Cursor left open by MontaSet for LeProximo. It is released when MontaSet runs again or when
	''' the object is disposed.
	''' </summary>
	Dim mDset As ADODB.Recordset 'Último dataset gerado
	Dim mRetorno As Short 'Status da última operação
	''' <summary>
	''' When True, MontaSet lists every header ordered by CodCalend; when False, it reads only the
	''' row for mCodCalend.
	''' </summary>
	Dim mTotalSet As Boolean 'Indica se o dataset deve ser total
	Dim mOrdemSet As Short 'Ordem a ser retornada no set
	Dim mTipoBanco As Short 'Tipo de banco utilizado
	'------------------------------------------------------
	' PROPRIEDADES PÚBLICAS
	'------------------------------------------------------
	Dim mCodCalend As String 
	Dim mDescricao As String 
	''' <summary>
	''' Salva writes the Short fields after % markers and the text fields inside $[ ] markers.
	''' sMoveDados reads them back, turning nulls into 0 or empty text.
	''' </summary>
	Dim mAbrangencia As Short 
	Dim mCodEmpresa As String 
	Dim mNroFilial As Short
	Dim mHabilitado As Short 
	
Public Property CodEmpresa() As String
    Get
        CodEmpresa = mCodEmpresa
    End Get
    Set(Value As String)
        mCodEmpresa = Value
    End Set
End Property
''' <summary>
''' Key for MontaSet when TotalSet is False, and for BuscaChave, Salva and Exclui.
''' </summary>
Public Property CodCalend() As String
    Get
        CodCalend = mCodCalend
    End Get
    Set(Value As String)
        mCodCalend = Value
    End Set
End Property
Public Property Descricao() As String
    Get
        Descricao = mDescricao
    End Get
    Set(Value As String)
        mDescricao = Value
    End Set
End Property
Public Property Abrangencia() As Short
    Get
        Abrangencia = mAbrangencia
    End Get
    Set(Value As Short)
        mAbrangencia = Value
    End Set
End Property
Public Property NroFilial() As Short
	Get
		NroFilial = mNroFilial
		
	End Get
	Set(Value As Short)
		mNroFilial = Value
		
	End Set
End Property
Public Property Habilitado() As Short
	Get
		Habilitado = mHabilitado
	End Get
	Set(Value As Short)
		mHabilitado = Value
	End Set
End Property

Public Property BDConexao() As ADODB.Connection
	Get
		BDConexao = mCnx
	End Get
	Set(Value As ADODB.Connection)
		mCnx = Value
		' Assigning a connection turns TotalSet on. To read a single calendar, assign TotalSet =
		' False after BDConexao, not before.
		mTotalSet = True
	End Set
End Property
'------------------------------------------------------
Public ReadOnly Property Retorno() As Short
	Get
		Retorno = mRetorno
	End Get
End Property
'------------------------------------------------------
Public WriteOnly Property TotalSet() As Boolean
	
    Set(Value As Boolean)
        mTotalSet = Value
        
    End Set
End Property
'------------------------------------------------------
Public WriteOnly Property BDClasse() As Short
	
    Set(Value As Short)
        ' Any value other than -1 lets MontaSet and BuscaChave proceed. Class_Initialize_Renamed
        ' starts it at -1.
        mTipoBanco = Value
        
    End Set
End Property
'------------------------------------------------------
Public WriteOnly Property OrdemSet() As Short
	
    Set(Value As Short)
        mOrdemSet = Value
        
    End Set
End Property
'------------------------------------------------------
'======================================================
' Monta o objeto recordset com uma seleção da base de
' acordo com os parâmetros locais
'------------------------------------------------------
Public Sub MontaSet()
	' Replaces mDset with a new selection and copies its first row into the properties. Runtime
	' errors go to the handler, which reports them and sets mRetorno to 2.
	On Error GoTo ErrorHandler
	Dim sSQL As String 
	'--------------------------------------------------------------------------------
	sSQL = "" 
	'--------------------------------------------------------------------------------
	' Testa carregamento de Propriedades Obrigatórias
	If mCnx Is Nothing Then
		' Both guards return before mDset is touched, so a failed precondition keeps the earlier
		' cursor.
		Dim argIdEngine As Short = oErr.CR_ExibeErros(1002, "", CInt(16), "Método: MontaSet", CInt(1))
		mRetorno = 2
		Exit Sub
	End If
	If mTipoBanco = - 1 Then
		Dim argIdEngine As Short = oErr.CR_ExibeErros(1020, "", CInt(16), "Método: MontaSet", CInt(1))
		mRetorno = 2
		Exit Sub
	End If
	
	'--------------------------------------------------------------------------------
	'UPGRADE_NOTE: Object mDset may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
	CR77Lib.CR_ReleaseObject(mDset)
	' The previous cursor is released before the new query replaces it.
	mDset = Nothing
    mDset = New ADODB.RecordsetClass
    '--------------------------------------------------------------------------------
    sSQL = "SELECT * FROM FIN_CALEND_HEADER" 
    ' With TotalSet False and CodCalend C1, the text becomes SELECT * FROM FIN_CALEND_HEADER WHERE
    ' CodCalend =$[C1]. With TotalSet True there is no filter, and rows arrive in CodCalend order
    ' for LeProximo.
    If Not mTotalSet Then
        sSQL = sSQL & " WHERE CodCalend =$[" & mCodCalend & "]" 
    Else
        sSQL = sSQL & " ORDER BY CodCalend ASC" 
    End If 
    With oSQL
        ' Only the CR_SQLGerado output of oSQL.CR_Traduz reaches the connection. When translation
        ' fails, its message and the generated text are shown and mRetorno becomes 2.
        If .CR_Traduz(sSQL, False) Then
            mDset = mCnx.Execute(.CR_SQLGerado) 
        Else
            Dim argIdEngine1 As Short = oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, CInt(16), "Método: MontaSet", CInt(0))
            mRetorno = 2
            Exit Sub
        End If 
    End With 
        
    ' An empty result sets mRetorno to 1 and leaves the properties as they were.
    If mDset.EOF Then
        mRetorno = 1
        Exit Sub
    End If 
	
    ' sMoveDados sets mRetorno to 0 when the copy succeeds; this is the only success path of
    ' MontaSet.
    sMoveDados() 
	'--------------------------------------------------------------------------------
	Exit Sub
	'--------------------------------------------------------------------------------
ErrorHandler:
	Dim argIdEngine2 As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, CInt(16), "Método: MontaSet", CInt(0))
	mRetorno = 2
	
End Sub
'------------------------------------------------------
'======================================================
' Procura por uma determinada chave artimética na tabela;
' esta função ativa as propriedades locais que indicam
' se a chave foi ou não encontrada
'------------------------------------------------------
Public Function BuscaChave() as Boolean
    ' Looks up the current CodCalend and stores whether it exists for Salva to use. Both flags are
    ' cleared first, so an early exit for a missing connection, an unset BDClasse or a failed
    ' translation leaves Salva blocked.
    On Error GoTo ErrorHandler
    Dim sSQL As String 
    Dim rs As ADODB.Recordset 
    sSQL = "" 
    mBuscaChave = False
    BuscaChave = False
    If mCnx Is Nothing Then
        Dim argIdEngine As Short = oErr.CR_ExibeErros(1002, "", CInt(16), "Método: BuscaChave", CInt(1))
        Exit Function 
    End If 
    If mTipoBanco = - 1 Then
        Dim argIdEngine1 As Short = oErr.CR_ExibeErros(1020, "", CInt(16), "Método: BuscaChave", CInt(1))
        Exit Function 
    End If 
    'Montagem do SQL
    sSQL = "SELECT * FROM FIN_CALEND_HEADER" 
    sSQL = sSQL & " WHERE " 
	sSQL = sSQL & " CodCalend =$[" & mCodCalend & "]"

    ' Executa a query no banco de dados
    With oSQL
        If .CR_Traduz(sSQL, False) Then
            rs = mCnx.Execute(.CR_SQLGerado) 
        Else
            Dim argIdEngine2 As Short = oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, CInt(16), "Método: BuscaChave", CInt(0))
            Exit Function 
        End If 
    End With 
    ' An empty result means the code is new, which Salva treats as an INSERT. A found row means an
    ' UPDATE.
    If rs.EOF Then
        mChaveExiste = False
        BuscaChave = False
    Else
        mChaveExiste = True
        BuscaChave = True
    End If 
    ' Set only after the query has run, so only a completed lookup unlocks Salva.
    mBuscaChave = True
    BuscaChave = True
    ' The lookup recordset is closed at once because only its EOF state was needed.
    rs.Close()
    'UPGRADE_NOTE: Object rs may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
    rs = Nothing 
    Exit Function 
ErrorHandler: 
    Dim argIdEngine3 As Short = oErr.CR_ExibeErros(Err().Number, Err().Description, CInt(16), "Método: BuscaChave", CInt(0))
    ' mensagens da tabela de msg
    CR77Lib.CR_ReleaseObject(rs)
    ' After a failed lookup, the handler releases rs and clears mBuscaChave, so Salva stays
    ' blocked until a later lookup succeeds.
    mBuscaChave = False
    BuscaChave = False
    Exit Function
End Function

''' <summary>
''' pModo 1 asks for a new header, and any other value asks for an update. With the key missing,
''' pModo 1 inserts and any other value reports code 45. With the key present, pModo 1 reports code
''' 15 and any other value updates. Each refusal sets mRetorno to 2 without touching the table.
''' </summary>
Public Sub Salva(ByVal pModo As Short)
	On Error GoTo ErrorHandler
	Dim sSQL As String
	Dim iRetorno As Short
	'--------------------------------------------------------------------------------
	sSQL = ""
	'--------------------------------------------------------------------------------
	' Testa se chave foi buscada
	If Not mBuscaChave Then
		' Salva cannot decide between INSERT and UPDATE without a prior BuscaChave, so it reports
		' and stops here.
		iRetorno = oErr.CR_ExibeErros(1024,  "", CInt(16), "Método: Salva", CInt(1))
		mRetorno = 2
		Exit Sub
	End If
	'--------------------------------------------------------------------------------
	' Decide se INSERT ou UPDATE
	'--------------------------------------------------------------------------------
	If Not mChaveExiste Then
        If pModo = 1 Then
            iRetorno = 1
        Else
            iRetorno = oErr.CR_ExibeErros(45,  "", CInt(16), "Método: Salva", CInt(1))
            mRetorno = 2
            Exit Sub
        End If 
	Else
        If pModo = 1 Then
            iRetorno = oErr.CR_ExibeErros(15,  "", CInt(16), "Método: Salva", CInt(1))
            mRetorno = 2
            Exit Sub
        Else
            iRetorno = 0
        End If 
    End If 
	'--------------------------------------------------------------------------------
	' Montagem do SQL
    '--------------------------------------------------------------------------------
    If iRetorno = 1 Then
        sSQL = "INSERT INTO FIN_CALEND_HEADER(" 
    
        sSQL = sSQL & "CodCalend," 
        sSQL = sSQL & "Descricao," 
        sSQL = sSQL & "Abrangencia," 
        sSQL = sSQL & "CodEmpresa," 
        sSQL = sSQL & "NroFilial," 
        sSQL = sSQL & "Habilitado)" 
        sSQL = sSQL & " VALUES (" 
        ' With CodCalend C1 and Habilitado 1, the VALUES list starts with $[C1] and ends with %1),
        ' in the same order as the column list above.
        sSQL = sSQL & "$[" & mCodCalend & "]," 
        sSQL = sSQL & "$[" & mDescricao & "]," 
        sSQL = sSQL & "%" & mAbrangencia & "," 
        sSQL = sSQL & "$[" & mCodEmpresa & "]," 
        sSQL = sSQL & "%" & mNroFilial & "," 
        sSQL = sSQL & "%" & mHabilitado & ")" 
    Else
        ' The UPDATE rewrites every column except CodCalend, which is the match key. All
        ' properties must therefore hold the intended values, for example as loaded by MontaSet,
        ' or the stored values are overwritten.
        sSQL = "UPDATE FIN_CALEND_HEADER SET " 
    
        sSQL = sSQL & "Descricao =$[" & mDescricao & "]," 
        sSQL = sSQL & "Abrangencia = %" & mAbrangencia & "," 
        sSQL = sSQL & "CodEmpresa =$[" & mCodEmpresa & "]," 
        sSQL = sSQL & "NroFilial = %" & mNroFilial & "," 
        sSQL = sSQL & "Habilitado = %" & mHabilitado 
        sSQL = sSQL & " WHERE " 
        sSQL = sSQL & " CodCalend =$[" & mCodCalend & "]"
    End If 
	' Salva dados
    With oSQL
        If .CR_Traduz(sSQL, False) Then
            ' adExecuteNoRecords tells ADO that no rows come back, so no recordset is built.
            mCnx.Execute(.CR_SQLGerado, Options:=ADODB.ExecuteOptionEnum.adExecuteNoRecords) 
        Else
            iRetorno = oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, CInt(16), "Método: Salva", CInt(0))
            mRetorno = 2
            Exit Sub
        End If 
    End With 
	'--------------------------------------------------------------------------------
	mRetorno = 0
	'--------------------------------------------------------------------------------
	Exit Sub
	'--------------------------------------------------------------------------------
ErrorHandler:
	iRetorno = oErr.CR_ExibeErros(Err.Number, Err.Description, CInt(16), "Método: Salva", CInt(0))
	' On vbRetry, Resume runs the failing statement again. Any other answer ends the save with
	' mRetorno 2.
	If iRetorno = vbRetry Then Resume
	mRetorno = 2
	Exit Sub
End Sub
'------------------------------------------------------
'======================================================
' Move os dados de mDset para as variáveis de propried.
'------------------------------------------------------
Private Sub sMoveDados()
	' Copies the current row into the six property fields, turning null text columns into empty
	' strings and null numeric columns into 0, then sets mRetorno to 0.
	On Error GoTo ErrorHandler
	If mDset Is Nothing Then
		mRetorno = 1
		Exit Sub
	End If
	'--------------------------------------------------------------------------------
	If mDset.EOF Then
		mRetorno = 1
		Exit Sub
	End If
	'--------------------------------------------------------------------------------
	'UPGRADE_WARNING: Use of Null/IsNull() detected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
	If IsDBNull(mDset.Fields("CodCalend").Value) Then
		mCodCalend = ""
	Else
		mCodCalend = mDset.Fields("CodCalend").Value
	End If 
    
    'UPGRADE_WARNING: Use of Null/IsNull() detected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
    If IsDBNull(mDset.Fields("Descricao").Value) Then
        mDescricao = ""
    Else
        mDescricao = mDset.Fields("Descricao").Value
    End If 
    
    'UPGRADE_WARNING: Use of Null/IsNull() detected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
    If IsDBNull(mDset.Fields("Abrangencia").Value) Then
        mAbrangencia = 0
    Else
        ' Option Strict Off converts the field to Short implicitly. A value outside the Short
        ' range raises an error, which the handler reports with mRetorno 2.
        mAbrangencia = mDset.Fields("Abrangencia").Value
    End If 
    
    'UPGRADE_WARNING: Use of Null/IsNull() detected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
    If IsDBNull(mDset.Fields("CodEmpresa").Value) Then
        mCodEmpresa = ""
    Else
        mCodEmpresa = mDset.Fields("CodEmpresa").Value
    End If 
    
    'UPGRADE_WARNING: Use of Null/IsNull() detected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
	If IsDBNull(mDset.Fields("NroFilial").Value) Then
		mNroFilial = 0
	Else
		mNroFilial = mDset.Fields("NroFilial").Value
	End If 
	
	'UPGRADE_WARNING: Use of Null/IsNull() detected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
	If IsDBNull(mDset.Fields("Habilitado").Value) Then
		mHabilitado = 0
	Else
		mHabilitado = mDset.Fields("Habilitado").Value
	End If 
	'--------------------------------------------------------------------------------
	mRetorno = 0
	'--------------------------------------------------------------------------------
	Exit Sub
	'--------------------------------------------------------------------------------
ErrorHandler:
	Dim argIdEngine As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, CInt(16), "Método: MoveDados", CInt(0))
	mRetorno = 2
	Exit Sub
End Sub
'------------------------------------------------------
'======================================================
Public Sub Exclui()
	' Deletes the header row for mCodCalend. Errors at Execute, such as a missing connection, are
	' reported by the handler with mRetorno 2.
	On Error GoTo ErrorHandler
	Dim sSQL As String
	'--------------------------------------------------------------------------------
	sSQL = ""
	'--------------------------------------------------------------------------------
	' Monta SQL
	sSQL = "DELETE FROM FIN_CALEND_HEADER"
	sSQL = sSQL & " WHERE "
	
	sSQL = sSQL  & " CodCalend =$[" & mCodCalend & "]"
    
    With oSQL
        If .CR_Traduz(sSQL, False) Then
            mCnx.Execute(.CR_SQLGerado, Options:=ADODB.ExecuteOptionEnum.adExecuteNoRecords) 
        Else
            Dim argIdEngine1 As Short = oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, CInt(16), "Método: Exclui", CInt(0))
            mRetorno = 2
            Exit Sub
        End If 
    End With 
    '--------------------------------------------------------------------------------
    mRetorno = 0
    '--------------------------------------------------------------------------------
    Exit Sub
    '----------------------------------------- 
ErrorHandler: 
	Dim argIdEngine2 As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, CInt(16), "Método: Exclui", CInt(0))
	mRetorno = 2
	Exit Sub
	
End Sub
'------------------------------------------------------
'======================================================
Public Sub LeProximo()
	' Advances mDset and loads the next header. Resume Next passes over errors in MoveNext, so
	' Retorno comes from the EOF test or from sMoveDados. Loop while Retorno is 0 after MontaSet.
	On Error Resume Next
	If mDset Is Nothing Then
		mRetorno = 1
	Else
		mDset.MoveNext()
		If mDset.EOF Then
			mRetorno = 1
		Else
			sMoveDados()
		End If
	End If
	
End Sub
'------------------------------------------------------
'======================================================
Private Sub Class_Initialize_Renamed()
    '------------------------------------------------------
    ' Dados Locais
    mChaveExiste = False
    ' Both lookup flags start False so that Salva refuses to run until BuscaChave has run.
    mBuscaChave = False
    mCnx = Nothing
    mDset = Nothing
    ' -1 marks BDClasse as not yet assigned; MontaSet and BuscaChave stop until it changes.
    mTipoBanco = - 1
    ' Dados Públicos
    mCodCalend = ""
    mDescricao = ""
    mCodEmpresa = ""
End Sub
'------------------------------------------------------
Private Sub Class_Terminate_Renamed()
    ' Resume Next keeps Dispose from raising if releasing the recordset fails. The connection
    ' stays open because the caller supplied it.
    On Error Resume Next
    '------------------------------------------------------
    ' Finalização
    '------------------------------------------------------
    'UPGRADE_NOTE: Object mDset may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
    CR77Lib.CR_ReleaseObject(mDset)
    mDset = Nothing
    '------------------------------------------------------
End Sub

		'------------------------------------------------------

    Public Sub New()
        MyBase.New()
        ' Sets the starting state: no connection or cursor, both lookup flags False, mTipoBanco at
        ' -1 and empty text properties.
        Class_Initialize_Renamed()
    End Sub
    	   
    Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' Releases only the recordset, whatever the value of disposing.
        Class_Terminate_Renamed()
    End Sub
End Class
