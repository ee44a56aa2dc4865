Option Strict Off
Option Explicit On

''' <summary>
''' Estrutura de chefias (ESTRUTURA_CHEFIAS): uma linha por pessoa com a cadeia de supervisores.
''' EstrutEspecifica lista a pessoa e seus chefes, do imediato ao mais alto, e EstrutNavegacao a
''' mesma cadeia do mais alto até a pessoa (20 posições de 12 dígitos cada). O supervisor atual de
''' cada pessoa vem de PESSOA_FUNC.pfuCodPessoaSuperv; a troca de supervisor fica em HIST_CHEFIAS
''' (o77HistChefias).
''' </summary>
Friend Class o77EstrutChefias
    Implements IDisposable

    ''' <summary>
    ''' Connection supplied by the caller through BDConexao. Every query below runs on it through
    ''' fComando, so it must be set before any method is called.
    ''' </summary>
    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short

    Private mCodEmpresa As String
    Private mNroFilial As Short
    ''' <summary>
    ''' Key of the row: Salva and ExcluiPessoa delete by this code alone, and Salva then leaves
    ''' exactly one ESTRUTURA_CHEFIAS row for it.
    ''' </summary>
    Private mCodPessoa As Integer
    Private mCodEmpLotac As String
    Private mCodLotacao As String
    Private mNivelChefia As Short
    Private mEstrutEspecifica As String
    Private mEstrutNavegacao As String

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

    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mCodEmpresa
        End Get
        Set(ByVal Value As String)
            mCodEmpresa = Value
        End Set
    End Property

    Public Property NroFilial() As Short
        Get
            NroFilial = mNroFilial
        End Get
        Set(ByVal Value As Short)
            mNroFilial = Value
        End Set
    End Property

    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mCodPessoa = Value
        End Set
    End Property

    Public Property CodEmpLotac() As String
        Get
            CodEmpLotac = mCodEmpLotac
        End Get
        Set(ByVal Value As String)
            mCodEmpLotac = Value
        End Set
    End Property

    Public Property CodLotacao() As String
        Get
            CodLotacao = mCodLotacao
        End Get
        Set(ByVal Value As String)
            mCodLotacao = Value
        End Set
    End Property

    ''' <summary>Número de pessoas na cadeia (a própria pessoa conta como 1).</summary>
    Public Property NivelChefia() As Short
        Get
            NivelChefia = mNivelChefia
        End Get
        Set(ByVal Value As Short)
            mNivelChefia = Value
        End Set
    End Property

    Public Property EstrutEspecifica() As String
        Get
            EstrutEspecifica = mEstrutEspecifica
        End Get
        Set(ByVal Value As String)
            mEstrutEspecifica = Value
        End Set
    End Property

    Public Property EstrutNavegacao() As String
        Get
            EstrutNavegacao = mEstrutNavegacao
        End Get
        Set(ByVal Value As String)
            mEstrutNavegacao = Value
        End Set
    End Property

    ''' <summary>
    ''' Supervisor atual de pCodPessoa (PESSOA_FUNC.pfuCodPessoaSuperv). 0 quando não há supervisor,
    ''' quando o código é negativo ou quando a pessoa é supervisora de si mesma.
    ''' </summary>
    Public Function BuscaSupervisor(ByVal pCodPessoa As Integer) As Integer
        On Error GoTo Err_Busca
        Dim rs As ADODB.Recordset

        ' Starts at 0, so a person without a PESSOA_FUNC row, or with a NULL supervisor, gives 0.
        BuscaSupervisor = 0
        rs = fComando("SELECT pfuCodPessoaSuperv FROM PESSOA_FUNC WHERE pfuCodPessoa = ?", pCodPessoa).Execute()
        If Not rs.EOF Then
            If Not IsDBNull(rs.Fields("pfuCodPessoaSuperv").Value) Then
                BuscaSupervisor = CInt(rs.Fields("pfuCodPessoaSuperv").Value)
            End If
        End If
        ' Example: person 15 whose pfuCodPessoaSuperv is 15 gets 0, as does a stored -1, so the
        ' result is never negative and never the person's own code.
        If BuscaSupervisor < 0 Or BuscaSupervisor = pCodPessoa Then BuscaSupervisor = 0
        Exit Function

Err_Busca:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o77EstrutChefias - Método: BuscaSupervisor")
        ' Any failure, including a missing connection, is reported by CR_TrataErros and answered
        ' as 0, the same answer as no supervisor.
        BuscaSupervisor = 0
    End Function

    ''' <summary>
    ''' 1 quando pCodPessoa é supervisor de algum colaborador (não candidato) da empresa
    ''' pCodEmpresa, 0 quando não é, -1 em erro.
    ''' </summary>
    Public Function VerifSupervisor(ByVal pCodPessoa As Integer, ByVal pCodEmpresa As String) As Integer
        On Error GoTo Err_Verif
        Dim rs As ADODB.Recordset
        Dim sSql As String

        ' Counts the people whose supervisor is pCodPessoa, leaving out pCodPessoa itself, joined
        ' to their MATRICULA_EXTERNA rows of pCodEmpresa that are not candidates.
        sSql = "SELECT COUNT(*) AS Qtde FROM PESSOA_FUNC"
        sSql = sSql & " INNER JOIN MATRICULA_EXTERNA ON mteCodPessoa = pfuCodPessoa"
        sSql = sSql & " WHERE pfuCodPessoaSuperv = ? AND pfuCodPessoa <> ?"
        sSql = sSql & " AND mteCodEmpresa = ? AND mteCandidato = 0"
        ' pCodPessoa is passed twice because the SQL has two placeholders for it. The values must
        ' follow the order of the ? marks.
        rs = fComando(sSql, pCodPessoa, pCodPessoa, pCodEmpresa).Execute()
        ' COUNT(*) without GROUP BY always returns one row, so no EOF check is needed. A person
        ' with several matching rows still yields 1, since only Qtde > 0 matters.
        VerifSupervisor = If(CInt(rs.Fields("Qtde").Value) > 0, 1, 0)
        Exit Function

Err_Verif:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o77EstrutChefias - Método: VerifSupervisor")
        VerifSupervisor = -1
    End Function

    ''' <summary>Grava a estrutura de CodPessoa, substituindo a anterior.</summary>
    Public Sub Salva()
        On Error GoTo Err_Salva
        Dim sSql As String

        ' Deleting first keeps a single row per CodPessoa. If the delete fails the handler runs
        ' and nothing is inserted, while an error in the insert leaves the person with no row.
        fComando("DELETE FROM ESTRUTURA_CHEFIAS WHERE CodPessoa = ?", mCodPessoa).Execute()

        sSql = "INSERT INTO ESTRUTURA_CHEFIAS (CodPessoa, CodEmpresa, NroFilial, CodEmpLotac, CodLotacao, NivelChefia, EstrutEspecifica, EstrutNavegacao)"
        sSql = sSql & " VALUES (?, ?, ?, ?, ?, ?, ?, ?)"
        ' Values follow the column list one by one. NroFilial and NivelChefia are Short and go as
        ' adInteger, and the strings go as adVarChar.
        fComando(sSql, mCodPessoa, mCodEmpresa, mNroFilial, mCodEmpLotac, mCodLotacao, mNivelChefia, mEstrutEspecifica, mEstrutNavegacao).Execute()
        Exit Sub

Err_Salva:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o77EstrutChefias - Método: Salva")
    End Sub

    ''' <summary>Remove a estrutura de CodPessoa.</summary>
    Public Sub ExcluiPessoa()
        On Error GoTo Err_Exclui

        ' Deleting a person who has no row is not an error; the command simply affects nothing.
        fComando("DELETE FROM ESTRUTURA_CHEFIAS WHERE CodPessoa = ?", mCodPessoa).Execute()
        Exit Sub

Err_Exclui:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o77EstrutChefias - Método: ExcluiPessoa")
    End Sub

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
        ' Each value becomes one positional parameter in array order. Nothing or DBNull is sent as
        ' a NULL varchar, Short, Integer and Byte as a 4-byte adInteger, and anything else as the
        ' varchar text of CStr.
        For Each v In pValores
            If v Is Nothing OrElse IsDBNull(v) Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 1, DBNull.Value))
            ElseIf TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Byte Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CInt(v)))
            Else
                s = CStr(v)
                ' Size is the text length but at least 1, so an empty string still gets a valid
                ' parameter: "" gives size 1 and "0012" gives size 4.
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(s)), s))
            End If
        Next
        Return cmd
    End Function

    Public Sub New()
        MyBase.New()
        mCnx = Nothing
        mTipoBanco = -1
        ' Strings start as "" rather than Nothing, so an unset field is written as empty text and
        ' not as NULL.
        mCodEmpresa = ""
        mCodEmpLotac = ""
        mCodLotacao = ""
        mEstrutEspecifica = ""
        mEstrutNavegacao = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only drops the reference. The connection is not closed here and stays with whoever
        ' supplied it.
        mCnx = Nothing
        GC.SuppressFinalize(Me)
    End Sub
End Class
