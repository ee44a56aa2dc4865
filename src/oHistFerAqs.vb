Option Strict Off
Option Explicit On

''' <summary>
''' Histórico dos períodos aquisitivos de férias (HIST_FERIAS_AQS): saldo e antecipação de dias por
''' pessoa e início do período aquisitivo. Datas como texto dd/mm/aaaa.
''' Retorno: 0 - registro carregado, 1 - nenhum registro (ou fim da série), 2 - erro.
''' </summary>
Friend Class oHistFerAqs
    Implements IDisposable

    Private mvarCn As ADODB.Connection
    ''' <summary>
    ''' Recordset of the last MontaSetEspecif, kept so that LeProximo can advance through it; it is
    ''' cleared before each new query, so a failed query leaves LeProximo reporting 1 instead of
    ''' walking old rows.
    ''' </summary>
    Private mvarDset As ADODB.Recordset
    ''' <summary>
    ''' Read through Retorno. New sets it to 1, so reading it before any query reports that no
    ''' record is loaded.
    ''' </summary>
    Private mvarRetorno As Short
    Private mvarTipoBanco As Short

    ''' <summary>
    ''' Together with mhfaInicPerAquisitivo, this is the key of the query in MontaSetEspecif.
    ''' sMoveDados overwrites both with the values of the row it loads.
    ''' </summary>
    Private mhfaCodPessoa As Integer
    Private mhfaInicPerAquisitivo As String
    Private mhfaFimPerAquisitivo As String
    Private mhfaDiasSaldo As Double
    Private mhfaDiasAntecipacao As Double

    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mhfaCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mhfaCodPessoa = Value
        End Set
    End Property

    Public Property InicPerAquisitivo() As String
        Get
            InicPerAquisitivo = mhfaInicPerAquisitivo
        End Get
        Set(ByVal Value As String)
            mhfaInicPerAquisitivo = Value
        End Set
    End Property

    Public Property FimPerAquisitivo() As String
        Get
            FimPerAquisitivo = mhfaFimPerAquisitivo
        End Get
        Set(ByVal Value As String)
            mhfaFimPerAquisitivo = Value
        End Set
    End Property

    Public Property DiasSaldo() As Double
        Get
            DiasSaldo = mhfaDiasSaldo
        End Get
        Set(ByVal Value As Double)
            mhfaDiasSaldo = Value
        End Set
    End Property

    Public Property DiasAntecipacao() As Double
        Get
            DiasAntecipacao = mhfaDiasAntecipacao
        End Get
        Set(ByVal Value As Double)
            mhfaDiasAntecipacao = Value
        End Set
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

    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property

    ''' <summary>
    ''' Lê o histórico do período aquisitivo de CodPessoa que começa em InicPerAquisitivo.
    ''' </summary>
    Public Sub MontaSetEspecif()
        On Error GoTo Err_MontaSet
        Dim sSql As String

        If mvarCn Is Nothing Then
            VBLibrary.VB6Methods.MsgBox6("oHistFerAqs:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSetEspecif")
            mvarRetorno = 2
            Exit Sub
        End If

        mvarDset = Nothing

        ' Parameters bind in the order of the ? markers: the person first, then the start date
        ' converted by fDataSql. Rows with the same person and start come ordered by end of
        ' period, and LeProximo follows that order.
        sSql = "SELECT hfaCodPessoa, hfaInicPerAquisitivo, hfaFimPerAquisitivo, hfaDiasSaldo, hfaDiasAntecipacao"
        sSql = sSql & " FROM HIST_FERIAS_AQS"
        sSql = sSql & " WHERE hfaCodPessoa = ? AND hfaInicPerAquisitivo = ?"
        sSql = sSql & " ORDER BY hfaFimPerAquisitivo ASC"
        mvarDset = fComando(sSql, mhfaCodPessoa, fDataSql(mhfaInicPerAquisitivo)).Execute()

        ' An empty result sets Retorno 1 and leaves the properties as they were, so callers check
        ' Retorno before reading them.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        sMoveDados()
        Exit Sub

Err_MontaSet:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oHistFerAqs - Método: MontaSetEspecif")
        mvarRetorno = 2
    End Sub

    Public Sub LeProximo()
        ' Errors here are not passed to CR_TrataErros; a read failure inside sMoveDados still sets
        ' Retorno 2.
        On Error Resume Next
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        ' EOF is checked before MoveNext, so repeated calls after the end keep returning 1 without
        ' moving.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        ' Example with two rows: MontaSetEspecif loads the first; the first LeProximo loads the
        ' second with Retorno 0; the next one passes the end and gives Retorno 1.
        mvarDset.MoveNext()
        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            sMoveDados()
        End If
    End Sub

    Private Sub sMoveDados()
        On Error GoTo Err_MoveDados

        If mvarDset Is Nothing OrElse mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        With mvarDset
            ' All five properties are replaced, key fields included, so after a read CodPessoa and
            ' InicPerAquisitivo describe the loaded row.
            mhfaCodPessoa = CInt(fLeNumero(.Fields("hfaCodPessoa").Value))
            mhfaInicPerAquisitivo = fLeData(.Fields("hfaInicPerAquisitivo").Value)
            mhfaFimPerAquisitivo = fLeData(.Fields("hfaFimPerAquisitivo").Value)
            mhfaDiasSaldo = fLeNumero(.Fields("hfaDiasSaldo").Value)
            mhfaDiasAntecipacao = fLeNumero(.Fields("hfaDiasAntecipacao").Value)
        End With
        mvarRetorno = 0
        Exit Sub

Err_MoveDados:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oHistFerAqs - Método: MoveDados")
        mvarRetorno = 2
    End Sub

    '--------------------------------------------------------------------------
    ' Comando com parâmetros posicionais (?) na conexão da classe
    '--------------------------------------------------------------------------
    Private Function fComando(ByVal pSql As String, ByVal ParamArray pValores() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        Dim v As Object
        Dim s As String
        cmd.ActiveConnection = mvarCn
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd.CommandText = pSql
        ' Each value becomes one positional parameter, in order, so the values must follow the
        ' order of the ? markers in pSql.
        For Each v In pValores
            If v Is Nothing OrElse IsDBNull(v) Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 1, DBNull.Value))
            ElseIf TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Byte Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CInt(v)))
            Else
                ' Any other type goes as text sized to its length, never below 1, so an empty
                ' string gets size 1.
                s = CStr(v)
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(s)), s))
            End If
        Next
        Return cmd
    End Function

    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarDset = Nothing
        mvarTipoBanco = -1
        mvarRetorno = 1
        mhfaInicPerAquisitivo = ""
        mhfaFimPerAquisitivo = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only the recordset reference is dropped here; mvarCn is not cleared.
        mvarDset = Nothing
        GC.SuppressFinalize(Me)
    End Sub
End Class
