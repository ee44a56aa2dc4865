Option Strict Off
Option Explicit On
''' <summary>
''' Plain holder for the data of one 13th-salary advance request (a row of
''' REM_SOLICITACAO_ADTO13), the counterpart of o77SolicRescisao. o77CadSolicAdto13 reads and
''' writes it; values are stored and returned exactly as set.
''' </summary>
Friend Class o77SolicAdto13

    Private mCodEmpresa As String
    Private mNroSolicitacao As Integer
    ''' <summary>Dates are kept as text (dd/mm/yyyy, or "" when unset).</summary>
    Private mDataInclusao As String
    Private mCodPessoaAdto13 As Integer
    Private mPercentualAdto13 As Double
    Private mDataAdto13 As String
    Private mJustificativa1 As String
    Private mJustificativa2 As String
    Private mJustificativa3 As String
    Private mJustificativa4 As String
    Private mOrigemSolicitacao As crOrigemSolicitacao
    Private mCodSolicitante As Integer
    Private mCodAprovador As Integer
    Private mDataAprovacao As String
    Private mSituacao As Short

    ''' <summary>
    ''' Sets all eight String fields to "", so a fresh object returns "" rather than Nothing for any
    ''' text property. The numeric and enum fields are left at their zero defaults.
    ''' </summary>
    Public Sub New()
        mCodEmpresa = ""
        mDataInclusao = ""
        mDataAdto13 = ""
        mJustificativa1 = ""
        mJustificativa2 = ""
        mJustificativa3 = ""
        mJustificativa4 = ""
        mDataAprovacao = ""
    End Sub

    ''' <summary>
    ''' The setter does no check, so assigning Nothing or an untrimmed value here, or to any other
    ''' text property, is returned unchanged by the getter.
    ''' </summary>
    Public Property CodEmpresa() As String
        Get
            Return mCodEmpresa
        End Get
        Set(ByVal Value As String)
            mCodEmpresa = Value
        End Set
    End Property

    ''' <summary>
    ''' Stays 0 until a caller assigns it, so a new object and a stored request with number 0 look
    ''' the same.
    ''' </summary>
    Public Property NroSolicitacao() As Integer
        Get
            Return mNroSolicitacao
        End Get
        Set(ByVal Value As Integer)
            mNroSolicitacao = Value
        End Set
    End Property

    ''' <summary>
    ''' Like DataAdto13 and DataAprovacao, the value is not parsed or validated, so any text,
    ''' including a malformed date, is kept as given.
    ''' </summary>
    Public Property DataInclusao() As String
        Get
            Return mDataInclusao
        End Get
        Set(ByVal Value As String)
            mDataInclusao = Value
        End Set
    End Property

    ''' <summary>
    ''' Plain Integer code with no lookup. It reads 0 when it was never set.
    ''' </summary>
    Public Property CodPessoaAdto13() As Integer
        Get
            Return mCodPessoaAdto13
        End Get
        Set(ByVal Value As Integer)
            mCodPessoaAdto13 = Value
        End Set
    End Property

    ''' <summary>
    ''' No range or scale is enforced, so 50 and 0.5 are both stored as given. Writers and readers
    ''' must agree on which scale is meant.
    ''' </summary>
    Public Property PercentualAdto13() As Double
        Get
            Return mPercentualAdto13
        End Get
        Set(ByVal Value As Double)
            mPercentualAdto13 = Value
        End Set
    End Property

    ''' <summary>Payment date of the advance (column DataPagamento).</summary>
    Public Property DataAdto13() As String
        Get
            Return mDataAdto13
        End Get
        Set(ByVal Value As String)
            mDataAdto13 = Value
        End Set
    End Property

    ''' <summary>
    ''' Justificativa1 through Justificativa4 are four independent text slots with the same get/set
    ''' pattern. Nothing joins, splits or limits their length.
    ''' </summary>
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

    ''' <summary>
    ''' Starts at the enum's zero value because the constructor does not set it. The setter does not
    ''' check that the value is a defined member.
    ''' </summary>
    Public Property OrigemSolicitacao() As crOrigemSolicitacao
        Get
            Return mOrigemSolicitacao
        End Get
        Set(ByVal Value As crOrigemSolicitacao)
            mOrigemSolicitacao = Value
        End Set
    End Property

    ''' <summary>
    ''' CodSolicitante and CodAprovador are separate Integer codes, both 0 until assigned.
    ''' </summary>
    Public Property CodSolicitante() As Integer
        Get
            Return mCodSolicitante
        End Get
        Set(ByVal Value As Integer)
            mCodSolicitante = Value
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

    ''' <summary>Status column: the index of the form's situation list.</summary>
    Public Property Situacao() As Short
        Get
            Return mSituacao
        End Get
        Set(ByVal Value As Short)
            mSituacao = Value
        End Set
    End Property

End Class
