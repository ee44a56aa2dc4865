''' <summary>
''' Holds one server record in nine private fields, each exposed by a public property whose getter
''' returns the field and whose setter stores the given value unchanged, with no validation or side
''' effects.
''' </summary>
Public Class o77Servidor

    Private Const ctObj As String = "o77Servidor"

    ''' <summary>
    ''' String fields start as empty strings, so their getters return "" rather than Nothing until
    ''' set, though passing Nothing to a setter does store Nothing.
    ''' </summary>
    Private mCodServidor As String = ""
    Private mDescricao As String = ""
    ''' <summary>
    ''' Short fields start at 0 until assigned, and any value from -32768 to 32767 is accepted.
    ''' </summary>
    Private mAbrangencia As Short
    Private mCodEmpresa As String = ""
    Private mNroFilial As Short
    Private mHabilitado As Short
    Private mSMTP As String = ""
    ''' <summary>
    ''' The port is kept as text, so "587" and a non-numeric string are stored alike and never
    ''' range-checked here.
    ''' </summary>
    Private mPorta As String = ""
    Private mSSL As Short

#Region "Propriedades dos dados na Tabela"

    Public Property CodServidor() As String
        Get
            Return mCodServidor
        End Get
        Set(ByVal value As String)
            mCodServidor = value
        End Set
    End Property

    Public Property Descricao() As String
        Get
            Return mDescricao
        End Get
        Set(ByVal value As String)
            mDescricao = value
        End Set
    End Property

    Public Property Abrangencia() As Short
        Get
            Return mAbrangencia
        End Get
        Set(ByVal value As Short)
            mAbrangencia = value
        End Set
    End Property

    Public Property CodEmpresa() As String
        Get
            Return mCodEmpresa
        End Get
        Set(ByVal value As String)
            mCodEmpresa = value
        End Set
    End Property

    Public Property NroFilial() As Short
        Get
            Return mNroFilial
        End Get
        Set(ByVal value As Short)
            mNroFilial = value
        End Set
    End Property

    Public Property Habilitado() As Short
        Get
            Return mHabilitado
        End Get
        Set(ByVal value As Short)
            mHabilitado = value
        End Set
    End Property

    Public Property SMTP() As String
        Get
            Return mSMTP
        End Get
        Set(ByVal value As String)
            mSMTP = value
        End Set
    End Property

    Public Property Porta() As String
        Get
            Return mPorta
        End Get
        Set(ByVal value As String)
            mPorta = value
        End Set
    End Property

    ''' <summary>
    ''' Any Short is stored, not only 0 or 1.
    ''' </summary>
    Public Property SSL() As Short
        Get
            Return mSSL
        End Get
        Set(ByVal value As Short)
            mSSL = value
        End Set
    End Property

#End Region

End Class
