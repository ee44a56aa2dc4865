''' <summary>
''' Keeps the CAD_ATIV_CTRL table and o77Atividade objects in step through the ADO connection given
''' in BDConexao. BDClasse must be set before use: every data method raises 1002 when there is no
''' connection and 1020 while the database type is still -1. Carrega fills the Atividade collection
''' and Proximo works out the next numeric code. Inclui, Edita and Exclui write rows, with Inclui
''' and Edita first calling BuscaChave. Each statement is passed through CR77Lib.oSQL.CR_Traduz, its
''' CR_SQLGerado output is executed, and a failed translation raises 1019 with the message and the
''' generated text.
''' </summary>
Class o77CadAtiv

    Implements IDisposable
    '=============================================================

    '--
    Const ctObj = "o77CadAtiv:" '- Nome da classe
    ''' <summary>
    ''' Passed as the fourth argument (HelpFile) of every Err.Raise in this class; the source
    ''' argument is ctObj followed by the method name.
    ''' </summary>
    Const ctErr = "MITADEX"
    '--
    '- Varaiveis de erro
    Private mCodErro As Integer
    ''' <summary>
    ''' Paired with mCodErro, which is set to 15 or 45 just before Inclui or Edita raises.
    ''' </summary>
    Private mDescErro As String = ""
    Private mTipoErro As Short
    '--
    '- Variaveis de Trabalho
    Private mCnx As ADODB.Connection = Nothing
    ''' <summary>
    ''' Used only by Carrega, which replaces it on each call and closes and releases it after the
    ''' last row.
    ''' </summary>
    Private mDset As ADODB.Recordset = Nothing
    '--
    '- Variavel de Colecao
    Private mAtividade As Collection
    Private mAtividade2 As Collection
    '--
    '-------------------------------------------------------------
    '- Variaveis de Controle do SET
    '-------------------------------------------------------------
    Private mOrdemSet As Short
    ''' <summary>
    ''' -1 means "not set" and blocks every data method with error 1020. The values 0, 1 and 2
    ''' choose how CodAtividade is cast to a number in ORDER BY.
    ''' </summary>
    Private mTipoBanco As Short = -1
    '--
    '----------------------------------------------------------------------
    Public Property BDConexao() As ADODB.Connection
        Get
            '--
            BDConexao = mCnx
            '--
        End Get
        Set(ByVal Value As ADODB.Connection)
            '--
            mCnx = New ADODB.Connection
            ' The caller's connection replaces the object created on the line above, so this class
            ' shares the caller's connection and never opens or closes it.
            mCnx = Value
            '--
        End Set
    End Property
    ''' <summary>
    ''' The value chosen here decides which numeric-cast syntax Proximo and Carrega use.
    ''' </summary>
    Public WriteOnly Property BDClasse() As Short
        Set(ByVal Value As Short)
            '--
            mTipoBanco = Value
            '--
        End Set
    End Property
    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal Value As Short)
            '--
            mOrdemSet = Value
            '--
        End Set
    End Property
    ''' <summary>
    ''' Returns the collection built by the last Carrega, or Nothing before the first one. A later
    ''' Carrega builds a new collection, so references taken earlier keep the old list.
    ''' </summary>
    Public ReadOnly Property Atividade() As Collection
        Get
            '--
            Atividade = mAtividade
            '--
        End Get
    End Property
    ''' <summary>
    ''' Default property; the index is 1-based as in a VB Collection, so obj(1) is the first
    ''' activity in load order. It needs Carrega to have run.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77Atividade
        Get
            '--
            Item = mAtividade.Item(pIndice)
            '--
        End Get
    End Property
    ''' <summary>
    ''' Count from the last Carrega; it needs Carrega to have run first, since mAtividade starts as
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property Contador() As Short
        Get
            '--
            Contador = mAtividade.Count
            '--
        End Get
    End Property
    Public ReadOnly Property Atividade2() As Collection
        Get
            '--
            Atividade2 = mAtividade2
            '--
        End Get
    End Property
    Public ReadOnly Property Item2(ByVal pIndice As Short) As o77Atividade
        Get
            '--
            Item2 = mAtividade2.Item(pIndice)
            '--
        End Get
    End Property
    Public ReadOnly Property Contador2() As Short
        Get
            '--
            Contador2 = mAtividade2.Count
            '--
        End Get
    End Property
    '----------------------------------------------------------------------
    Public Function Proximo() As Short

        ' Proximo reads every code in descending numeric order and takes the first row's value
        ' plus 1. Example: with codes "2", "9" and "10", the numeric sort puts "10" first and the
        ' result is 11, where a text sort would have put "9" first and given 10. An empty table or
        ' a NULL code gives 1.
        Dim sSQL As String = ""
        Dim m_rs As ADODB.Recordset = Nothing

        '--
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Proximo", , ctErr)
            '--
        End If
        '--
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Proximo", , ctErr)
            '--
        End If
        '--
        Proximo = -1
        '--
        sSQL = "SELECT CodAtividade as M FROM CAD_ATIV_CTRL"

        ' 0 uses Val, 1 uses TO_NUMBER and 2 uses Cast. The global CR77LibLogin.HSIS.BDClasse
        ' values 3 or 4 also pick Cast, but only when mTipoBanco is not 0 or 1. Any other value
        ' falls back to TO_NUMBER.
        If (mTipoBanco = 0) Then
            sSQL = sSQL & " ORDER BY Val(CodAtividade) DESC"
        ElseIf (mTipoBanco = 1) Then
            sSQL = sSQL & " ORDER BY TO_NUMBER(CodAtividade) DESC"
        ElseIf (mTipoBanco = 2) Or
            (CR77LibLogin.HSIS.BDClasse = 3) Or
            (CR77LibLogin.HSIS.BDClasse = 4) Then

            sSQL = sSQL & " ORDER BY Cast(CodAtividade as int) DESC"
        Else
            sSQL = sSQL & " ORDER BY TO_NUMBER(CodAtividade) DESC"
        End If

        ' This statement has no $[ ] markers; CR_Traduz is called with True here, as in Carrega,
        ' and with False in the writing methods.
        With CR77Lib.oSQL
            '--
            If .CR_Traduz(sSQL, True) Then
                '--
                m_rs = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                '--
                Err.Raise(1019, ctObj & "Proximo", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                '--
            End If '- CR_Traduz
            '--
        End With '- CR77Lib.oSql()
        '--
        If Not m_rs.EOF Then
            '--
            If IsDBNull(m_rs.Fields("M").Value) Then
                '--
                Proximo = 1
                '--
            Else
                ' Val reads the leading numeric part of the code and returns a Double. A stored
                ' code of 32767 or more gives a result too large for Short, and the assignment
                ' overflows.
                Proximo = Val(m_rs.Fields("M").Value) + 1
                '--
            End If
            '--
        Else
            '--
            Proximo = 1
            '--
        End If
        '--
        m_rs.Close()
        m_rs = Nothing
        '--
    End Function


    ''' <summary>
    ''' A code whose Val is above 0 loads only the row whose text equals it; anything else ("", "0",
    ''' "ABC") loads all rows in ascending numeric order. Example: "05" has Val 5, but the WHERE
    ''' clause compares text, so it matches a stored "05" and not "5".
    ''' </summary>
    Sub Carrega(ByVal pCodAtividade As String)

        Dim sObjeto As o77Atividade
        Dim sSQL As String = ""
        '--
        If mCnx Is Nothing Then
            '--
            Err.Raise(1002, ctObj & "Carrega", , ctErr)
            '--
        End If
        '--
        If mTipoBanco = -1 Then
            '--
            Err.Raise(1020, ctObj & "Carrega", , ctErr)
            '--
        End If
        '--
        mDset = Nothing
        ' A new collection is built on every call, so a failed query leaves Atividade empty rather
        ' than holding the previous list.
        mDset = New ADODB.Recordset
        '--
        If mAtividade IsNot Nothing Then
            '--
            mAtividade = Nothing
            '--
        End If
        '--
        mAtividade = New Collection
        '--
        Err.Clear()
        '--
        sSQL = "SELECT * FROM CAD_ATIV_CTRL"
        '--
        If Val(pCodAtividade) > 0 Then
            ' Here the code is quoted directly with its single quotes doubled, unlike the $[ ]
            ' markers used by BuscaChave and the writing methods.
            sSQL = sSQL & " WHERE CodAtividade = '" & Replace(pCodAtividade, "'", "''") & "'"
        Else

            If (mTipoBanco = 0) Then
                sSQL = sSQL & " ORDER BY Val(CodAtividade) ASC"
            ElseIf (mTipoBanco = 1) Then
                sSQL = sSQL & " ORDER BY TO_NUMBER(CodAtividade) ASC"
            ElseIf (mTipoBanco = 2) Or
                (CR77LibLogin.HSIS.BDClasse = 3) Or
                (CR77LibLogin.HSIS.BDClasse = 4) Then

                sSQL = sSQL & " ORDER BY Cast(CodAtividade as int) ASC"
            Else
                sSQL = sSQL & " ORDER BY TO_NUMBER(CodAtividade) ASC"
                '--
            End If
        End If
        '--
        With CR77Lib.oSQL
            If .CR_Traduz(sSQL, True) Then
                ' The rows are read forward with MoveNext, and each becomes a new o77Atividade
                ' appended in query order; DoEvents6 runs once per row. Text columns are prefixed
                ' with "" and numeric ones with 0 before conversion, so DBNull becomes "" or 0.
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                '--
            End If
            '--
        End With
        '--
        Do While Not mDset.EOF
            '--
            sObjeto = New o77Atividade
            '--
            sObjeto.CodAtividade = "" & mDset.Fields("CodAtividade").Value
            '--
            sObjeto.CodAtivMitadex = "" & mDset.Fields("CodAtivMitadex").Value
            '--
            sObjeto.DenAtividade = "" & mDset.Fields("DenAtividade").Value
            '--
            sObjeto.PesHabilitado = 0 & mDset.Fields("Habilitado").Value
            '--
            sObjeto.DiaPrevistoAtiv = 0 & mDset.Fields("DiaPrevistoAtiv").Value
            '--
            mAtividade.Add(sObjeto)
            '--
            mDset.MoveNext()
            '--
            VBLibrary.VB6Methods.DoEvents6()
            '--
        Loop
        '--
        mDset.Close()
        ' Closed and released once every row has been read; an error raised earlier leaves it open
        ' until the next Carrega or Dispose.
        mDset = Nothing
        '--
    End Sub

    ''' <summary>
    ''' Raises 15 before anything is written when BuscaChave finds the code already present.
    ''' Text-marked values go inside $[ ] and Habilitado after %, both left for CR_Traduz to turn
    ''' into the final SQL.
    ''' </summary>
    Sub Inclui(ByVal pObjeto As o77Atividade)
        '--
        Dim sSQL As String = ""
        Dim sObjeto As o77Atividade
        '--
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Inclui", , ctErr)
            '--
        End If
        '--
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Inclui", , ctErr)
            '--
        End If
        '--
        If BuscaChave(pObjeto.CodAtividade) Then
            '--
            mCodErro = 15
            Err.Raise(mCodErro, ctObj & "Inclui", , ctErr)
            '--
        End If
        '- Tratar campos texto
        sObjeto = pObjeto
        '--
        sSQL = "INSERT INTO CAD_ATIV_CTRL"
        sSQL = sSQL & "("
        sSQL = sSQL & "CodAtividade,"
        sSQL = sSQL & "CodAtivMitadex,"
        sSQL = sSQL & "DenAtividade,"
        sSQL = sSQL & "DiaPrevistoAtiv,"
        sSQL = sSQL & "Habilitado"
        sSQL = sSQL & ")"
        sSQL = sSQL & " VALUES "
        sSQL = sSQL & "("
        sSQL = sSQL & "$[" & sObjeto.CodAtividade & "],"
        sSQL = sSQL & "$[" & sObjeto.CodAtivMitadex & "],"
        sSQL = sSQL & "$[" & sObjeto.DenAtividade & "],"
        sSQL = sSQL & "$[" & sObjeto.DiaPrevistoAtiv & "],"
        sSQL = sSQL & "%" & sObjeto.PesHabilitado
        sSQL = sSQL & ")"
        '--
        With CR77Lib.oSQL
            If .CR_Traduz(sSQL, False) Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                '--
            End If
            '--
        End With
        sObjeto = Nothing
        '--
    End Sub
    ''' <summary>
    ''' Raises 45 when the code does not exist. Every column except CodAtividade is overwritten, and
    ''' CodAtividade serves only as the WHERE key, so a code can't be renamed through this method.
    ''' </summary>
    Sub Edita(ByVal pObjeto As o77Atividade)
        '--
        Dim sSQL As String = ""
        Dim sObjeto As o77Atividade
        '--
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Edita", , ctErr)
            '--
        End If
        '--
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Edita", , ctErr)
            '--
        End If
        '--
        If Not BuscaChave(pObjeto.CodAtividade) Then
            '--
            mCodErro = 45
            Err.Raise(mCodErro, ctObj & "Edita", , ctErr)
            '--
        End If
        '- Tratar campos texto
        sObjeto = pObjeto
        '--
        sSQL = "UPDATE CAD_ATIV_CTRL SET "
        sSQL = sSQL & "CodAtivMitadex = $[" & sObjeto.CodAtivMitadex & "],"
        sSQL = sSQL & "DenAtividade = $[" & sObjeto.DenAtividade & "],"
        sSQL = sSQL & "DiaPrevistoAtiv = $[" & sObjeto.DiaPrevistoAtiv & "],"
        sSQL = sSQL & "Habilitado = %" & sObjeto.PesHabilitado
        sSQL = sSQL & " WHERE CodAtividade =$[" & sObjeto.CodAtividade & "]"
        '--
        With CR77Lib.oSQL
            If .CR_Traduz(sSQL, False) Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Edita", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                '--
            End If
            '--
        End With
        sObjeto = Nothing
        '--
    End Sub

    ''' <summary>
    ''' Returns True when at least one row has the given code. The recordset is closed before
    ''' returning; a raised error skips that close.
    ''' </summary>
    Private Function BuscaChave(ByVal pCodAtividade As String) As Boolean
        '--
        Dim sSQL As String = ""
        Dim m_rs As ADODB.Recordset = Nothing
        '--
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "BuscaChave", , ctErr)
            '--
        End If
        '--
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "BuscaChave", , ctErr)
            '--
        End If
        '--
        sSQL = "SELECT * FROM CAD_ATIV_CTRL"
        sSQL = sSQL & " WHERE CodAtividade = $[" & pCodAtividade & "]"
        '--
        With CR77Lib.oSQL
            If .CR_Traduz(sSQL, False) Then
                m_rs = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                '--
            End If
            '--
        End With
        '--
        If m_rs.EOF Then
            BuscaChave = False
        Else
            BuscaChave = True
        End If
        '--
        m_rs.Close()
        m_rs = Nothing
        '--
    End Function
    ''' <summary>
    ''' There is no existence check, so deleting a code that is not in the table runs the DELETE and
    ''' affects no row. sObjeto is released before execution because the SQL text is already built.
    ''' </summary>
    Sub Exclui(ByVal pObjeto As o77Atividade)
        '--
        Dim sSQL As String = ""
        Dim sObjeto As o77Atividade
        '--
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Exclui", , ctErr)
            '--
        End If
        '--
        If mTipoBanco = -1 Then
            Err.Raise(1020, ctObj & "Exclui", , ctErr)
            '--
        End If
        '--
        sObjeto = pObjeto
        '--
        sSQL = "DELETE FROM CAD_ATIV_CTRL"
        sSQL = sSQL & " WHERE CodAtividade = $[" & sObjeto.CodAtividade & "]"
        '--
        sObjeto = Nothing
        '--
        With CR77Lib.oSQL
            If .CR_Traduz(sSQL, False) Then
                mCnx.Execute(.CR_SQLGerado)
            Else
                Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbNewLine & .CR_SQLGerado, ctErr)
                '--
            End If
            '--
        End With
        '--
    End Sub
    ''' <summary>
    ''' Empty; the -1 default of mTipoBanco comes from the field initializer, not from this method.
    ''' </summary>
    Private Sub Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' Only drops the references to the recordset and the connection without closing either; the
    ''' connection belongs to whoever assigned BDConexao.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        '--
        On Error Resume Next
        '--
        If mDset IsNot Nothing Then
            '--
            mDset = Nothing
            '--
        End If
        '--
        If mCnx IsNot Nothing Then
            '--
            mCnx = Nothing
            '--
        End If
        '--
    End Sub

    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Runs the cleanup in Class_Terminate_VB6 and tells the garbage collector not to finalize the
    ''' object.
    ''' </summary>
    Public Overloads Sub Dispose() Implements System.IDisposable.Dispose
        '--
        Dispose(True)
        '--
        GC.SuppressFinalize(Me)
        '--
    End Sub

    ''' <summary>
    ''' The cleanup is the same whatever value disposing has.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        '--
        Class_Terminate_VB6()
        '--
    End Sub

End Class
