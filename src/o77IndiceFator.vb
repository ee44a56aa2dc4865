Option Strict Off
Option Explicit On

''' <summary>
''' Valores e fatores de conversão dos índices econômicos (INDICE_FATOR, um valor por índice de
''' INDIC_ECONOMICO e data de início de vigência), usados na tela de cotação f76Cotacao.
''' Retorno: 0 - registro carregado, 1 - nenhum registro (ou fim da série), 2 - erro.
''' </summary>
Friend Class o77IndiceFator
    Implements IDisposable

    Private mvarCn As ADODB.Connection
    ''' <summary>
    ''' Open result of the last MontaSet. LeProximo advances through it, so it stays open between
    ''' calls until the next MontaSet or Dispose releases it.
    ''' </summary>
    Private mvarDset As ADODB.Recordset
    Private mvarRetorno As Short
    Private mvarTotalSet As Boolean
    Private mvarTipoBanco As Short

    Private mifaCodIndicEconomico As String
    Private mvarDtInicio As String
    Private mvarDtFinal As String
    Private mifaDtInicVigencia As Date
    Private mifaValorIndice As Double
    Private mifaFatorMultiplicacao As Double
    Private mifaFatorDivisao As Double

    Public Property CodIndicEconomico() As String
        Get
            CodIndicEconomico = mifaCodIndicEconomico
        End Get
        Set(ByVal Value As String)
            mifaCodIndicEconomico = Value
        End Set
    End Property

    ''' <summary>Início do intervalo de datas (dd/mm/aaaa); vazio = sem limite.</summary>
    Public Property dtInicio() As String
        Get
            dtInicio = mvarDtInicio
        End Get
        Set(ByVal Value As String)
            mvarDtInicio = Value
        End Set
    End Property

    ''' <summary>Fim do intervalo de datas (dd/mm/aaaa); vazio = sem limite.</summary>
    Public Property DtFInal() As String
        Get
            DtFInal = mvarDtFinal
        End Get
        Set(ByVal Value As String)
            mvarDtFinal = Value
        End Set
    End Property

    Public ReadOnly Property DtInicVigencia() As Date
        Get
            DtInicVigencia = mifaDtInicVigencia
        End Get
    End Property

    Public ReadOnly Property ValorIndice() As Double
        Get
            ValorIndice = mifaValorIndice
        End Get
    End Property

    Public ReadOnly Property FatorMultiplicacao() As Double
        Get
            FatorMultiplicacao = mifaFatorMultiplicacao
        End Get
    End Property

    Public ReadOnly Property FatorDivisao() As Double
        Get
            FatorDivisao = mifaFatorDivisao
        End Get
    End Property

    ''' <summary>
    ''' True: MontaSet lista os valores do índice com vigência entre dtInicio e DtFInal.
    ''' False: lê só o valor em vigor em dtInicio (o último iniciado até essa data).
    ''' </summary>
    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal Value As Boolean)
            mvarTotalSet = Value
        End Set
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
            ' Assigning the connection resets the mode to the full listing, so a caller wanting
            ' only the value in force must set TotalSet to False after BD, not before.
            mvarTotalSet = True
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

    Public Sub MontaSet()
        On Error GoTo Err_MontaSet
        Dim sSql As String
        Dim vPar As New System.Collections.Generic.List(Of Object)
        ' fDataSql turns each bound text into a query value. The code below treats a DBNull result
        ' as no limit on that side.
        Dim vIni As Object = fDataSql(mvarDtInicio)
        Dim vFim As Object = fDataSql(mvarDtFinal)

        If mvarCn Is Nothing Then
            VBLibrary.VB6Methods.MsgBox6("o77IndiceFator:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If

        ' The previous recordset is handed to CR77Lib.CR_ReleaseObject before a new one replaces
        ' it, so calling MontaSet again starts a fresh listing.
        CR77Lib.CR_ReleaseObject(mvarDset)

        sSql = "SELECT ifaCodIndicEconomico, ifaDtInicVigencia, ifaValorIndice, ifaFatorMultiplicacao, ifaFatorDivisao"
        sSql = sSql & " FROM INDICE_FATOR INNER JOIN INDIC_ECONOMICO ON iecCodIndicEconomico = ifaCodIndicEconomico"
        sSql = sSql & " WHERE ifaCodIndicEconomico = ?"
        ' The code is trimmed and is the first value, matching the first ? of the SQL. Further
        ' values are added in the same order as their ? marks are appended.
        vPar.Add(Trim(mifaCodIndicEconomico))

        ' Both bounds are inclusive and either may be missing. Example: with dtInicio empty and
        ' DtFInal set, every value starting up to that date is listed, oldest first.
        If mvarTotalSet Then
            If Not IsDBNull(vIni) Then
                sSql = sSql & " AND ifaDtInicVigencia >= ?"
                vPar.Add(vIni)
            End If
            If Not IsDBNull(vFim) Then
                sSql = sSql & " AND ifaDtInicVigencia <= ?"
                vPar.Add(vFim)
            End If
            sSql = sSql & " ORDER BY ifaDtInicVigencia ASC"
        Else
            ' Only dtInicio is used here. With values starting in January, March and June and
            ' dtInicio in April, the rows come as March then January, and March is loaded.
            If Not IsDBNull(vIni) Then
                sSql = sSql & " AND ifaDtInicVigencia <= ?"
                vPar.Add(vIni)
            End If
            ' O primeiro da ordem decrescente é o valor em vigor
            sSql = sSql & " ORDER BY ifaDtInicVigencia DESC"
        End If

        ' ToArray spreads the list over fComando's ParamArray, one parameter per entry.
        mvarDset = fComando(sSql, vPar.ToArray()).Execute()

        ' With no rows the properties keep whatever the previous load left, so callers must check
        ' Retorno before reading them.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        sMoveDados()
        Exit Sub

Err_MontaSet:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o77IndiceFator - Método: MontaSet")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Requires a prior MontaSet in TotalSet mode. Each call moves one row and loads it, and
    ''' returns 1 once the rows are exhausted. Example: three rows give 0 from MontaSet, 0 and 0
    ''' from two calls here, then 1 on the third call.
    ''' </summary>
    Public Sub LeProximo()
        On Error Resume Next
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        ' Sem TotalSet só o valor em vigor é lido
        If mvarDset.EOF Or Not mvarTotalSet Then
            mvarRetorno = 1
            Exit Sub
        End If
        mvarDset.MoveNext()
        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            sMoveDados()
        End If
    End Sub

    Private Sub sMoveDados()
        On Error GoTo Err_MoveDados

        ' Repeats the EOF test so the method can be called in any cursor state without reading a
        ' missing row.
        If mvarDset Is Nothing OrElse mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        With mvarDset
            mifaCodIndicEconomico = If(IsDBNull(.Fields("ifaCodIndicEconomico").Value), "", CStr(.Fields("ifaCodIndicEconomico").Value))
            ' A NULL date becomes Date.MinValue and a NULL value becomes 0, so the Date and Double
            ' fields always hold a value.
            mifaDtInicVigencia = If(IsDBNull(.Fields("ifaDtInicVigencia").Value), Date.MinValue, CDate(.Fields("ifaDtInicVigencia").Value))
            mifaValorIndice = If(IsDBNull(.Fields("ifaValorIndice").Value), 0, CDbl(.Fields("ifaValorIndice").Value))
            ' Fator ausente não altera o valor convertido
            mifaFatorMultiplicacao = If(IsDBNull(.Fields("ifaFatorMultiplicacao").Value), 1, CDbl(.Fields("ifaFatorMultiplicacao").Value))
            mifaFatorDivisao = If(IsDBNull(.Fields("ifaFatorDivisao").Value), 1, CDbl(.Fields("ifaFatorDivisao").Value))
        End With
        ' Only a complete load sets 0. An error in any field conversion jumps to the handler and
        ' gives 2, with the earlier fields of that row already overwritten.
        mvarRetorno = 0
        Exit Sub

Err_MoveDados:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o77IndiceFator - Método: MoveDados")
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
        ' Every non-null value, whether the code or a date bound, is sent as adVarChar holding its
        ' CStr text, sized to its length with a minimum of 1. Nothing or DBNull goes as a NULL
        ' varchar.
        For Each v In pValores
            If v Is Nothing OrElse IsDBNull(v) Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 1, DBNull.Value))
            Else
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
        ' Retorno starts at 1, so reading it before any MontaSet reports no record. The factors
        ' start at 1, so they are neutral before any load.
        mvarRetorno = 1
        mifaCodIndicEconomico = ""
        mvarDtInicio = ""
        mvarDtFinal = ""
        mifaFatorMultiplicacao = 1
        mifaFatorDivisao = 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Releases the open recordset. The connection reference is left as is and stays with the
        ' caller.
        CR77Lib.CR_ReleaseObject(mvarDset)
        GC.SuppressFinalize(Me)
    End Sub
End Class
