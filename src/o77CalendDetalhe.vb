Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

''' <summary>
''' Wraps rows of FIN_CALEND_DETALHE (a calendar code, a day and an occurrence type) and also reads
''' and writes the color table FIN_CALENDARIO_CORES. The caller supplies the connection through
''' BDConexao, and MontaSet also needs BDClasse set to a value other than -1. After MontaSet, Salva,
''' Exclui and LeProximo, Retorno holds 0 for success, 1 for no row and 2 for an error.
''' </summary>
Friend Class o77CalendDetalhe
	Implements System.IDisposable
	
	'======================================================
	' PROPRIEDADES LOCAIS
	'------------------------------------------------------
	Dim mCnx As ADODB.Connection 'Conexão a ser utilizada
	''' <summary>
	''' Recordset left open by the last MontaSet so that LeProximo can keep stepping through it. It
	''' is released when MontaSet runs again or when the object is disposed.
	''' </summary>
	Dim mDset As ADODB.Recordset 'Último dataset gerado
	''' <summary>
	''' Uses 0 for success, 1 when no row was found or the cursor reached EOF, and 2 after a
	''' reported error.
	''' </summary>
	Dim mRetorno As Short 'Status da última operação
	Dim mTotalSet As Boolean 'Indica se o dataset deve ser total
	Dim mOrdemSet As Short 'Ordem a ser retornada no set
	Dim mTipoBanco As Short 'Tipo de banco utilizado
	'------------------------------------------------------
	' PROPRIEDADES PÚBLICAS
	'------------------------------------------------------
	Dim mCodCalend As String
	''' <summary>
	''' Holds whatever the dia column returned, or an empty string when the column was null. Salva,
	''' Exclui and MontaSet append their dates after an @ marker, so the value's default string form
	''' is what goes into the query text.
	''' </summary>
	Dim mData As Object 
	Dim mTipoOcorrencia As Short 
	
''' <summary>
''' Calendar key used by MontaSet, Salva and Exclui. sMoveDados overwrites it with the value from
''' each row it loads.
''' </summary>
Public Property CodCalend() As String
    Get
        CodCalend = mCodCalend
        
    End Get
    Set(Value As String)
        mCodCalend = Value
        
    End Set
End Property

Public Property Data() As Object
	Get
		Data = mData
	End Get
	Set(Value As Object)
		mData = Value
	End Set
End Property

''' <summary>
''' Salva writes it after a % marker. A null column reads back as 0.
''' </summary>
Public Property TipoOcorrencia() As Short
	Get
		TipoOcorrencia = mTipoOcorrencia
	End Get
	Set(Value As Short)
		mTipoOcorrencia = Value
	End Set
End Property

'------------------------------------------------------
Public Property BDConexao() As ADODB.Connection
	Get
		BDConexao = mCnx
	End Get
	Set(Value As ADODB.Connection)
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

    Set(Value As Boolean)
        mTotalSet = Value

    End Set
End Property
'------------------------------------------------------
Public WriteOnly Property BDClasse() As Short
	
    Set(Value As Short)
        ' Any value other than -1 lets MontaSet proceed. Class_Initialize_Renamed starts it at -1.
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
Public Sub MontaSet(pDataI as Object, pDataF as Object)
	' Loads every detail row of mCodCalend whose Dia lies between pDataI and pDataF, both ends
	' included, and copies the first row into the properties; later rows come through LeProximo.
	' Any runtime error jumps to the handler, which reports it and sets mRetorno to 2.
	On Error GoTo ErrorHandler
    Dim sSQL As String 
    sSQL = "" 
    ' Both guards return before mDset is touched, so a failed precondition leaves the previous
    ' recordset and properties as they were.
    If mCnx Is Nothing Then 
        Dim argIdEngine As Short = oErr.CR_ExibeErros(1002, "", CInt(16), "Método: MontaSet", CInt(1))
        mRetorno = 2
        Exit Sub 
    End If 
    If mTipoBanco = - 1 Then 
        Dim argIdEngine1 As Short = oErr.CR_ExibeErros(1020, "", CInt(16), "Método: MontaSet", CInt(1))
        mRetorno = 2
        Exit Sub 
    End If 
	
    'UPGRADE_NOTE: Object mDset may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
    CR77Lib.CR_ReleaseObject(mDset)
    ' The previous cursor is released before a new query replaces it, so a rerun does not hold two
    ' recordsets.
    mDset = Nothing 
    mDset = New ADODB.RecordsetClass 
    sSQL = "SELECT * FROM FIN_CALEND_DETALHE" 
    sSQL = sSQL & " WHERE " 
    sSQL = sSQL & " CodCalend =$[" & mCodCalend & "]"

    ' The query is written in the notation accepted by oSQL.CR_Traduz, and only its CR_SQLGerado
    ' output reaches the connection. With CodCalend C1 the filter reads CodCalend =$[C1] AND Dia
    ' >= @<start> AND Dia <= @<end>, where each date is inserted in its default string form.
    sSQL = sSQL & " AND Dia >= " & " @" & pDataI & " AND Dia <= @" & pDataF
	
	With oSQL
        ' When CR_Traduz returns False, its message and the generated text are shown together. The
        ' method then stops with mRetorno 2.
        If .CR_Traduz(sSQL, False)  Then 
            mDset = mCnx.Execute(.CR_SQLGerado) 
        Else
            Dim argIdEngine2 As Short = oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, CInt(16), "Método: MontaSet", CInt(0))
            mRetorno = 2
            Exit Sub 
        End If
    End With 
    ' An empty range sets mRetorno to 1 and leaves the current property values unchanged.
    If mDset.EOF Then 
        mRetorno = 1
        Exit Sub 
    End If 
	
    ' sMoveDados sets mRetorno to 0 when the copy succeeds; this is the only path on which
    ' MontaSet reports success.
    sMoveDados() 
    Exit Sub
ErrorHandler: 
    Dim argIdEngine3 As Short = oErr.CR_ExibeErros(Err().Number, Err().Description, CInt(16), "Método: MontaSet", CInt(0))
    ' mensagens da tabela de msg
    mRetorno = 2
    Exit Sub
End Sub
'------------------------------------------------------
'======================================================
Public Sub Salva()
	' Saves CodCalend, Data and TipoOcorrencia as one detail row. It first looks for a row with
	' the same CodCalend and Dia, then inserts one when none exists or updates only TipoOcorrencia
	' when one does. Saving the same day again therefore rewrites that row.
	On Error GoTo ErrorHandler
	Dim sSQL As String
	Dim iRetorno As Short
	Dim rs As ADODB.Recordset
	'--------------------------------------------------------------------------------

    sSQL = "SELECT * FROM FIN_CALEND_DETALHE" 
    sSQL = sSQL & " WHERE CodCalend =$[" & mCodCalend & "]"
    sSQL = sSQL & " AND Dia = @" & mData 
    With oSQL
        If .CR_Traduz(sSQL, False) Then 
            rs = mCnx.Execute(.CR_SQLGerado) 
        Else
            Dim argIdEngine3 As Short = oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, CInt(16), "Método: BuscaChave", CInt(0))
            mRetorno = 2
            Exit Sub 
        End If
    End With 
	' iRetorno works as a selector here: 1 chooses INSERT and 0 chooses UPDATE.
	If Not rs.EOF Then
		iRetorno = 0
	Else
		iRetorno = 1
	End If 
	
	If iRetorno = 1 Then
        sSQL = "INSERT INTO FIN_CALEND_DETALHE(" 
    
        sSQL = sSQL & "CodCalend," 
        sSQL = sSQL & "Dia," 
        sSQL = sSQL & "TipoOcorrencia)" 
        sSQL = sSQL & " VALUES (" 
        sSQL = sSQL & "$[" & mCodCalend & "],"  
        sSQL = sSQL & "@" & mData & ","   
        sSQL = sSQL & "%" & mTipoOcorrencia & ")"
		
	Else
        sSQL = "UPDATE FIN_CALEND_DETALHE" 
    
        ' Only the occurrence type changes. CodCalend and Dia are the match keys and keep their
        ' stored values.
        sSQL = sSQL & " SET TipoOcorrencia=%" & mTipoOcorrencia 
        sSQL = sSQL & " WHERE CodCalend =$[" & mCodCalend & "]"
        sSQL = sSQL & " AND Dia = @" & mData 
    End If
    '--------------------------------------------------------------------------------
    ' Salva dados
    '--------------------------------------------------------------------------------
    With oSQL
        If .CR_Traduz(sSQL, False) Then 
            ' adExecuteNoRecords tells ADO that the statement returns no rows, so no recordset is
            ' built.
            mCnx.Execute(.CR_SQLGerado, Options:=ADODB.ExecuteOptionEnum.adExecuteNoRecords) 
        Else
            Dim argIdEngine1 As Short = oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, CInt(16), "Método: Salva", CInt(0))
            mRetorno = 2
            GoTo Finaliza
        End If
    End With 
	'--------------------------------------------------------------------------------
	mRetorno = 0
	'--------------------------------------------------------------------------------
Finaliza:
    ' Reached on success, after a failed translation and from the handler through Resume Finaliza,
    ' so the lookup recordset is released on each of those paths.
    CR77Lib.CR_ReleaseObject(rs)
    rs = Nothing 
    Exit Sub 
ErrorHandler: 
    iRetorno = oErr.CR_ExibeErros(Err().Number, Err().Description, CInt(16), "Método: Salva", CInt(0))
    ' gera log e/ou mensagens da tabela de msg
    If iRetorno = vbRetry Then Resume 
    mRetorno = 2
    Resume Finaliza 
End Sub
'------------------------------------------------------
'======================================================
' Move os dados de mDset para as variáveis de propried.
'------------------------------------------------------
Private Sub sMoveDados()
    ' Copies the current row of mDset into mCodCalend, mData and mTipoOcorrencia. Null columns
    ' become empty text or 0, and the method then sets mRetorno to 0. MontaSet and LeProximo call
    ' it after positioning the cursor.
    On Error GoTo ErrorHandler
    If mDset Is Nothing Then 
        mRetorno = 1
        Exit Sub 
    End If 
    If mDset.EOF Then 
        mRetorno = 1
        Exit Sub 
    End If 
    
    'UPGRADE_WARNING: Use of Null/IsNull() detected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
    If IsDBNull(mDset.Fields("CodCalend").Value) Then
        mCodCalend = "" 
    Else
        mCodCalend = mDset.Fields("CodCalend").Value 
    End If 

    
    'UPGRADE_WARNING: Use of Null/IsNull() detected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
    If IsDBNull(mDset.Fields("dia").Value) Then
        ' A null day becomes an empty string, so Data can return either the column's value or
        ' text.
        mData = "" 
    Else
        mData = mDset.Fields("dia").Value 
    End If
    
    'UPGRADE_WARNING: Use of Null/IsNull() detected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
    If IsDBNull(mDset.Fields("TipoOcorrencia").Value) Then
        mTipoOcorrencia = 0
    Else
        ' Option Strict Off lets the field convert to Short implicitly. A value outside the Short
        ' range raises an error, which the handler reports with mRetorno 2.
        mTipoOcorrencia = mDset.Fields("TipoOcorrencia").Value 
    End If 
    '--------------------------------------------------------------------------------
    mRetorno = 0
    '--------------------------------------------------------------------------------
    Exit Sub 
ErrorHandler: 
    Dim argIdEngine As Short = oErr.CR_ExibeErros(Err().Number, Err().Description, CInt(16), "Método: MoveDados", CInt(0))
    mRetorno = 2
    Exit Sub 
End Sub

'======================================================
Public Function GetCorDia(pTipo as Short) As Integer
    ' Returns the CodigoDaCor stored for TipoDaCor = pTipo, or 12632256 when no row matches or a
    ' runtime error occurs. When CR_Traduz fails, the function exits before any assignment and
    ' returns the Integer default 0. mRetorno is not touched here.
    On Error GoTo ErrorHandler 
    Dim sSQL As String 
    Dim rs As ADODB.Recordset 
    ' Montagem do SQL
    sSQL = "SELECT CodigoDaCor FROM FIN_CALENDARIO_CORES" 
    sSQL = sSQL & " WHERE TipoDaCor=%" & pTipo 
    With oSQL
        If .CR_Traduz(sSQL, False) Then 
            rs = mCnx.Execute(.CR_SQLGerado) 
        Else
            Dim argIdEngine1 As Short = oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, CInt(16), "Método: GetCorDia", CInt(0))
            Exit Function 
        End If
    End With
    If rs.EOF Then
        GetCorDia = 12632256
    Else
        GetCorDia = rs.Fields("CodigoDaCor").Value 
    End If 
Finaliza:
    CR77Lib.CR_ReleaseObject(rs)
    rs = Nothing 
    Exit Function 
ErrorHandler: 
    ' Errors go to oErr.CR_TrataErros. The fallback is set before Resume Finaliza releases rs.
    Call oErr.CR_TrataErros(Err().Number, Err().Description, CInt(0), "Método: GetCorDia")
    GetCorDia = 12632256
    Resume Finaliza 
End Function 
'------------------------------------------------------
'======================================================
Public Sub SetCorDia(pTipo as Short, pCor as Integer)
    ' Stores pCor as the color for pTipo: it updates the existing row, or inserts one when none
    ' exists. mRetorno is left as it was, and errors go through CR_TrataErros.
    On Error GoTo ErrorHandler
    Dim sSQL As String 
    Dim rs As ADODB.Recordset 
    ' Montagem do SQL
    sSQL = "SELECT CodigoDaCor FROM FIN_CALENDARIO_CORES" 
    sSQL = sSQL & " WHERE TipoDaCor=%" & pTipo 
    With oSQL
        If .CR_Traduz(sSQL, False) Then
            rs = mCnx.Execute(.CR_SQLGerado) 
        Else
            Dim argIdEngine1 As Short = oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, CInt(16), "Método: SetCorDia", CInt(0))
            Exit Sub 
        End If
    End With 
    If Not rs.EOF Then
        sSQL = "UPDATE  FIN_CALENDARIO_CORES" 
        sSQL = sSQL & " SET CodigoDaCor=%" & pCor  
        sSQL = sSQL & " WHERE TipoDaCor=%" & pTipo 
    Else
        ' The INSERT names no columns, so the two values fill the table's columns in their defined
        ' order. The table must therefore have exactly two columns, type first and color second.
        sSQL = "INSERT INTO  FIN_CALENDARIO_CORES VALUES (" 
        sSQL = sSQL & "%" & pTipo  
        sSQL = sSQL & ",%" & pCor  
        sSQL = sSQL & ")"
    End If
    With oSQL
        If .CR_Traduz(sSQL, False) Then
            mCnx.Execute(.CR_SQLGerado, Options:=ADODB.ExecuteOptionEnum.adExecuteNoRecords) 
        Else
            Dim argIdEngine2 As Short = oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, CInt(16), "Método: SetCorDia", CInt(0))
            ' gera log e/ou mensagens da tabela de msg
        End If
    End With 
Finaliza:
    CR77Lib.CR_ReleaseObject(rs)
    rs = Nothing 
    Exit Sub 
ErrorHandler: 
    Call oErr.CR_TrataErros(Err().Number, Err().Description, CInt(0), "Método: SetCorDia")
    Resume Finaliza 
End Sub

'------------------------------------------------------
'======================================================
Public Sub Exclui(pDataI as Object, pDataF as Object)
	' Deletes the detail rows of mCodCalend with Dia from pDataI to pDataF, both ends included. A
	' missing connection raises at Execute and is reported by the handler with mRetorno 2.
	On Error GoTo ErrorHandler
	Dim sSQL As String
	'--------------------------------------------------------------------------------
	sSQL = ""
	'--------------------------------------------------------------------------------
	'--------------------------------------------------------------------------------
	' Monta SQL
	sSQL = "DELETE FROM FIN_CALEND_DETALHE"
	sSQL = sSQL & " WHERE " 
	sSQL = sSQL & " CodCalend =$[" & mCodCalend & "]"
	sSQL = sSQL & " AND Dia >= @" & pDataI & " AND Dia <=@" & pDataF
	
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
	' Advances mDset one row and loads it. Resume Next means an error in MoveNext is passed over
	' rather than reported, so Retorno comes from the EOF test or from sMoveDados. Callers run
	' MontaSet, then read the properties and call LeProximo while Retorno is 0.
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
	'UPGRADE_NOTE: Object mCnx may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
	mCnx = Nothing
	'UPGRADE_NOTE: Object mDset may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
	mDset = Nothing
	' -1 marks BDClasse as not yet assigned, and MontaSet refuses to run until it changes.
	mTipoBanco = - 1
	' Dados Públicos
	mCodCalend = ""
	
End Sub
'------------------------------------------------------
Private Sub Class_Terminate_Renamed()
	' Resume Next keeps Dispose from raising if releasing the recordset fails.
	On Error Resume Next
	'------------------------------------------------------
	' Finalização
	'------------------------------------------------------
	'UPGRADE_NOTE: Object mDset may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
	CR77Lib.CR_ReleaseObject(mDset)
	' mCnx is left open because it came from the caller through BDConexao.
	mDset = Nothing
	'------------------------------------------------------
End Sub

		'------------------------------------------------------

    Public Sub New()
        MyBase.New()
        ' Sets the starting state: no connection, no recordset, mTipoBanco at -1 and an empty
        ' CodCalend.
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
