Option Strict Off
Option Explicit On

''' <summary>
''' Campos de cadastro definidos pelo usuário (ESTRUT_CAMPO_USUARIO, ecuUsuNroSeql/ecuUsuNomeCampo)
''' e os valores de cada pessoa (VALOR_CAMPO_USUARIO). BuscaValorCmpUsr lê o valor de um campo de
''' uma pessoa; conforme o tipo do campo vem preenchido VcuValorInt ou VcuValorDbl.
''' </summary>
Friend Class oEstrCmpUsr
    Implements IDisposable

    Private mvarCn As ADODB.Connection
    Private mvarTipoBanco As Short

    Private mvcuString As String
    Private mvcuValorInt As Integer
    Private mvcuValorDbl As Double

    Public ReadOnly Property VcuValorInt() As Integer
        Get
            VcuValorInt = mvcuValorInt
        End Get
    End Property

    Public ReadOnly Property VcuValorDbl() As Double
        Get
            VcuValorDbl = mvcuValorDbl
        End Get
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
        End Set
    End Property

    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property

    ''' <summary>
    ''' Lê o valor do campo de usuário pNroSeql da pessoa pCodPessoa. True quando o campo existe na
    ''' estrutura e a pessoa tem valor gravado; False (valores zerados) nos demais casos.
    ''' </summary>
    Public Function BuscaValorCmpUsr(ByVal pCodPessoa As Integer, ByVal pNroSeql As Short) As Boolean
        On Error GoTo Err_Busca
        Dim cmd As New ADODB.Command
        Dim rs As ADODB.Recordset
        Dim sSql As String

        BuscaValorCmpUsr = False
        mvcuString = ""
        mvcuValorInt = 0
        mvcuValorDbl = 0

        If mvarCn Is Nothing Then
            VBLibrary.VB6Methods.MsgBox6("oEstrCmpUsr:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: BuscaValorCmpUsr")
            Exit Function
        End If

        sSql = "SELECT vcuString, vcuValorInt, vcuValorDbl"
        sSql = sSql & " FROM VALOR_CAMPO_USUARIO INNER JOIN ESTRUT_CAMPO_USUARIO ON ecuUsuNroSeql = vcuUsuNroSeql"
        sSql = sSql & " WHERE vcuCodPessoa = ? AND vcuUsuNroSeql = ?"

        cmd.ActiveConnection = mvarCn
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd.CommandText = sSql
        cmd.Parameters.Append(cmd.CreateParameter("pCodPessoa", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, pCodPessoa))
        cmd.Parameters.Append(cmd.CreateParameter("pNroSeql", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CInt(pNroSeql)))
        rs = cmd.Execute()

        If Not rs.EOF Then
            If Not IsDBNull(rs.Fields("vcuString").Value) Then mvcuString = CStr(rs.Fields("vcuString").Value)
            If Not IsDBNull(rs.Fields("vcuValorInt").Value) Then mvcuValorInt = CInt(rs.Fields("vcuValorInt").Value)
            If Not IsDBNull(rs.Fields("vcuValorDbl").Value) Then mvcuValorDbl = CDbl(rs.Fields("vcuValorDbl").Value)
            BuscaValorCmpUsr = True
        End If
        rs.Close()
        Exit Function

Err_Busca:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oEstrCmpUsr - Método: BuscaValorCmpUsr")
        BuscaValorCmpUsr = False
    End Function

    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarTipoBanco = -1
        mvcuString = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mvarCn = Nothing
        GC.SuppressFinalize(Me)
    End Sub
End Class
