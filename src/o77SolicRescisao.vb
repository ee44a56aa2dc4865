' Carries the data of one termination request as read/write properties, with no database access,
' logic or validation. Every property simply stores or returns its backing field. The constructor
' sets every String field to an empty string, so a new instance never returns Nothing from them.
' The numeric and enumeration fields start at their default of zero. Dates are kept as strings, so
' any formatting, parsing or checking is left to the code that fills or reads this object.
Option Strict Off
Option Explicit On
Friend Class o77SolicRescisao
    ''' <summary>
    ''' Holds the class name as fixed text. No member shown here reads it.
    ''' </summary>
    Private Const ctObj As String = "o77SolicRescisao"

    Private mCodEmpresa As String
    Private mNroSolicitacao As Integer
    Private mDataInclusao As String
    ''' <summary>
    ''' A new instance holds the zero value of crTipoAvisoPrevio until TipoAvisoPrevio is assigned.
    ''' </summary>
    Private mTipoAvisoPrevio As crTipoAvisoPrevio
    Private mCodPessoaRescisao As Integer
    ''' <summary>
    ''' The justification text is spread over four independent fields, each with its own property.
    ''' Nothing here joins, trims or checks them, so the caller decides how the text is split and
    ''' rejoined.
    ''' </summary>
    Private mJustificativa1 As String
    Private mJustificativa2 As String
    Private mJustificativa3 As String
    Private mJustificativa4 As String
    ''' <summary>
    ''' Like the advance notice type, this starts at the zero value of crOrigemSolicitacao.
    ''' </summary>
    Private mOrigemSolicitacao As crOrigemSolicitacao
    Private mCodSolicitante As Integer
    ''' <summary>
    ''' The requester's notes use four separate fields, in the same pattern as the justification.
    ''' </summary>
    Private mObservacaoSolic1 As String
    Private mObservacaoSolic2 As String
    Private mObservacaoSolic3 As String
    Private mObservacaoSolic4 As String
    ''' <summary>
    ''' Approver code and approval date start at 0 and an empty string. They stay that way until
    ''' set, so those defaults are what a reader sees for a request that has no approver.
    ''' </summary>
    Private mCodAprovador As Integer
    Private mDataAprovacao As String
    ''' <summary>
    ''' The approver's notes are kept apart from the requester's notes, also in four fields.
    ''' </summary>
    Private mObservacaoAprov1 As String
    Private mObservacaoAprov2 As String
    Private mObservacaoAprov3 As String
    Private mObservacaoAprov4 As String
    ''' <summary>
    ''' A plain Short with no range check, so any value a caller assigns is stored as given.
    ''' </summary>
    Private mSituacao As Short
    Private mCodCausaRescisao As String
    Private mCodMotivoSaida As String
    ''' <summary>
    ''' These dates are stored as text exactly as received. An empty string is their initial value,
    ''' and no conversion to Date happens in this class.
    ''' </summary>
    Private mDataRescisao As String
    Private mDataPagamento As String
    Private mDataInicioAviso As String

    ''' <summary>
    ''' Initialising the strings here lets callers concatenate or compare properties such as
    ''' Justificativa1 without first testing for Nothing.
    ''' </summary>
    Public Sub New()
        mCodEmpresa = ""
        mDataInclusao = ""
        mJustificativa1 = ""
        mJustificativa2 = ""
        mJustificativa3 = ""
        mJustificativa4 = ""
        mObservacaoSolic1 = ""
        mObservacaoSolic2 = ""
        mObservacaoSolic3 = ""
        mObservacaoSolic4 = ""
        mDataAprovacao = ""
        mObservacaoAprov1 = ""
        mObservacaoAprov2 = ""
        mObservacaoAprov3 = ""
        mObservacaoAprov4 = ""
        mCodCausaRescisao = ""
        mCodMotivoSaida = ""
        mDataRescisao = ""
        mDataPagamento = ""
        mDataInicioAviso = ""

    End Sub


#Region "Propriedades"

    Public Property CodEmpresa() As String
        Get
            Return mCodEmpresa
        End Get
        Set(ByVal Value As String)
            mCodEmpresa = Value
        End Set
    End Property

    Public Property NroSolicitacao() As Integer
        Get
            Return mNroSolicitacao
        End Get
        Set(ByVal Value As Integer)
            mNroSolicitacao = Value
        End Set
    End Property

    Public Property DataInclusao() As String
        Get
            Return mDataInclusao
        End Get
        Set(ByVal Value As String)
            mDataInclusao = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any value cast to crTipoAvisoPrevio, including numbers outside its
    ''' defined members.
    ''' </summary>
    Public Property TipoAvisoPrevio() As crTipoAvisoPrevio
        Get
            Return mTipoAvisoPrevio
        End Get
        Set(ByVal Value As crTipoAvisoPrevio)
            mTipoAvisoPrevio = Value
        End Set
    End Property

    Public Property CodPessoaRescisao() As Integer
        Get
            Return mCodPessoaRescisao
        End Get
        Set(ByVal Value As Integer)
            mCodPessoaRescisao = Value
        End Set
    End Property

    Public Property Justificativa1() As String
        Get
            Return mJustificativa1
        End Get
        Set(ByVal Value As String)
            mJustificativa1 = Value
        End Set
    End Property

    Public Property Justificativa2() As String
        Get
            Return mJustificativa2
        End Get
        Set(ByVal Value As String)
            mJustificativa2 = Value
        End Set
    End Property

    Public Property Justificativa3() As String
        Get
            Return mJustificativa3
        End Get
        Set(ByVal Value As String)
            mJustificativa3 = Value
        End Set
    End Property

    Public Property Justificativa4() As String
        Get
            Return mJustificativa4
        End Get
        Set(ByVal Value As String)
            mJustificativa4 = Value
        End Set
    End Property

    Public Property OrigemSolicitacao() As crOrigemSolicitacao
        Get
            Return mOrigemSolicitacao
        End Get
        Set(ByVal Value As crOrigemSolicitacao)
            mOrigemSolicitacao = Value
        End Set
    End Property

    Public Property CodSolicitante() As Integer
        Get
            Return mCodSolicitante
        End Get
        Set(ByVal Value As Integer)
            mCodSolicitante = Value
        End Set
    End Property

    Public Property ObservacaoSolic1() As String
        Get
            Return mObservacaoSolic1
        End Get
        Set(ByVal Value As String)
            mObservacaoSolic1 = Value
        End Set
    End Property

    Public Property ObservacaoSolic2() As String
        Get
            Return mObservacaoSolic2
        End Get
        Set(ByVal Value As String)
            mObservacaoSolic2 = Value
        End Set
    End Property

    Public Property ObservacaoSolic3() As String
        Get
            Return mObservacaoSolic3
        End Get
        Set(ByVal Value As String)
            mObservacaoSolic3 = Value
        End Set
    End Property

    Public Property ObservacaoSolic4() As String
        Get
            Return mObservacaoSolic4
        End Get
        Set(ByVal Value As String)
            mObservacaoSolic4 = Value
        End Set
    End Property

    Public Property CodAprovador() As Integer
        Get
            Return mCodAprovador
        End Get
        Set(ByVal Value As Integer)
            mCodAprovador = Value
        End Set
    End Property

    Public Property DataAprovacao() As String
        Get
            Return mDataAprovacao
        End Get
        Set(ByVal Value As String)
            mDataAprovacao = Value
        End Set
    End Property

    Public Property ObservacaoAprov1() As String
        Get
            Return mObservacaoAprov1
        End Get
        Set(ByVal Value As String)
            mObservacaoAprov1 = Value
        End Set
    End Property

    Public Property ObservacaoAprov2() As String
        Get
            Return mObservacaoAprov2
        End Get
        Set(ByVal Value As String)
            mObservacaoAprov2 = Value
        End Set
    End Property

    Public Property ObservacaoAprov3() As String
        Get
            Return mObservacaoAprov3
        End Get
        Set(ByVal Value As String)
            mObservacaoAprov3 = Value
        End Set
    End Property

    Public Property ObservacaoAprov4() As String
        Get
            Return mObservacaoAprov4
        End Get
        Set(ByVal Value As String)
            mObservacaoAprov4 = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns whatever was last assigned. On a new instance this is 0.
    ''' </summary>
    Public Property Situacao() As Short
        Get
            Return mSituacao
        End Get
        Set(ByVal Value As Short)
            mSituacao = Value
        End Set
    End Property

    ''' <summary>
    ''' The cause and exit reason codes are free strings. No lookup or format check is made when
    ''' they are set.
    ''' </summary>
    Public Property CodCausaRescisao() As String
        Get
            Return mCodCausaRescisao
        End Get
        Set(ByVal Value As String)
            mCodCausaRescisao = Value
        End Set
    End Property

    Public Property CodMotivoSaida() As String
        Get
            Return mCodMotivoSaida
        End Get
        Set(ByVal Value As String)
            mCodMotivoSaida = Value
        End Set
    End Property

    Public Property DataRescisao() As String
        Get
            Return mDataRescisao
        End Get
        Set(ByVal Value As String)
            mDataRescisao = Value
        End Set
    End Property

    Public Property DataPagamento() As String
        Get
            Return mDataPagamento
        End Get
        Set(ByVal Value As String)
            mDataPagamento = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored like the other dates. Any ordering between this date, DataRescisao and DataPagamento
    ''' is not enforced here.
    ''' </summary>
    Public Property DataInicioAviso() As String
        Get
            Return mDataInicioAviso
        End Get
        Set(ByVal Value As String)
            mDataInicioAviso = Value
        End Set
    End Property

#End Region

End Class
