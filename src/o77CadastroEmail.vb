''' <summary>
''' Holds one e-mail setup as plain properties: a key code, descriptive and code texts, three Short
''' flags, a signature number, an attachment text and ten separate text slots. Nothing here
''' validates, formats or stores the values; they are read and written exactly as assigned. New sets
''' every String field to "" so none reads back as Nothing, while the Short and Integer fields start
''' at 0. The TipoEmail property is the one place where a value is converted, since it exposes a
''' Short field as a String.
''' </summary>
Public Class o77CadastroEmail
    Const ctObj = "o77CadastroEmail"
    '--
    '-------------------------------------------------------------
    '- Variáveis locais para propriedades
    '-------------------------------------------------------------
    '--
    Private mCodTipoEmail As String
    Private mDescricao As String
    Private mCodEmailCorp As String
    ''' <summary>
    ''' Integer, unlike the Short flags beside it; it is 0 until assigned, since New leaves it at
    ''' its default.
    ''' </summary>
    Private mCodAssinatura As Integer
    ''' <summary>
    ''' Stored as Short but exposed by TipoEmail as a String, so both directions convert implicitly.
    ''' Example: setting "3" stores 3 and reads back "3", setting "3.6" stores 4, and setting "" or
    ''' "abc" raises InvalidCastException. With no assignment it reads "0".
    ''' </summary>
    Private mTipoEmail As Short
    ''' <summary>
    ''' 0 until assigned; the property accepts any Short, not only 0 and 1.
    ''' </summary>
    Private mHabilitado As Short
    ''' <summary>
    ''' 0 until assigned; any Short is accepted.
    ''' </summary>
    Private mAutomatico As Short
    ''' <summary>
    ''' Text kept exactly as given; New starts it at "".
    ''' </summary>
    Private mAnexoEmail As String
    ''' <summary>
    ''' TextoEmail1 through TextoEmail10 are independent text slots. Nothing in this class joins,
    ''' orders or limits them, and each starts as "".
    ''' </summary>
    Private mTextoEmail1 As String
    Private mTextoEmail2 As String
    Private mTextoEmail3 As String
    Private mTextoEmail4 As String
    Private mTextoEmail5 As String
    Private mTextoEmail6 As String
    Private mTextoEmail7 As String
    Private mTextoEmail8 As String
    Private mTextoEmail9 As String
    Private mTextoEmail10 As String
    '--
    '-------------------------------------------------------------
    '- Propriedades de chave
    '-------------------------------------------------------------
    '--
    Public Property CodTipoEmail() As String
        Get
            '--
            CodTipoEmail = mCodTipoEmail
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mCodTipoEmail = Value
            '--
        End Set
    End Property

    '-------------------------------------------------------------
    '- Propriedades de conteudo
    '-------------------------------------------------------------

    Public Property Descricao() As String
        Get
            '--
            Descricao = mDescricao
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mDescricao = Value
            '--
        End Set
    End Property
    ''' <summary>
    ''' Returns "" until assigned, because New sets it.
    ''' </summary>
    Public Property CodEmailCorp() As String
        Get
            '--
            CodEmailCorp = mCodEmailCorp
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mCodEmailCorp = Value
            '--
        End Set
    End Property
    ''' <summary>
    ''' Any Integer is accepted with no range check.
    ''' </summary>
    Public Property CodAssinatura() As Integer
        Get
            '--
            CodAssinatura = mCodAssinatura
            '--
        End Get
        Set(ByVal Value As Integer)
            '--
            mCodAssinatura = Value
            '--
        End Set
    End Property


    '- Campo Num Int
    Public Property TipoEmail() As String
        Get
            '--
            TipoEmail = mTipoEmail
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mTipoEmail = Value
            '--
        End Set
    End Property

    ''' <summary>
    ''' The setter takes any Short; nothing limits it to particular values.
    ''' </summary>
    Public Property Habilitado() As Short
        Get
            '--
            Habilitado = mHabilitado
            '--
        End Get
        Set(ByVal Value As Short)
            '--
            mHabilitado = Value
            '--
        End Set
    End Property

    ''' <summary>
    ''' The setter takes any Short; nothing ties it to Habilitado.
    ''' </summary>
    Public Property Automatico() As Short
        Get
            '--
            Automatico = mAutomatico
            '--
        End Get
        Set(ByVal Value As Short)
            '--
            mAutomatico = Value
            '--
        End Set
    End Property
    ''' <summary>
    ''' No path or format check is made on the text.
    ''' </summary>
    Public Property AnexoEmail() As String
        Get
            '--
            AnexoEmail = mAnexoEmail
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mAnexoEmail = Value
            '--
        End Set
    End Property
    ''' <summary>
    ''' Each of the ten text properties reads and writes only its own field.
    ''' </summary>
    Public Property TextoEmail1() As String
        Get
            '--
            TextoEmail1 = mTextoEmail1
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mTextoEmail1 = Value
            '--
        End Set
    End Property
    Public Property TextoEmail2() As String
        Get
            '--
            TextoEmail2 = mTextoEmail2
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mTextoEmail2 = Value
            '--
        End Set
    End Property
    Public Property TextoEmail3() As String
        Get
            '--
            TextoEmail3 = mTextoEmail3
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mTextoEmail3 = Value
            '--
        End Set
    End Property
    Public Property TextoEmail4() As String
        Get
            '--
            TextoEmail4 = mTextoEmail4
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mTextoEmail4 = Value
            '--
        End Set
    End Property
    Public Property TextoEmail5() As String
        Get
            '--
            TextoEmail5 = mTextoEmail5
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mTextoEmail5 = Value
            '--
        End Set
    End Property
    Public Property TextoEmail6() As String
        Get
            '--
            TextoEmail6 = mTextoEmail6
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mTextoEmail6 = Value
            '--
        End Set
    End Property
    Public Property TextoEmail7() As String
        Get
            '--
            TextoEmail7 = mTextoEmail7
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mTextoEmail7 = Value
            '--
        End Set
    End Property
    Public Property TextoEmail8() As String
        Get
            '--
            TextoEmail8 = mTextoEmail8
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mTextoEmail8 = Value
            '--
        End Set
    End Property
    Public Property TextoEmail9() As String
        Get
            '--
            TextoEmail9 = mTextoEmail9
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mTextoEmail9 = Value
            '--
        End Set
    End Property
    Public Property TextoEmail10() As String
        Get
            '--
            TextoEmail10 = mTextoEmail10
            '--
        End Get
        Set(ByVal Value As String)
            '--
            mTextoEmail10 = Value
            '--
        End Set
    End Property


    ''' <summary>
    ''' Sets the key, description, corporate code, attachment and all ten text slots to "". The
    ''' numeric fields keep their default of 0, so TipoEmail reads "0" and CodAssinatura reads 0
    ''' until set.
    ''' </summary>
    Public Sub New()
        '--
        mCodTipoEmail = ""
        mDescricao = ""
        mCodEmailCorp = ""
        mAnexoEmail = ""
        mTextoEmail1 = ""
        mTextoEmail2 = ""
        mTextoEmail3 = ""
        mTextoEmail4 = ""
        mTextoEmail5 = ""
        mTextoEmail6 = ""
        mTextoEmail7 = ""
        mTextoEmail8 = ""
        mTextoEmail9 = ""
        mTextoEmail10 = ""
        '--
    End Sub
End Class
