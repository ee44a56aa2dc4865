' Maintains TIPOFOLHA_APROPR rows, each tying a company (CodEmpresa) and payroll code (CodFolha)
' to a CodFolhaAprop value. After BD, CodEmpresa and CodFolha are set, MontaSet opens the matching
' rows ordered by tpaCodFolhaAprop and loads the first into the three properties. LeProximo then
' advances until Retorno is 1. Salva inserts the current triple if it is absent, and Exclui
' deletes it. Retorno is 0 on success, 1 when there is no row, and 2 on error.
Option Strict Off
Option Explicit On
Friend Class oFolhasAprop
    Implements System.IDisposable
	
	'local variable(s) to hold property value(s)
    Private mvarCn As ADODB.Connection 'local copy
    ''' <summary>
    ''' Cursor shared by MontaSet, LeProximo and sMoveDados; it is closed before each reopen and on
    ''' Dispose.
    ''' </summary>
    Private mvarDset As ADODB.Recordset 'local copy
	Private mvarRetorno As Short
	
	Private mtpaCodEmpresa As String
	Private mtpaCodFolha As String
    ''' <summary>
    ''' Third key of the row; Salva and Exclui use it together with CodEmpresa and CodFolha, and
    ''' sMoveDados refills it from each row.
    ''' </summary>
    Private mtpaCodFolhaAprop As String
	
	Public Property CodEmpresa() As String
		Get
			CodEmpresa = mtpaCodEmpresa
		End Get
		Set(ByVal Value As String)
			mtpaCodEmpresa = Value
		End Set
	End Property
	
	Public Property CodFolha() As String
		Get
			CodFolha = mtpaCodFolha
		End Get
		Set(ByVal Value As String)
			mtpaCodFolha = Value
		End Set
	End Property
	
    Public Property CodFolhaAprop() As String
        Get
            CodFolhaAprop = mtpaCodFolhaAprop
        End Get
        Set(ByVal Value As String)
            mtpaCodFolhaAprop = Value
        End Set
    End Property


    Public Property BD() As ADODB.Connection
		Get
            BD = mvarCn
		End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
        End Set
	End Property
	
	
	Public ReadOnly Property Retorno() As Short
		Get
			Retorno = mvarRetorno
		End Get
	End Property
	
	''' <summary>
	''' Doubles single quotes so values stay inside their SQL literals, e.g. a'b becomes a''b.
	''' </summary>
	Private Function fSqlTexto(ByVal pValor As String) As String
		fSqlTexto = Replace(pValor, "'", "''")
	End Function
	
	Public Sub MontaSet()
		Dim sSql As String
		
		sSql = ""
		
		' Checked before On Error is armed, so a missing connection shows a message box rather
		' than going through CR_TrataErros.
		If mvarCn Is Nothing Then
			VBLibrary.VB6Methods.MsgBox6("oFolhasAprop:Banco de Dados não informado!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Método: MontaSet")
			mvarRetorno = 2
			Exit Sub
		End If
		
		On Error GoTo Trata_Erro
		
		' Closing the old cursor lets MontaSet be rerun for a new company or payroll code.
		If Not mvarDset Is Nothing Then mvarDset.Close()
		mvarDset = Nothing

		sSql = "SELECT * FROM TIPOFOLHA_APROPR "
		sSql = sSql & " WHERE " & "tpaCodEmpresa='" & fSqlTexto(mtpaCodEmpresa) & "'"
        sSql = sSql & " AND " & "tpaCodFolha='" & fSqlTexto(mtpaCodFolha) & "'"
		sSql = sSql & " ORDER BY tpaCodFolhaAprop " & "ASC"
		
        mvarDset = mvarCn.Execute(sSql, , 0)
		
		' With no rows the three properties keep their previous values and Retorno is 1.
		If mvarDset.EOF Then
			mvarRetorno = 1
		Else
			sMoveDados()
		End If
		
		Exit Sub
		
Trata_Erro: 
		oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
		mvarRetorno = 2
		
	End Sub
	
	Public Sub Salva()
		Dim sSql As String
		Dim rdoAux As ADODB.Recordset
		
		sSql = ""
		On Error GoTo Trata_Erro
		
		sSql = "SELECT * FROM TIPOFOLHA_APROPR "
		sSql = sSql & " WHERE " & "tpaCodEmpresa='" & fSqlTexto(mtpaCodEmpresa) & "'"
		sSql = sSql & " AND " & "tpaCodFolha='" & fSqlTexto(mtpaCodFolha) & "'"
		sSql = sSql & " AND " & "tpaCodFolhaAprop='" & fSqlTexto(mtpaCodFolhaAprop) & "'"
		
        rdoAux = mvarCn.Execute(sSql, , 0)
		
		' An existing triple is not an error here: nothing is written and Retorno is still 0,
		' unlike Salva in oFolhaVinculos, which reports a duplicate.
		If rdoAux.EOF Then
			sSql = "INSERT INTO TIPOFOLHA_APROPR"
			sSql = sSql & "(tpaCodEmpresa,tpaCodFolha,tpaCodFolhaAprop)"
			sSql = sSql & " VALUES ("
            sSql = sSql & "'" & fSqlTexto(mtpaCodEmpresa) & "',"
			sSql = sSql & "'" & fSqlTexto(mtpaCodFolha) & "',"
            sSql = sSql & "'" & fSqlTexto(mtpaCodFolhaAprop) & "')"
			
            mvarCn.Execute(sSql, , -1)
		End If
		
		mvarRetorno = 0
		
' Reached on normal completion and through Resume after an error, so rdoAux is closed on both
' paths.
Trata_Fim: 
		If Not rdoAux Is Nothing Then rdoAux.Close()
		rdoAux = Nothing
		Exit Sub
		
Trata_Erro: 
		oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva")
		mvarRetorno = 2
		Resume Trata_Fim
	End Sub
	''' <summary>
	''' Overwrites all three properties from the current row, including the CodEmpresa and CodFolha
	''' filters, which hold the same values as the row filter used by MontaSet.
	''' </summary>
	Private Sub sMoveDados()
		On Error GoTo Trata_Erro
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		If mvarDset.EOF Then
			mvarRetorno = 1
			Exit Sub
		End If
		
		If IsDBNull(mvarDset.Fields("tpaCodEmpresa").Value) Then
			mtpaCodEmpresa = ""
		Else
			mtpaCodEmpresa = mvarDset.Fields("tpaCodEmpresa").Value
		End If
		
		If IsDBNull(mvarDset.Fields("tpaCodFolha").Value) Then
			mtpaCodFolha = ""
		Else
			mtpaCodFolha = mvarDset.Fields("tpaCodFolha").Value
		End If
		
        ' DBNull becomes an empty string, since assigning it to a String field would fail.
        If IsDBNull(mvarDset.Fields("tpaCodFolhaAprop").Value) Then
            mtpaCodFolhaAprop = ""
        Else
            mtpaCodFolhaAprop = mvarDset.Fields("tpaCodFolhaAprop").Value
        End If

        mvarRetorno = 0
		
		Exit Sub
		
Trata_Erro: 
		oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
		mvarRetorno = 2
		
	End Sub
	''' <summary>
	''' Deletes the triple held in the three properties; after MontaSet or LeProximo these are the
	''' last row loaded, so this removes that row.
	''' </summary>
	Public Sub Exclui()
		Dim sSql As String
		
		sSql = ""
        On Error GoTo Trata_Erro

        sSql = "DELETE FROM TIPOFOLHA_APROPR "
        sSql = sSql & " WHERE " & "tpaCodEmpresa='" & fSqlTexto(mtpaCodEmpresa) & "'"
        sSql = sSql & " AND " & "tpaCodFolha='" & fSqlTexto(mtpaCodFolha) & "'"
        sSql = sSql & " AND " & "tpaCodFolhaAprop='" & fSqlTexto(mtpaCodFolhaAprop) & "'"

        mvarCn.Execute(sSql, , -1)
				
		mvarRetorno = 0
		
		Exit Sub
		
Trata_Erro: 
		oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
		mvarRetorno = 2
		
	End Sub
	
	''' <summary>
	''' Advances the cursor opened by MontaSet and loads the next row; Retorno 1 past the last row
	''' ends a caller's loop.
	''' </summary>
	Public Sub LeProximo()
		
		On Error Resume Next
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1
			Exit Sub
		End If
    mvarDset.MoveNext()
		If mvarDset.EOF Then
			mvarRetorno = 1
			Exit Sub
		Else
			sMoveDados()
		End If
		
		
	End Sub
	
    Private Sub Class_Initialize_VB6()

    End Sub

    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarDset = Nothing

        mtpaCodEmpresa = ""
        mtpaCodFolha = ""
        mtpaCodFolhaAprop = ""
        Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' Closes only the cursor and ignores errors; the connection given through BD is left open.
    ''' </summary>
    Private Sub Class_Terminate_VB6()

        On Error Resume Next

        If Not mvarDset Is Nothing Then mvarDset.Close()
        mvarDset = Nothing

    End Sub

#Region "IDisposable Support"
    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

    Public Sub Dispose() Implements System.IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
