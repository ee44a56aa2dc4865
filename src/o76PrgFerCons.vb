' Reads, inserts, updates and deletes rows of the PROGFER_CONSOL table, using the eight properties
' both as filter values and as the fields of the current row. Each statement is written with $[ ]
' around text values and % before numbers and passed to CR77Lib.oSQL.CR_Traduz. The resulting text
' in CR_SQLGerado is run on the connection set through BDConexao. MontaSet opens a recordset and
' loads its first row through sMoveDados, and LeProximo steps through the rest. Salva needs a
' prior BuscaChave on the same six key values, and that lookup decides between INSERT and UPDATE.
' Outcomes go to Retorno as 0 done, 1 no row and 2 error.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Friend Class o76PrgFerCons
	Implements IDisposable

	' NOME DA CLASSE..: o76PrgFerCons
	' DESCRICAO......: Classe de Programacao de Ferias - Consolidacao

    Private Const ctObj As String = "o76PrgFerCons"
    ''' <summary>
    ''' BuscaChave sets this when a row with the six key values exists; Salva inserts while it is
    ''' False and updates while it is True.
    ''' </summary>
    Private mChaveExiste As Boolean = False
    ''' <summary>
    ''' True only after BuscaChave has finished a lookup, and Salva refuses to run while it is
    ''' False. Salva does not clear it, so one lookup allows several saves, and key properties
    ''' changed afterwards still use the old result.
    ''' </summary>
    Private mBuscaChave As Boolean = False

    Private mCnx As Connection = Nothing
	
	''' <summary>
	''' MontaSet opens this recordset and LeProximo walks it; sMoveDados copies its current row into
	''' the property fields.
	''' </summary>
	Private mDset As Recordset = Nothing
	
	''' <summary>
	''' 0 after success, 1 when no row is available, 2 after an error; callers read it through
	''' Retorno.
	''' </summary>
	Private mRetorno As Short
	
	Private mTotalSet As Boolean
	Private mOrdemSet As Short
    ''' <summary>
    ''' -1 marks that BDClasse was never set; MontaSet and BuscaChave stop with error 1020 while it
    ''' stays -1.
    ''' </summary>
    Private mTipoBanco As Short = -1
	
	'***** Variáveis das Propriedades *****
    Private mcprCodEmpresa As String = ""
    Private mcprNroFilial As Short
    Private mcprCodLotacao As String = ""
    Private mcprCodCargo As String = ""
    Private mcprCodPessoa As Integer
    Private mcprDataCompet As Integer
    Private mcprTotalColab As Integer
    Private mcprColabProgr As Integer

    Public Property CodEmpresa() As String
        Get

            ''* ---------- Propriedade Get ----------
            CodEmpresa = mcprCodEmpresa


            ''* -------------------------------------
        End Get
        Set(ByVal Value As String)

            ''* ---------- Propriedade Let ----------
            mcprCodEmpresa = Value


            ''* -------------------------------------
        End Set
    End Property


    Public Property NroFilial() As Short
        Get

            ''* ---------- Propriedade Get ----------
            NroFilial = mcprNroFilial


            ''* -------------------------------------
        End Get
        Set(ByVal Value As Short)

            ''* ---------- Propriedade Let ----------
            mcprNroFilial = Value


            ''* -------------------------------------
        End Set
    End Property


    Public Property CodLotacao() As String
        Get

            ''* ---------- Propriedade Get ----------
            CodLotacao = mcprCodLotacao


            ''* -------------------------------------
        End Get
        Set(ByVal Value As String)

            ''* ---------- Propriedade Let ----------
            mcprCodLotacao = Value


            ''* -------------------------------------
        End Set
    End Property


    Public Property CodCargo() As String
        Get

            ''* ---------- Propriedade Get ----------
            CodCargo = mcprCodCargo


            ''* -------------------------------------
        End Get
        Set(ByVal Value As String)

            ''* ---------- Propriedade Let ----------
            mcprCodCargo = Value


            ''* -------------------------------------
        End Set
    End Property


    Public Property CodPessoa() As Integer
        Get

            ''* ---------- Propriedade Get ----------
            CodPessoa = mcprCodPessoa


            ''* -------------------------------------
        End Get
        Set(ByVal Value As Integer)

            ''* ---------- Propriedade Let ----------
            mcprCodPessoa = Value


            ''* -------------------------------------
        End Set
    End Property


    Public Property DataCompet() As Integer
        Get

            ''* ---------- Propriedade Get ----------
            DataCompet = mcprDataCompet


            ''* -------------------------------------
        End Get
        Set(ByVal Value As Integer)

            ''* ---------- Propriedade Let ----------
            mcprDataCompet = Value


            ''* -------------------------------------
        End Set
    End Property


    Public Property TotalColab() As Integer
        Get

            ''* ---------- Propriedade Get ----------
            TotalColab = mcprTotalColab


            ''* -------------------------------------
        End Get
        Set(ByVal Value As Integer)

            ''* ---------- Propriedade Let ----------
            mcprTotalColab = Value


            ''* -------------------------------------
        End Set
    End Property


    Public Property ColabProgr() As Integer
        Get

            ''* ---------- Propriedade Get ----------
            ColabProgr = mcprColabProgr


            ''* -------------------------------------
        End Get
        Set(ByVal Value As Integer)

            ''* ---------- Propriedade Let ----------
            mcprColabProgr = Value


            ''* -------------------------------------
        End Set
    End Property


    Public Property BDConexao() As ADODB.Connection
        Get

            ''* ---------- Propriedade Get ----------
            BDConexao = mCnx


            ''* -------------------------------------
        End Get
        Set(ByVal Value As ADODB.Connection)

            ''* ---------- Propriedade Let ----------
            mCnx = New ADODB.Connection
            mCnx = Value
            mTotalSet = True


            ''* -------------------------------------
        End Set
    End Property


    Public ReadOnly Property Retorno() As Short
        Get

            ''* ---------- Propriedade Get ----------
            Retorno = mRetorno


            ''* -------------------------------------
        End Get
    End Property


    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal Value As Boolean)

            ''* ---------- Propriedade Let ----------
            mTotalSet = Value


            ''* -------------------------------------
        End Set
    End Property


    Public WriteOnly Property BDClasse() As Short
        Set(ByVal Value As Short)

            ''* ---------- Propriedade Let ----------
            mTipoBanco = Value


            ''* -------------------------------------
        End Set
    End Property


    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal Value As Short)

            ''* ---------- Propriedade Let ----------
            mOrdemSet = Value


            ''* -------------------------------------
        End Set
    End Property
	
	Public Sub MontaSet()
		
		On Error GoTo VBRig_ErrorHandler
		
		Dim mSQLExec As String = ""
		
		' Conexao ?
		If mCnx Is Nothing Then
			' Without a connection nothing is queried and Retorno is 2.
			Call CR77Lib.oErr.CR_ExibeErros(1002, "", vbCritical + vbOKOnly, "Método: MontaSet", 1)
			mRetorno = 2
			Exit Sub
		End If
		
		' Classe SQL ?
		If mTipoBanco = -1 Then
			Call CR77Lib.oErr.CR_ExibeErros(1020, "", vbCritical + vbOKOnly, "Método: MontaSet", 1)
			mRetorno = 2
			Exit Sub
		End If
		
		' Instancia um novo Recordset
		CR77Lib.CR_ReleaseObject(mDset)
		mDset = Nothing
		mDset = New Recordset
		
		mSQLExec = "SELECT * FROM PROGFER_CONSOL"
		mSQLExec = mSQLExec & " WHERE "
		
		' For example, CodEmpresa "01" and NroFilial 3 give " cprCodEmpresa =$[01] AND
		' cprNroFilial = %3"; the markers are left for CR_Traduz to turn into SQL.
		mSQLExec = mSQLExec & " cprCodEmpresa =$[" & mcprCodEmpresa & "]"
        mSQLExec = mSQLExec & " AND cprNroFilial = %" & mcprNroFilial
		mSQLExec = mSQLExec & " AND cprCodLotacao =$[" & mcprCodLotacao & "]"
		mSQLExec = mSQLExec & " AND cprCodCargo =$[" & mcprCodCargo & "]"
        mSQLExec = mSQLExec & " AND cprCodPessoa = %" & mcprCodPessoa
        mSQLExec = mSQLExec & " AND cprDataCompet = %" & mcprDataCompet
        ' Unlike BuscaChave, this filter also matches the two count columns, so a row with the
        ' same key but other counts is not returned.
        mSQLExec = mSQLExec & " AND cprTotalColab = %" & mcprTotalColab
        mSQLExec = mSQLExec & " AND cprColabProgr = %" & mcprColabProgr
		
		With CR77Lib.oSQL
			
			' When translation fails, the message and the generated text are shown and the query
			' is never run.
			If .CR_Traduz(mSQLExec, False) Then
				mDset = mCnx.Execute(.CR_SQLGerado)
			Else
				Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, vbCritical + vbOKOnly, "Método: MontaSet", 0)
				mRetorno = 2
				Exit Sub
			End If
			
		End With
		
		' An empty result gives Retorno 1; otherwise the first row is loaded into the fields and
		' LeProximo continues from it.
		If mDset.EOF Then
			mRetorno = 1
		Else
			Call sMoveDados()
		End If
		
VBRig_ExitHandler: 
		
		Exit Sub
VBRig_ErrorHandler: 
		
		Call CR77Lib.oErr.CR_ExibeErros(VB.Err.Number, VB.Err.Description, vbCritical + vbOKOnly, "Método: MontaSet", 0)
		mRetorno = 2
		
		
	End Sub
	
	Public Function BuscaChave() As Boolean
		
		On Error GoTo VBRig_ErrorHandler
		
		Dim mSQLExec As String
		Dim mRsChave As Recordset
		
		mSQLExec = ""
		' Cleared before anything else, so a failed lookup also blocks Salva until a later lookup
		' completes.
		mBuscaChave = False
		
		'Inicializa retorno como False
		BuscaChave = False
		
		' Conexao ?
		If mCnx Is Nothing Then
			Call CR77Lib.oErr.CR_ExibeErros(1002, "", vbCritical + vbOKOnly, "Método: BuscaChave", 1)
			Exit Function
		End If
		
		If mTipoBanco = -1 Then
			Call CR77Lib.oErr.CR_ExibeErros(1020, "", vbCritical + vbOKOnly, "Método: BuscaChave", 1)
			Exit Function
		End If
		
        mSQLExec = "SELECT * FROM PROGFER_CONSOL"
		mSQLExec = mSQLExec & " WHERE "
		
		mSQLExec = mSQLExec & " cprCodEmpresa =$[" & mcprCodEmpresa & "]"
        mSQLExec = mSQLExec & " AND cprNroFilial = %" & mcprNroFilial
		mSQLExec = mSQLExec & " AND cprCodLotacao =$[" & mcprCodLotacao & "]"
		mSQLExec = mSQLExec & " AND cprCodCargo =$[" & mcprCodCargo & "]"
        mSQLExec = mSQLExec & " AND cprCodPessoa = %" & mcprCodPessoa
        ' Only the six key columns are matched here; TotalColab and ColabProgr are the values
        ' Salva writes.
        mSQLExec = mSQLExec & " AND cprDataCompet = %" & mcprDataCompet
		
		With CR77Lib.oSQL
			
			If .CR_Traduz(mSQLExec, False) Then
				mRsChave = mCnx.Execute(.CR_SQLGerado)
			Else
				Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, vbCritical + vbOKOnly, "Método: BuscaChave", 0)
				' Jumping to the exit label still releases mRsChave, and mBuscaChave stays False.
				GoTo VBRig_ExitHandler
			End If
			
		End With
		
		' The row is only tested for existence and its values are not loaded. The function still
		' ends True whether or not a row was found, so the existence result reaches only the Salva
		' that follows, through mChaveExiste.
		If mRsChave.EOF Then
			mChaveExiste = False
			BuscaChave = False
		Else
			mChaveExiste = True
			BuscaChave = True
		End If
		
		' Flag de que já foi feita uma busca a uma determinada chave
		mBuscaChave = True
		
		' Exibe o registro na interface
		BuscaChave = True
		
VBRig_ExitHandler: 
		
		' Reached after a completed lookup, a translation failure or an error; the two early
		' checks above exit before the recordset is created.
		CR77Lib.CR_ReleaseObject(mRsChave)
		mRsChave = Nothing
		Exit Function
VBRig_ErrorHandler: 
		
		Call CR77Lib.oErr.CR_ExibeErros(VB.Err.Number, VB.Err.Description, vbCritical + vbOKOnly, "Método: BuscaChave", 0)
		
		mBuscaChave = False
		BuscaChave = False
		' An error returns False and leaves mBuscaChave cleared, so Salva refuses until another
		' lookup completes.
		Resume VBRig_ExitHandler
	End Function
	
	Public Sub Salva()
		
		On Error GoTo VBRig_ErrorHandler
		
		Dim mSQLExec As String
		Dim mExiste As Short
		
		mSQLExec = ""
		
		' Busca chave ?
		If Not mBuscaChave Then
			' Without a prior lookup Salva writes nothing and Retorno is 2.
			Call CR77Lib.oErr.CR_ExibeErros(1024, "", vbCritical + vbOKOnly, "Método: Salva", 1)
			mRetorno = 2
			Exit Sub
		End If
		
		' mExiste 1 means the key was not found and a new row is inserted; 0 means the existing
		' row is updated.
		If mChaveExiste = False Then
			mExiste = 1
		Else
			mExiste = 0
		End If
		
' The error handler jumps back here when the error display returns 4, rebuilding and running the
' same statement again.
VBRig_ResumeHandler: 
		
		If mExiste = 1 Then
			
			mSQLExec = "INSERT INTO PROGFER_CONSOL("
			
			mSQLExec = mSQLExec & "cprCodEmpresa,"
			mSQLExec = mSQLExec & "cprNroFilial,"
			mSQLExec = mSQLExec & "cprCodLotacao,"
			mSQLExec = mSQLExec & "cprCodCargo,"
			mSQLExec = mSQLExec & "cprCodPessoa,"
			mSQLExec = mSQLExec & "cprDataCompet,"
			mSQLExec = mSQLExec & "cprTotalColab,"
			mSQLExec = mSQLExec & "cprColabProgr)"
			
			mSQLExec = mSQLExec & " VALUES ("
			
			' Values follow the order of the column list above; e.g. TotalColab 10 and ColabProgr
			' 4 end the list as "%10,%4)".
			mSQLExec = mSQLExec & "$[" & mcprCodEmpresa & "],"
            mSQLExec = mSQLExec & "%" & mcprNroFilial & ","
			mSQLExec = mSQLExec & "$[" & mcprCodLotacao & "],"
			mSQLExec = mSQLExec & "$[" & mcprCodCargo & "],"
            mSQLExec = mSQLExec & "%" & mcprCodPessoa & ","
            mSQLExec = mSQLExec & "%" & mcprDataCompet & ","
            mSQLExec = mSQLExec & "%" & mcprTotalColab & ","
            mSQLExec = mSQLExec & "%" & mcprColabProgr & ")"

		Else
				
			' Only the two count columns change; the six key columns pick the row and keep their
			' values.
			mSQLExec = "UPDATE PROGFER_CONSOL SET "
            mSQLExec = mSQLExec & " cprTotalColab = %" & mcprTotalColab
            mSQLExec = mSQLExec & ", cprColabProgr = %" & mcprColabProgr

			mSQLExec = mSQLExec & " WHERE "
			
			mSQLExec = mSQLExec & " cprCodEmpresa =$[" & mcprCodEmpresa & "]"
            mSQLExec = mSQLExec & " AND cprNroFilial = %" & mcprNroFilial
			mSQLExec = mSQLExec & " AND cprCodLotacao =$[" & mcprCodLotacao & "]"
			mSQLExec = mSQLExec & " AND cprCodCargo =$[" & mcprCodCargo & "]"
            mSQLExec = mSQLExec & " AND cprCodPessoa = %" & mcprCodPessoa
            mSQLExec = mSQLExec & " AND cprDataCompet = %" & mcprDataCompet

		End If
		
		With CR77Lib.oSQL
			
			If .CR_Traduz(mSQLExec, False) Then
				mCnx.Execute(.CR_SQLGerado)
			Else
				Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, vbCritical + vbOKOnly, "Método: Salva", 0)
				mRetorno = 2
				Exit Sub
			End If
			
		End With
		
		mRetorno = 0
		
VBRig_ExitHandler: 
		
		Exit Sub
VBRig_ErrorHandler: 
		
		' A return of 4 from the error display retries from VBRig_ResumeHandler; any other return
		' ends with Retorno 2.
		Select Case CR77Lib.oErr.CR_ExibeErros(VB.Err.Number, VB.Err.Description, vbCritical + vbOKOnly, "Método: Salva", 0)
			Case 4
				Resume VBRig_ResumeHandler
		End Select
		
		mRetorno = 2
		Resume VBRig_ExitHandler
	End Sub
	
	Private Sub sMoveDados()
		
		On Error GoTo VBRig_ErrorHandler
		
		
		' A missing recordset or one at EOF gives Retorno 1 and leaves the property fields as they
		' were.
		If mDset Is Nothing Then
			mRetorno = 1
			Exit Sub
		End If
		
		If mDset.EOF Then
			mRetorno = 1
			Exit Sub
		End If
		
        ' Null columns become "" for text fields and 0 for numeric ones, so no null reaches the
        ' fields.
        If IsDBNull(mDset.Fields("cprCodEmpresa").Value) Then
            mcprCodEmpresa = ""
        Else
            mcprCodEmpresa = mDset.Fields("cprCodEmpresa").Value
        End If
        If IsDBNull(mDset.Fields("cprNroFilial").Value) Then
            mcprNroFilial = 0
        Else
            mcprNroFilial = mDset.Fields("cprNroFilial").Value
        End If
        If IsDBNull(mDset.Fields("cprCodLotacao").Value) Then
            mcprCodLotacao = ""
        Else
            mcprCodLotacao = mDset.Fields("cprCodLotacao").Value
        End If
        If IsDBNull(mDset.Fields("cprCodCargo").Value) Then
            mcprCodCargo = ""
        Else
            mcprCodCargo = mDset.Fields("cprCodCargo").Value
        End If
        If IsDBNull(mDset.Fields("cprCodPessoa").Value) Then
            mcprCodPessoa = 0
        Else
            mcprCodPessoa = mDset.Fields("cprCodPessoa").Value
        End If
        If IsDBNull(mDset.Fields("cprDataCompet").Value) Then
            mcprDataCompet = 0
        Else
            mcprDataCompet = mDset.Fields("cprDataCompet").Value
        End If
        If IsDBNull(mDset.Fields("cprTotalColab").Value) Then
            mcprTotalColab = 0
        Else
            mcprTotalColab = mDset.Fields("cprTotalColab").Value
        End If
        If IsDBNull(mDset.Fields("cprColabProgr").Value) Then
            mcprColabProgr = 0
        Else
            mcprColabProgr = mDset.Fields("cprColabProgr").Value
        End If
        mRetorno = 0


VBRig_ExitHandler:
        Exit Sub
VBRig_ErrorHandler:

        Call CR77Lib.oErr.CR_ExibeErros(VB.Err.Number, VB.Err.Description, vbCritical + vbOKOnly, "Método: MoveDados", 0)
        mRetorno = 2
    End Sub

	Public Sub Exclui()
		
		On Error GoTo VBRig_ErrorHandler
		
		Dim mSQLExec As String
		
		mSQLExec = "DELETE FROM PROGFER_CONSOL"
		mSQLExec = mSQLExec & " WHERE "
		
		' Only the company code filters the delete, so every row of that company is removed,
		' whatever the other properties hold. No connection or BDClasse check runs first; a
		' missing connection ends in the error handler.
		mSQLExec = mSQLExec & " cprCodEmpresa =$[" & mcprCodEmpresa & "]"
		
		With CR77Lib.oSQL
			
			If .CR_Traduz(mSQLExec, False) Then
				mCnx.Execute(.CR_SQLGerado)
			Else
				Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, vbCritical + vbOKOnly, "Método: Exclui", 0)
				mRetorno = 2
				Exit Sub
			End If
			
		End With
		
		mRetorno = 0
		
VBRig_ExitHandler: 
		
		Exit Sub
VBRig_ErrorHandler: 
		
		Call CR77Lib.oErr.CR_ExibeErros(VB.Err.Number, VB.Err.Description, vbCritical + vbOKOnly, "Método: Exclui", 0)
		mRetorno = 2
		
	End Sub

	Public Sub LeProximo()
		' Precisa ser explicitamente, para nao bloquear error
		On Error Resume Next
		
		' Without MontaSet there is no recordset, and Retorno 1 is given as if the end had been
		' reached.
		If mDset Is Nothing Then
			' Simula EOF
			mRetorno = 1
			Exit Sub
		End If
		' Under Resume Next, a failing MoveNext raises nothing to the caller.
		mDset.MoveNext()

		If mDset.EOF Then
			mRetorno = 1
		Else
			Call sMoveDados()
		End If
	End Sub
	
	Public Sub New()
		MyBase.New()
		Class_Initialize_VB6()
	End Sub
	
	Private Sub Class_Initialize_VB6()

	End Sub
	
	Private Sub Class_Terminate_VB6()
		
		On Error Resume Next
		
		' Only the references are dropped; the connection came from the caller and is not closed
		' here.
		mDset = Nothing
		mCnx = Nothing
		
	End Sub
	
	Public Sub Dispose() Implements IDisposable.Dispose
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
	
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		Class_Terminate_VB6()
	End Sub
End Class
