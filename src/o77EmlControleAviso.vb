Option Strict Off
Option Explicit On

''' <summary>
''' Fila de avisos por e-mail (EML_CONTROLE_AVISO): cada Salva enfileira um aviso com o tipo, a
''' pessoa (0 = sem pessoa), o usuário que o gerou, a situação (0 = pendente de envio) e o texto.
''' O envio marca a situação. EML_AVISO guarda só o último envio de cada aviso por pessoa e não
''' comporta vários avisos pendentes do mesmo tipo.
''' </summary>
Friend Class o77EmlControleAviso
    Implements IDisposable

    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short

    Private mecaCodPessoa As Integer
    Private mecaCodUsuario As String
    Private mecaTipoAviso As Short
    Private mecaSituacao As Short
    Private mecaTextoMens As String

    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mCnx
        End Get
        Set(ByVal Value As ADODB.Connection)
            mCnx = Value
        End Set
    End Property

    Public WriteOnly Property BDClasse() As Short
        Set(ByVal Value As Short)
            mTipoBanco = Value
        End Set
    End Property

    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mecaCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mecaCodPessoa = Value
        End Set
    End Property

    Public Property CodUsuario() As String
        Get
            CodUsuario = mecaCodUsuario
        End Get
        Set(ByVal Value As String)
            mecaCodUsuario = Value
        End Set
    End Property

    ''' <summary>Tipo do aviso (4 = reabertura de folha de pagamento).</summary>
    Public Property TipoAviso() As Short
        Get
            TipoAviso = mecaTipoAviso
        End Get
        Set(ByVal Value As Short)
            mecaTipoAviso = Value
        End Set
    End Property

    ''' <summary>0 = pendente de envio.</summary>
    Public Property Situacao() As Short
        Get
            Situacao = mecaSituacao
        End Get
        Set(ByVal Value As Short)
            mecaSituacao = Value
        End Set
    End Property

    Public Property TextoMens() As String
        Get
            TextoMens = mecaTextoMens
        End Get
        Set(ByVal Value As String)
            mecaTextoMens = Value
        End Set
    End Property

    ''' <summary>
    ''' pModo 1 enfileira um novo aviso. Outro valor substitui o aviso pendente (Situacao 0) do
    ''' mesmo tipo e pessoa pelo atual. Devolve True quando gravou.
    ''' </summary>
    Public Function Salva(ByVal pModo As Short) As Boolean
        On Error GoTo Err_Salva
        Dim sSql As String

        If mCnx Is Nothing Then
            VBLibrary.VB6Methods.MsgBox6("o77EmlControleAviso:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: Salva")
            Return False
        End If

        If pModo <> 1 Then
            sSql = "DELETE FROM EML_CONTROLE_AVISO WHERE ecaTipoAviso = ? AND ecaCodPessoa = ? AND ecaSituacao = 0"
            fComando(sSql, mecaTipoAviso, mecaCodPessoa).Execute()
        End If

        sSql = "INSERT INTO EML_CONTROLE_AVISO (ecaTipoAviso, ecaCodPessoa, ecaCodUsuario, ecaSituacao, ecaTextoMens, ecaDataInclusao)"
        sSql = sSql & " VALUES (?, ?, ?, ?, ?, ?)"
        fComando(sSql, mecaTipoAviso, mecaCodPessoa, mecaCodUsuario, mecaSituacao, mecaTextoMens, _
                 Now.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)).Execute()
        Return True

Err_Salva:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o77EmlControleAviso - Método: Salva")
        Return False
    End Function

    '--------------------------------------------------------------------------
    ' Comando com parâmetros posicionais (?) na conexão da classe
    '--------------------------------------------------------------------------
    Private Function fComando(ByVal pSql As String, ByVal ParamArray pValores() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        Dim v As Object
        Dim s As String
        cmd.ActiveConnection = mCnx
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd.CommandText = pSql
        For Each v In pValores
            If v Is Nothing OrElse IsDBNull(v) Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 1, DBNull.Value))
            ElseIf TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Byte Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CInt(v)))
            Else
                s = CStr(v)
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(s)), s))
            End If
        Next
        Return cmd
    End Function

    Public Sub New()
        MyBase.New()
        mCnx = Nothing
        mTipoBanco = -1
        mecaCodUsuario = ""
        mecaTextoMens = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mCnx = Nothing
        GC.SuppressFinalize(Me)
    End Sub
End Class
