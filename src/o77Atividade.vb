'=============================================================
Class o77Atividade
    '=============================================================

    Const ctObj = "o77Atividade"
    '--
    '-------------------------------------------------------------
    '- Variáveis locais para propriedades
    '-------------------------------------------------------------
    Private mCodAtividade As String
    ''' <summary>
    ''' CodAtivMitadex is copied to and from the column of the same name by o77CadAtiv, like the
    ''' other text fields.
    ''' </summary>
    Private mCodAtivMitadex As String
    ''' <summary>
    ''' o77CadAtiv.Carrega fills it from the column named Habilitado, not PesHabilitado, and Inclui
    ''' and Edita write it back to that column after a % marker.
    ''' </summary>
    Private mPesHabilitado As Short
    ''' <summary>
    ''' Carrega builds it as "" &amp; column value, so a DBNull in the table arrives as "".
    ''' </summary>
    Private mDenAtividade As String
    ''' <summary>
    ''' Carrega builds it as 0 &amp; column value and converts the result to Short. A DBNull gives
    ''' "0", which becomes 0; a stored 15 gives "015", which becomes 15.
    ''' </summary>
    Private mDiaPrevistoAtiv As Short
    '--
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++
    '--
    Public Property CodAtividade() As String
        Get
            '--
            CodAtividade = mCodAtividade
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mCodAtividade = Value
            '--
        End Set
    End Property

    '-------------------------------------------------------------
    '- Propriedades de conteudo
    '-------------------------------------------------------------
    Public Property CodAtivMitadex() As String
        Get
            '--
            CodAtivMitadex = mCodAtivMitadex
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mCodAtivMitadex = Value
            '--
        End Set
    End Property
    ''' <summary>
    ''' Any Short is accepted; nothing here limits it to particular values.
    ''' </summary>
    Public Property PesHabilitado() As Short
        Get
            '--
            PesHabilitado = mPesHabilitado
            '--
        End Get
        Set(ByVal Value As Short)
            '--
            mPesHabilitado = Value
            '--
        End Set
    End Property
    ''' <summary>
    ''' Any text is accepted; no length limit is applied here.
    ''' </summary>
    Public Property DenAtividade() As String
        Get
            '--
            DenAtividade = mDenAtividade
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mDenAtividade = Value
            '--
        End Set
    End Property
    ''' <summary>
    ''' Inclui and Edita write it inside $[ ] markers, the same way as the text fields.
    ''' </summary>
    Public Property DiaPrevistoAtiv() As Short
        Get
            '--
            DiaPrevistoAtiv = mDiaPrevistoAtiv
            '--
        End Get
        Set(ByVal Value As Short)
            '--
            mDiaPrevistoAtiv = Value
            '--
        End Set
    End Property

    ''' <summary>
    ''' Sets the three String fields to "", while the two Short fields keep their default of 0.
    ''' </summary>
    Public Sub New()
        '--
        mCodAtividade = ""
        mCodAtivMitadex = ""
        mDenAtividade = ""
        '--
    End Sub
End Class
