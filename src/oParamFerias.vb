Option Strict Off
Option Explicit On

''' <summary>
''' Parâmetros numerados de férias (tabela PARAMETRO_FERIAS): cada parâmetro NroParametro tem uma ou
''' mais ocorrências NroOcorPar com Descricao, Valor (texto) e Limite. Exemplos: 3 direito máximo,
''' 9 dias de antecedência, 1 faixas de redução por faltas, 10 jornada reduzida, 16 tipos de pessoa
''' (OIT), 17 filiais participantes (OIT).
''' Retorno: 0 - registro carregado/gravado, 1 - nenhum registro (ou fim da série), 2 - erro.
''' </summary>
Friend Class oParamFerias
    Implements IDisposable

    Private mvarCn As ADODB.Connection
    Private mvarDset As ADODB.Recordset
    Private mvarRetorno As Short
    Private mvarTotalSet As Boolean

    Private mparNroParametro As Short
    Private mparNroOcorPar As Short
    Private mparDescricao As String
    Private mparValor As String
    Private mparLimite As Double

    Public Property NroParametro() As Short
        Get
            NroParametro = mparNroParametro
        End Get
        Set(ByVal Value As Short)
            mparNroParametro = Value
        End Set
    End Property

    Public Property NroOcorPar() As Short
        Get
            NroOcorPar = mparNroOcorPar
        End Get
        Set(ByVal Value As Short)
            mparNroOcorPar = Value
        End Set
    End Property

    Public Property Descricao() As String
        Get
            Descricao = mparDescricao
        End Get
        Set(ByVal Value As String)
            mparDescricao = Value
        End Set
    End Property

    ''' <summary>
    ''' Guardado como texto: números ("30"), rubricas ("123"), datas ("01/01/2020") ou pares
    ''' empresa-filial ("01-0003"). Os chamadores convertem (Val, CDbl, CInt).
    ''' </summary>
    Public Property Valor() As String
        Get
            Valor = mparValor
        End Get
        Set(ByVal Value As String)
            mparValor = Value
        End Set
    End Property

    Public Property Limite() As Double
        Get
            Limite = mparLimite
        End Get
        Set(ByVal Value As Double)
            mparLimite = Value
        End Set
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
            mvarTotalSet = True
        End Set
    End Property

    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property

    ''' <summary>
    ''' True: MontaSet lê todos os parâmetros. False: só NroParametro, e dentro dele só a ocorrência
    ''' NroOcorPar quando ela é maior que zero (0 percorre todas as ocorrências do parâmetro).
    ''' </summary>
    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal Value As Boolean)
            mvarTotalSet = Value
        End Set
    End Property

    ''' <summary>
    ''' Lê os parâmetros em ordem de NroParametro e NroOcorPar e carrega o primeiro nas
    ''' propriedades; LeProximo percorre os demais.
    ''' </summary>
    Public Sub MontaSet()
        On Error GoTo Err_MontaSet
        Dim strSql As String = ""
        Dim cmd As ADODB.Command

        If mvarCn Is Nothing Then
            VBLibrary.VB6Methods.MsgBox6("oParamFerias:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If

        mvarDset = Nothing

        strSql = "SELECT parFerNroParametro, parFerNroOcorPar, parFerDescricao, parFerValor, parFerLimite"
        strSql = strSql & " FROM PARAMETRO_FERIAS"
        If mvarTotalSet Then
            cmd = fComandoBD(mvarCn, strSql & " ORDER BY parFerNroParametro ASC, parFerNroOcorPar ASC")
        ElseIf mparNroOcorPar > 0 Then
            strSql = strSql & " WHERE parFerNroParametro = ? AND parFerNroOcorPar = ?"
            cmd = fComandoBD(mvarCn, strSql, mparNroParametro, mparNroOcorPar)
        Else
            strSql = strSql & " WHERE parFerNroParametro = ?"
            strSql = strSql & " ORDER BY parFerNroParametro ASC, parFerNroOcorPar ASC"
            cmd = fComandoBD(mvarCn, strSql, mparNroParametro)
        End If

        mvarDset = cmd.Execute()

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        sMoveDados()
        Exit Sub

Err_MontaSet:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oParamFerias - Método: MontaSet")
        mvarRetorno = 2
    End Sub

    Public Sub LeProximo()
        On Error Resume Next
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        If mvarDset.EOF Then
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

    ''' <summary>
    ''' Grava a ocorrência NroParametro/NroOcorPar: altera a linha se ela existe, senão inclui.
    ''' </summary>
    Public Sub Salva()
        On Error GoTo Err_Salva
        Dim rs As ADODB.Recordset
        Dim strSql As String = ""

        rs = fComandoBD(mvarCn, "SELECT COUNT(*) AS Qtde FROM PARAMETRO_FERIAS WHERE parFerNroParametro = ? AND parFerNroOcorPar = ?", _
                      mparNroParametro, mparNroOcorPar).Execute()

        If CInt(rs.Fields("Qtde").Value) > 0 Then
            strSql = "UPDATE PARAMETRO_FERIAS SET parFerDescricao = ?, parFerValor = ?, parFerLimite = ?"
            strSql = strSql & " WHERE parFerNroParametro = ? AND parFerNroOcorPar = ?"
            fComandoBD(mvarCn, strSql, mparDescricao, mparValor, mparLimite, mparNroParametro, mparNroOcorPar).Execute()
        Else
            strSql = "INSERT INTO PARAMETRO_FERIAS (parFerNroParametro, parFerNroOcorPar, parFerDescricao, parFerValor, parFerLimite)"
            strSql = strSql & " VALUES (?, ?, ?, ?, ?)"
            fComandoBD(mvarCn, strSql, mparNroParametro, mparNroOcorPar, mparDescricao, mparValor, mparLimite).Execute()
        End If
        mvarRetorno = 0
        Exit Sub

Err_Salva:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oParamFerias - Método: Salva")
        mvarRetorno = 2
    End Sub

    ''' <summary>Exclui a ocorrência NroParametro/NroOcorPar.</summary>
    Public Sub Exclui()
        On Error GoTo Err_Exclui

        fComandoBD(mvarCn, "DELETE FROM PARAMETRO_FERIAS WHERE parFerNroParametro = ? AND parFerNroOcorPar = ?", _
                 mparNroParametro, mparNroOcorPar).Execute()
        mvarRetorno = 0
        Exit Sub

Err_Exclui:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oParamFerias - Método: Exclui")
        mvarRetorno = 2
    End Sub

    ''' <summary>Exclui todas as ocorrências do parâmetro 16 (tipos de pessoa da regra OIT).</summary>
    Public Sub ExcluiParam16()
        On Error GoTo Err_Exclui

        fComandoBD(mvarCn, "DELETE FROM PARAMETRO_FERIAS WHERE parFerNroParametro = ?", 16).Execute()
        mvarRetorno = 0
        Exit Sub

Err_Exclui:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oParamFerias - Método: ExcluiParam16")
        mvarRetorno = 2
    End Sub

    ''' <summary>Próxima ocorrência livre do parâmetro pNroParametro (maior ocorrência + 1).</summary>
    Public Function ProximoRegistro(ByVal pNroParametro As Short) As Short
        On Error GoTo Err_Proximo
        Dim rs As ADODB.Recordset

        rs = fComandoBD(mvarCn, "SELECT MAX(parFerNroOcorPar) AS Ultimo FROM PARAMETRO_FERIAS WHERE parFerNroParametro = ?", pNroParametro).Execute()
        If rs.EOF OrElse IsDBNull(rs.Fields("Ultimo").Value) Then
            ProximoRegistro = 1
        Else
            ProximoRegistro = CShort(rs.Fields("Ultimo").Value) + 1
        End If
        Exit Function

Err_Proximo:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oParamFerias - Método: ProximoRegistro")
        ProximoRegistro = 0
    End Function

    ''' <summary>
    ''' True quando o parâmetro NroParametro já tem uma ocorrência com o mesmo Valor (por exemplo a
    ''' mesma empresa-filial no parâmetro 17).
    ''' </summary>
    Public Function fBuscaChave() As Boolean
        On Error GoTo Err_Busca
        Dim rs As ADODB.Recordset

        rs = fComandoBD(mvarCn, "SELECT COUNT(*) AS Qtde FROM PARAMETRO_FERIAS WHERE parFerNroParametro = ? AND parFerValor = ?", _
                      mparNroParametro, mparValor).Execute()
        fBuscaChave = CInt(rs.Fields("Qtde").Value) > 0
        Exit Function

Err_Busca:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oParamFerias - Método: fBuscaChave")
        fBuscaChave = False
    End Function

    Private Sub sMoveDados()
        On Error GoTo Err_MoveDados

        If mvarDset Is Nothing OrElse mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        mparNroParametro = CShort(fLeNumero(mvarDset.Fields("parFerNroParametro").Value))
        mparNroOcorPar = CShort(fLeNumero(mvarDset.Fields("parFerNroOcorPar").Value))
        mparDescricao = fLeTexto(mvarDset.Fields("parFerDescricao").Value)
        mparValor = fLeTexto(mvarDset.Fields("parFerValor").Value)
        mparLimite = fLeNumero(mvarDset.Fields("parFerLimite").Value)
        mvarRetorno = 0
        Exit Sub

Err_MoveDados:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oParamFerias - Método: MoveDados")
        mvarRetorno = 2
    End Sub

    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarDset = Nothing
        mvarRetorno = 1
        mparDescricao = ""
        mparValor = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mvarDset = Nothing
        GC.SuppressFinalize(Me)
    End Sub
End Class
