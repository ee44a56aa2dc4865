''' <summary>
''' Holds a group of text and Short values under named properties, with no validation, conversion or
''' database access of its own. Dates, times and the competence value are kept as text exactly as
''' assigned, so their format is up to whoever fills and reads them. New sets every String field to
''' "" so none reads back as Nothing, while the two Short fields start at 0.
''' </summary>
Class o77AtivExecuta
    '=============================================================

    Const ctObj = "o77AtivExecuta"
    '--
    '-------------------------------------------------------------
    '- Variáveis locais para propriedades
    '-------------------------------------------------------------
    Private mCodAtividade As String
    ''' <summary>
    ''' Kept apart from the key field CodAtividade; the class sets no rule between the two.
    ''' </summary>
    Private mCodEmpresa As String
    ''' <summary>
    ''' Short, not set in New, so it reads 0 until assigned.
    ''' </summary>
    Private mAtivRealizada As Short
    ''' <summary>
    ''' Short, not set in New, so it reads 0 until assigned; any Short value is accepted.
    ''' </summary>
    Private mTipoControle As Short
    ''' <summary>
    ''' Plain text; no format is checked when it is set.
    ''' </summary>
    Private mCompetencia As String
    ''' <summary>
    ''' Stored as given; nothing here parses or compares it as a date.
    ''' </summary>
    Private mDataPrevista As String
    ''' <summary>
    ''' Stored as given; it can be left "" while DataPrevista is filled, since no rule ties the two.
    ''' </summary>
    Private mDataRealizacao As String
    ''' <summary>
    ''' Stored as text, separately from HoraOperacao.
    ''' </summary>
    Private mDataOperacao As String
    ''' <summary>
    ''' Starts as "" from New; any text is accepted.
    ''' </summary>
    Private mCodUsuario As String
    ''' <summary>
    ''' Kept in its own field apart from mDataOperacao; both are text and nothing joins them.
    ''' </summary>
    Private mHoraOperacao As String
    '--
    '-------------------------------------------------------------
    '- Propriedades de chave
    '-------------------------------------------------------------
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
    Public Property CodEmpresa() As String
        Get
            '--
            CodEmpresa = mCodEmpresa
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mCodEmpresa = Value
            '--
        End Set
    End Property
    ''' <summary>
    ''' The setter takes any Short with no range check.
    ''' </summary>
    Public Property AtivRealizada() As Short
        Get
            '--
            AtivRealizada = mAtivRealizada
            '--
        End Get
        Set(ByVal Value As Short)
            '--
            mAtivRealizada = Value
            '--
        End Set
    End Property
    ''' <summary>
    ''' The setter takes any Short with no range check.
    ''' </summary>
    Public Property TipoControle() As Short
        Get
            '--
            TipoControle = mTipoControle
            '--
        End Get
        Set(ByVal Value As Short)
            '--
            mTipoControle = Value
            '--
        End Set
    End Property
    ''' <summary>
    ''' No parsing happens here; the value goes out exactly as it came in.
    ''' </summary>
    Public Property Competencia() As String
        Get
            '--
            Competencia = mCompetencia
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mCompetencia = Value
            '--
        End Set
    End Property
    ''' <summary>
    ''' Returns "" until assigned, because New sets it.
    ''' </summary>
    Public Property DataPrevista() As String
        Get
            '--
            DataPrevista = mDataPrevista
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mDataPrevista = Value
            '--
        End Set
    End Property
    ''' <summary>
    ''' Returns "" until assigned, because New sets it.
    ''' </summary>
    Public Property DataRealizacao() As String
        Get
            '--
            DataRealizacao = mDataRealizacao
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mDataRealizacao = Value
            '--
        End Set
    End Property
    ''' <summary>
    ''' Returns "" until assigned, because New sets it.
    ''' </summary>
    Public Property DataOperacao() As String
        Get
            '--
            DataOperacao = mDataOperacao
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mDataOperacao = Value
            '--
        End Set
    End Property
    ''' <summary>
    ''' Returns "" until assigned, because New sets it.
    ''' </summary>
    Public Property HoraOperacao() As String
        Get
            '--
            HoraOperacao = mHoraOperacao
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mHoraOperacao = Value
            '--
        End Set
    End Property
    ''' <summary>
    ''' Returns "" until assigned, because New sets it.
    ''' </summary>
    Public Property CodUsuario() As String
        Get
            '--
            CodUsuario = mCodUsuario
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mCodUsuario = Value
            '--
        End Set
    End Property

    ''' <summary>
    ''' Sets every String field to "" so that getters called before any assignment return empty text
    ''' rather than Nothing.
    ''' </summary>
    Public Sub New()
        '--
        mCodAtividade = ""
        mCodEmpresa = ""
        mCompetencia = ""
        mDataPrevista = ""
        mDataRealizacao = ""
        mDataOperacao = ""
        mCodUsuario = ""
        mHoraOperacao = ""
    End Sub
End Class
