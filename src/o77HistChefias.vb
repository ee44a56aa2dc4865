''' <summary>
''' Represents one row of HIST_CHEFIAS: a person, their supervisor, the change date, and the
''' supervisor's company and branch. The same class also reads and writes that table through an
''' ADODB connection passed in through BDConexao. Carrega runs a SELECT, fills mChefias with one new
''' instance per row, and copies the first row into its own fields; LeProximo then moves mDset
''' forward and copies each next row through sMoveDados. Inclui and Exclui build INSERT or DELETE
''' text from another instance's properties, pass it to oSQL.CR_Traduz, and execute CR_SQLGerado.
''' Carrega, Inclui and Exclui need BDConexao and BDClasse set first, or they raise 1002 or 1020.
''' </summary>
Friend Class o77HistChefias
	Implements System.IDisposable

    ''' <summary>
    ''' Joined with the method name to form the Source of each raised error, for example
    ''' "o77HistChefias:Carrega".
    ''' </summary>
    Const ctObj As String = "o77HistChefias:"
    Const ctErr As String = "MITADEX"

    Private mCodErro As Integer
    Private mDescErro As String = ""
    Private mTipoErro As Short
    Private mNivel As Short

	''' <summary>
	''' Status left by sMoveDados, Carrega and LeProximo: 0 means a row was copied into the fields,
	''' 1 means there was no recordset or it was at EOF, and 2 means reading a row failed after the
	''' error was shown.
	''' </summary>
	Private mRetorno As Short: ReadOnly Property Retorno() As Short
		Get
			Retorno = mRetorno
		End Get
	End Property

	'Atributos da Classe (Colunas da Tabela)
	Private mCodPessoa As Integer
	Property CodPessoa() As Integer
		Get
			CodPessoa = mCodPessoa
		End Get
		Set(ByVal Value As Integer)
			mCodPessoa = Value
		End Set
	End Property

	Private mCodPessoaSuperv As Integer
	Property CodPessoaSuperv() As Integer
		Get
			CodPessoaSuperv = mCodPessoaSuperv
		End Get
		Set(ByVal Value As Integer)
			mCodPessoaSuperv = Value
		End Set
	End Property

	Private mDataAlteracao As String = ""
	Property DataAlteracao() As String
		Get
			DataAlteracao = mDataAlteracao
		End Get
		Set(ByVal Value As String)
			mDataAlteracao = Value
		End Set
	End Property

	Private mCodEmpresaSuperv As String = ""
        Property CodEmpresaSuperv() As String
            Get
                CodEmpresaSuperv = mCodEmpresaSuperv
            End Get
            Set(ByVal Value As String)
                mCodEmpresaSuperv = Value
            End Set
        End Property

        Private mNroFilialSuperv As Short
        Property NroFilialSuperv() As Short
            Get
                NroFilialSuperv = mNroFilialSuperv
            End Get
            Set(ByVal Value As Short)
                mNroFilialSuperv = Value
            End Set
        End Property

        Private mCnx As ADODB.Connection = Nothing
        ''' <summary>
        ''' The connection is only stored and read here, never opened or closed; Class_Terminate_VB6
        ''' just drops the reference.
        ''' </summary>
        Property BDConexao() As ADODB.Connection
            Get
                BDConexao = mCnx
            End Get
            Set(ByVal Value As ADODB.Connection)
                mCnx = New ADODB.Connection
                mCnx = Value
            End Set
        End Property

        ''' <summary>
        ''' Cursor behind the current field values: replaced by each Carrega call and moved forward
        ''' only by LeProximo.
        ''' </summary>
        Private mDset As ADODB.Recordset = Nothing
        ''' <summary>
        ''' Rebuilt from nothing on every Carrega call, so Item and Contador are usable only after
        ''' Carrega has run.
        ''' </summary>
        Private mChefias As Collection
        Private mSubordinados As Collection

        Private mOrdemSet As Short
	WriteOnly Property OrdemSet() As Short
		Set(ByVal Value As Short)
			mOrdemSet = Value
		End Set
	End Property


        ''' <summary>
        ''' The value -1 means "not set", and every check raises 1020 on it. Any other value passes
        ''' those checks and is not read anywhere else in this class.
        ''' </summary>
        Private mTipoBanco As Short = -1
        WriteOnly Property BDClasse() As Short
            Set(ByVal Value As Short)
                mTipoBanco = Value
            End Set
        End Property
        ReadOnly Property Chefias() As Collection
            Get
                Chefias = mChefias
            End Get
        End Property
        ReadOnly Property Subordinados() As Collection
            Get
                Subordinados = mSubordinados
            End Get
        End Property


        ''' <summary>
        ''' A VB Collection is 1-based, so Item(1) is the first row in DataAlteracao ascending order
        ''' from the last Carrega call.
        ''' </summary>
        Default ReadOnly Property Item(ByVal pIndice As Short) As o77HistChefias
            Get
                Item = mChefias.Item(pIndice)
            End Get
        End Property


        ReadOnly Property Contador() As Short
            Get
                Contador = mChefias.Count
            End Get
        End Property


        Sub Carrega(ByVal pCodPessoa As Integer)

            '---------------------------------------------------------------------------
            'Objetivo: Carrega os registros de HIST_CHEFIAS de acordo com o pCodPessoa
            'Parâmetros: pCodPessoa =====> Código da pessoa
            'Data: 14/07/07
            '---------------------------------------------------------------------------

            Dim sCmdAux As String = ""
            Dim xRs As ADODB.Recordset
            Dim xObj As o77HistChefias

            If mCnx Is Nothing Then
                Err.Raise(1002, ctObj & "Carrega", , ctErr)
            End If

            ' Both preconditions are checked before any state changes, so a failed call leaves the
            ' previous mDset and mChefias as they were.
            If mTipoBanco = -1 Then
                Err.Raise(1020, ctObj & "Carrega", , ctErr)
            End If

            ' The previous cursor is released before it is replaced, so repeated Carrega calls do
            ' not keep old recordsets alive.
            CR77Lib.CR_ReleaseObject(mDset)
            mDset = Nothing
            mDset = New ADODB.Recordset

            If Not mChefias Is Nothing Then mChefias = Nothing

            mChefias = New Collection

            Err.Clear()

            sCmdAux = "SELECT *"
            sCmdAux = sCmdAux & " FROM HIST_CHEFIAS"

            ' A value of 0 or less adds no filter. For example, Carrega(0) loads every row of the
            ' table.
            If pCodPessoa > 0 Then
                sCmdAux = sCmdAux & " WHERE CodPessoa =%" & CStr(pCodPessoa)
            End If

            ' This ordering fixes both the order of mChefias and the order in which LeProximo
            ' moves through the rows.
            sCmdAux = sCmdAux & " ORDER BY DataAlteracao ASC"

            With oSQL
                ' If CR_Traduz returns False, nothing is executed, and error 1019 carries its
                ' message together with the generated text.
                If .CR_Traduz(sCmdAux, False) Then

                    mDset = mCnx.Execute(.CR_SQLGerado, , 0)
                    xRs = mCnx.Execute(.CR_SQLGerado, , 0)

                Else
                    Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

            ' Each row also goes into mChefias as its own o77HistChefias, for Item and Contador.
            ' They are read from xRs, so mDset stays on the first row for LeProximo.
            Do While Not xRs.EOF
                xObj = New o77HistChefias
                ' The child uses xRs only while sMoveDados copies the row, then drops it. A later
                ' LeProximo call on the child therefore sets Retorno to 1 instead of moving xRs.
                xObj.mDset = xRs
                xObj.sMoveDados()
                xObj.mDset = Nothing
                mChefias.Add(xObj)
                xRs.MoveNext()
            Loop
            xRs.Close()

            ' With no rows, Contador is 0 and Retorno is 1. The properties keep whatever values
            ' they had before the call.
            If mDset.EOF Then
                mRetorno = 1
                Exit Sub
            End If

            sMoveDados()

        End Sub

        ''' <summary>
        ''' Copies the current row of mDset into the fields, turning NULL into 0 or "". Any error
        ''' while reading a field jumps to LeituraErro.
        ''' </summary>
        Private Sub sMoveDados()
            On Error GoTo LeituraErro

            If mDset Is Nothing Then
                mRetorno = 1
                Exit Sub
            ElseIf mDset.EOF Then
                mRetorno = 1
                Exit Sub
            End If

            If IsDBNull(mDset.Fields("CodPessoa").Value) Then
                mCodPessoa = 0
            Else
                mCodPessoa = CInt(mDset.Fields("CodPessoa").Value)
            End If

            If IsDBNull(mDset.Fields("CodPessoaSuperv").Value) Then
                mCodPessoaSuperv = 0
            Else
                mCodPessoaSuperv = CInt(mDset.Fields("CodPessoaSuperv").Value)
            End If

            If IsDBNull(mDset.Fields("DataAlteracao").Value) Then
                mDataAlteracao = ""
            Else
                mDataAlteracao = mDset.Fields("DataAlteracao").Value
            End If

            If IsDBNull(mDset.Fields("CodEmpresaSuperv").Value) Then
                mCodEmpresaSuperv = ""
            Else
                mCodEmpresaSuperv = mDset.Fields("CodEmpresaSuperv").Value
            End If

            If IsDBNull(mDset.Fields("NroFilialSuperv").Value) Then
                mNroFilialSuperv = 0
            Else
                ' The field value is converted implicitly to Short. A value outside -32768..32767
                ' raises an overflow, which ends in Retorno 2.
                mNroFilialSuperv = mDset.Fields("NroFilialSuperv").Value
            End If

            mRetorno = 0
            Exit Sub

' Fields copied before the failing one keep their new values, so after Retorno 2 the object can
' hold a mix of two rows.
LeituraErro:

            Dim bRet As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, CRErro80.enumCRNivelErro.CRErro16, "Método: MoveDados", 0)
            mRetorno = 2
            Exit Sub
            Resume

        End Sub

        ''' <summary>
        ''' All values come from pObjeto; this instance supplies only the connection and the
        ''' BDClasse check.
        ''' </summary>
        Sub Inclui(ByVal pObjeto As o77HistChefias)

            '---------------------------------------------------------------------------
            'Objetivo: Incluir registro na tabela Hist_Chefias
            'Parâmetros: pObjeto ===> Objeto o77HistChefias
            'Data: 14/07/07
            '---------------------------------------------------------------------------
            Dim xComando As String = ""

            If mCnx Is Nothing Then
                Err.Raise(1002, ctObj & "Inclui", , ctErr)
            End If

            If mTipoBanco = -1 Then
                Err.Raise(1020, ctObj & "Inclui", , ctErr)
            End If

            '  Verifica se a PK que está sendo incluída já existe na tabela
            If BuscaChave(pObjeto.CodPessoaSuperv, pObjeto.CodPessoa, pObjeto.DataAlteracao) Then
                ' A duplicate key returns without raising an error and leaves Retorno unchanged,
                ' so the caller gets no signal that nothing was inserted.
                Exit Sub
            End If

            xComando = "INSERT INTO HIST_CHEFIAS("
            xComando = xComando & "CodEmpresaSuperv,NroFilialSuperv, CodPessoaSuperv, CodPessoa, DataAlteracao  "
            xComando = xComando & ") VALUES ("

            With pObjeto

                ' The markers before each value stay in the text passed to CR_Traduz. The values
                ' must follow the same order as the column list above.
                xComando = xComando & "$[" & .CodEmpresaSuperv & "]"
                xComando = xComando & ",%" & CStr(.NroFilialSuperv)
                xComando = xComando & ",%" & CStr(.CodPessoaSuperv)
                xComando = xComando & ",%" & CStr(.CodPessoa)
                xComando = xComando & ",@" & .DataAlteracao
            End With

            xComando = xComando & ")"

            With oSQL
                If .CR_Traduz(xComando, False) Then

                    mCnx.Execute(.CR_SQLGerado)

                Else
                    Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

        End Sub

        ''' <summary>
        ''' The key is CodPessoa, CodPessoaSuperv and DataAlteracao, which are the same three values
        ''' Exclui uses to pick the rows to delete.
        ''' </summary>
        Private Function BuscaChave(ByVal pCodPessoaSuperv As Integer, ByVal pCodPessoa As Integer, ByVal pDataAlteracao As String) As Boolean

            '---------------------------------------------------------------------------
            'Objetivo: Verifica se existe um registro na tabela Hist_Chefias com a CHAVE passada
            'Parâmetros: pCodPessoaSuperv ===> Código da pessoa supervisora
            '            pCodPessoa =======> Código da pessoa
            '            pDataAlteracao ===> Data da alteração
            'Data: 14/07/07
            '---------------------------------------------------------------------------
            Dim xRs As ADODB.Recordset
            Dim sCmdAux As String = ""

            If mCnx Is Nothing Then
                Err.Raise(1002, ctObj & "BuscaChave", , ctErr)
            End If

            If mTipoBanco = -1 Then
                Err.Raise(1020, ctObj & "BuscaChave", , ctErr)
            End If

            sCmdAux = "SELECT * FROM HIST_CHEFIAS"
            sCmdAux = sCmdAux & " WHERE CodPessoa =%" & CStr(pCodPessoa)
            sCmdAux = sCmdAux & " AND CodPessoaSuperv =%" & CStr(pCodPessoaSuperv)
            sCmdAux = sCmdAux & " AND DataAlteracao =@" & pDataAlteracao

            With oSQL
                If .CR_Traduz(sCmdAux, False) Then

                    xRs = mCnx.Execute(.CR_SQLGerado, , 0)

                Else
                    Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

            ' Returns True as soon as at least one matching row exists; the row contents are not
            ' read.
            If xRs.EOF Then
                BuscaChave = False
            Else
                BuscaChave = True
            End If

            xRs.Close()
            xRs = Nothing

        End Function

        ''' <summary>
        ''' Deletes every row that matches the three key values. If no row matches, the statement
        ''' still runs and no error is raised.
        ''' </summary>
        Sub Exclui(ByVal pObjeto As o77HistChefias)

            '---------------------------------------------------------------------------
            'Objetivo: Excluir um registro de acordo com chave passada
            'Parâmetros: pObjeto ===> Objeto o77HistChefias
            'Data: 14/07/07
            '---------------------------------------------------------------------------
            Dim xComando As String = ""


            If mCnx Is Nothing Then
                Err.Raise(1002, ctObj & "Exclui", , ctErr)
            End If

            If mTipoBanco = -1 Then
                Err.Raise(1020, ctObj & "Exclui", , ctErr)
            End If

            With pObjeto

                xComando = "DELETE FROM HIST_CHEFIAS"
                xComando = xComando & " WHERE CodPessoa =%" & CStr(.CodPessoa)
                xComando = xComando & " AND CodPessoaSuperv =%" & CStr(.CodPessoaSuperv)
                xComando = xComando & " AND DataAlteracao =@" & CStr(.DataAlteracao)

            End With

            With oSQL
                If .CR_Traduz(xComando, False) Then

                    mCnx.Execute(.CR_SQLGerado)

                Else
                    Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                End If
            End With

        End Sub

        Sub LeProximo()

            ' Errors raised in this method are suppressed, so Retorno is the only result;
            ' sMoveDados reports its own read errors.
            On Error Resume Next

            If mDset Is Nothing Then
                mRetorno = 1
                Exit Sub
            Else
                ' Once at EOF, further calls stay at EOF (the MoveNext error is suppressed), so
                ' Retorno remains 1.
                mDset.MoveNext()
                If mDset.EOF Then
                    mRetorno = 1
                    Exit Sub
                Else
                    sMoveDados()
                End If
            End If

        End Sub

        Private Sub Class_Initialize_VB6()
        End Sub

        ''' <summary>
        ''' Only drops the references; the recordset is not closed here and the shared connection
        ''' stays open for its owner.
        ''' </summary>
        Private Sub Class_Terminate_VB6()
            On Error Resume Next
            mDset = Nothing
            mCnx = Nothing
        End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Sub Dispose() Implements System.IDisposable.Dispose
        Dispose(True)
        System.GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The disposing flag is not read; both paths run the same cleanup through Class_Terminate_VB6.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub
#End Region

End Class
