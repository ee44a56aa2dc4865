Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Friend Class o77CadSolicAdto13
    Implements IDisposable

    '------------------------------------------------------------------------------------------------
    '-- Programa: GR/o77Cad/o77CadSolicAdto13
    '-- Data   : 17/01/2011
    '-- Objetivo: Automação da tabela REM_SOLICITACAO_ADTO13
    '------------------------------------------------------------------------------------------------

    'Constantes de erro
    Const ctObj As String = "o77CadSolicAdto13:"       'Nome da Classe/Rotina
    Const ctErr As String = "MITADEX" ':  esta constante identifica erros da própria classe

    'Variaveis de erro
    Dim mCodErro As Integer            'Número do erro

    'Variável para acesso ao Banco de Dados
    Dim mCnx As ADODB.Connection       'Conexao
    Dim mDset As ADODB.Recordset

    'Variável para armazenamento da collection
    Dim mSolicAdto13s As Collection

    'Ordem de leitura do SET ("ASC" ou "DESC")
    Dim mOrdemSet As Short

    'Tipo de Banco de dados escolhido do enumerador CR_TipoBanco
    Dim mTipoBanco As Short

    'Atributos auxiliares para inclusão e alteração da RMT
    Dim mDataInclusao As Date
    Dim mDataAprovacao As Date
    Dim mSelSituacao As Short
    Dim mDataIni As String
    Dim mDataFim As String
    Public WriteOnly Property DataFim() As String
        Set(ByVal Value As String)
            mDataFim = Value
        End Set
    End Property

    Public WriteOnly Property DataIni() As String
        Set(ByVal Value As String)
            mDataIni = Value
        End Set
    End Property
    Public WriteOnly Property SelSituacao() As Short
        Set(ByVal Value As Short)
            mSelSituacao = Value
        End Set
    End Property


    'Retorna ou estabelece a conexão CR80CNX.Conexao com o Banco de dados.
    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mCnx
        End Get
        Set(ByVal Valor As ADODB.Connection)
            mCnx = New ADODB.Connection
            mCnx = Valor
        End Set
    End Property

    'Estabelece o enumerador CR80SQL.CR_TipoDBMS com o Banco a ser
    'trabalhado
    Public WriteOnly Property BDClasse() As Short
        Set(ByVal Valor As Short)
            mTipoBanco = Valor
        End Set
    End Property

    'Estabelece a ordem de carga do objeto (ASC,DESC)
    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal Valor As Short)
            mOrdemSet = Valor
        End Set
    End Property

    'Retorna a collection SolicAdto13s carregada pelo método Carrega
    Public ReadOnly Property SolicAdto13s() As Collection
        Get
            SolicAdto13s = mSolicAdto13s
        End Get
    End Property

    'Retorna um determinado objeto carregado em SolicAdto13s, dado o seu índice.
    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77SolicAdto13
        Get
            Item = mSolicAdto13s.Item(pIndice)
        End Get
    End Property

    'Retorna a quantidade de objetos carregadas em SolicAdto13s
    Public ReadOnly Property Contador() As Short
        Get
            Contador = mSolicAdto13s.Count()
        End Get
    End Property

    '-----------------------------------------------------------------------------------------
    'Descrição: Carrega os atributos da tabela REM_SOLICITACAO_ADTO13
    '           na coleção mSolicAdto13s.
    '-----------------------------------------------------------------------------------------
    Public Sub Carrega(ByVal pCodEmpresa As String, ByVal pNroSolicitacao As Integer)

        '-------------------
        ' DECLARAÇÃO VARIÁVEIS
        Dim vObjeto As o77SolicAdto13
        Dim vSQL As String

        vSQL = ""

        '-- Teste se existe conexão com o banco de dados definida
        If mCnx Is Nothing Then
            VB.Err.Raise(1002, ctObj & "Carrega", , ctErr)
        End If

        '-- Teste se existe banco de dados definido
        If (mTipoBanco = -1) Then
            VB.Err.Raise(1020, ctObj & "Carrega", , ctErr)
        End If

        '-- Defini Recordset
        mDset = Nothing
        mDset = New ADODB.Recordset

        '-- Se a colecao estiver instanciada então destroi para limpar os valores
        If Not mSolicAdto13s Is Nothing Then
            mSolicAdto13s = Nothing
        End If
        mSolicAdto13s = New Collection

        '-- Limpar o objeto de erro
        VB.Err.Clear()

        'Montar Select
        vSQL = "SELECT * FROM REM_SOLICITACAO_ADTO13"

        'Monta Where
        vSQL = vSQL & " WHERE CodEmpresa =$[" & pCodEmpresa & "]"
        If pNroSolicitacao > 0 Then
            vSQL = vSQL & " AND NroSolicitacao = %" & pNroSolicitacao
        Else
            If mSelSituacao <> 3 Then
                vSQL = vSQL & " AND status =%" & mSelSituacao
            End If

            If VB6Methods.IsDate6(mDataIni) And VB6Methods.IsDate6(mDataFim) Then
                vSQL = vSQL & " AND DataInclusao BETWEEN @" & CStr(mDataIni) & " AND @" & CStr(mDataFim)
            End If

            'Define ordem
            vSQL = vSQL & " ORDER BY NroSolicitacao "
        End If

        'Executar Select
        With CR77Lib.oSQL
            If .CR_Traduz(vSQL, False) Then
                mDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else

                'Erro na sintaxe do comando; retorna o erro
                VB.Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
            End If
        End With

        'Ler valores
        Do While (Not mDset.EOF())

            'Instanciar um membro da coleção
            vObjeto = New o77SolicAdto13
            'Carregar atributos do objeto com dados do SET
            With vObjeto
                .CodEmpresa = "" & mDset.Fields("CodEmpresa").Value
                .NroSolicitacao = 0 & mDset.Fields("NroSolicitacao").Value
                .DataInclusao = "" & mDset.Fields("DataInclusao").Value
                .CodPessoaAdto13 = 0 & mDset.Fields("CodPessoaAdto13").Value
                .Justificativa1 = "" & mDset.Fields("Justificativa1").Value
                .Justificativa2 = "" & mDset.Fields("Justificativa2").Value
                .Justificativa3 = "" & mDset.Fields("Justificativa3").Value
                .Justificativa4 = "" & mDset.Fields("Justificativa4").Value
                .OrigemSolicitacao = 0 & mDset.Fields("OrigemSolicitacao").Value
                .CodSolicitante = 0 & mDset.Fields("CodSolicitante").Value
                .CodAprovador = 0 & mDset.Fields("CodAprovador").Value
                .DataAprovacao = "" & mDset.Fields("DataAprovacao").Value
                .PercentualAdto13 = 0 & mDset.Fields("PercentualAdto13").Value
                .Situacao = 0 & mDset.Fields("Status").Value
                .DataAdto13 = "" & mDset.Fields("DataPagamento").Value
                mSolicAdto13s.Add(vObjeto)
            End With

            'Próximo objeto
            mDset.MoveNext()
            VB6Methods.DoEvents6()
        Loop

        'Fechando o recordset
        mDset.Close()
        mDset = Nothing
    End Sub

    '-----------------------------------------------------------------------------------------
    'Descrição: Inclui um objeto tipo o77SolicAdto13 na tabela REM_SOLICITACAO_ADTO13
    'Tabelas Envolvidas: REM_SOLICITACAO_ADTO13
    '-----------------------------------------------------------------------------------------
    Public Sub Inclui(ByVal pObjeto As o77SolicAdto13)

        '-------------------
        ' DECLARAÇÃO VARIÁVEIS
        Dim vSQL As String
        Dim oObjeto As o77SolicAdto13

        vSQL = ""

        '-- Teste se existe conexão com o banco de dados definida
        If mCnx Is Nothing Then
            VB.Err.Raise(1002, ctObj & "Inclui", , ctErr)
        End If

        '-- Teste se existe banco de dados definido
        If (mTipoBanco = -1) Then
            VB.Err.Raise(1020, ctObj & "Inclui", , ctErr)
        End If

        '----------------------------------------
        '-- Criticas na Inclusão de dados

        '-- 1) Duplicidade de chave
        If BuscaChave(pObjeto.CodEmpresa, pObjeto.NroSolicitacao) Then
            'Já existe uma solicitação com a mesma chave; retorna erro
            mCodErro = 15
            VB.Err.Raise(mCodErro, ctObj & "Inclui", , ctErr)
        End If

        'Montar o insert
        vSQL = "INSERT INTO REM_SOLICITACAO_ADTO13("

        vSQL = vSQL & "CodEmpresa,"
        vSQL = vSQL & "NroSolicitacao, "
        vSQL = vSQL & "DataInclusao, "
        vSQL = vSQL & "CodPessoaAdto13, "
        vSQL = vSQL & "Justificativa1, "
        vSQL = vSQL & "Justificativa2, "
        vSQL = vSQL & "Justificativa3, "
        vSQL = vSQL & "Justificativa4, "
        vSQL = vSQL & "OrigemSolicitacao, "
        vSQL = vSQL & "PercentualAdto13, "
        vSQL = vSQL & "CodSolicitante, "
        vSQL = vSQL & "CodAprovador, "
        vSQL = vSQL & "DataAprovacao, "
        vSQL = vSQL & "Status, "
        vSQL = vSQL & "DataPagamento"
        vSQL = vSQL & ")"

        vSQL = vSQL & " VALUES ("


        'Atribuir objeto
        oObjeto = pObjeto

        'Atribuir valores
        vSQL = vSQL & "$[" & oObjeto.CodEmpresa & "],"
        vSQL = vSQL & "%" & oObjeto.NroSolicitacao & ","
        If Trim(oObjeto.DataInclusao) = "" Then
            vSQL = vSQL & "NULL,"
        Else
            vSQL = vSQL & "@" & oObjeto.DataInclusao & ","
        End If
        vSQL = vSQL & "%" & oObjeto.CodPessoaAdto13 & ","
        vSQL = vSQL & "$[" & oObjeto.Justificativa1 & "],"
        vSQL = vSQL & "$[" & oObjeto.Justificativa2 & "],"
        vSQL = vSQL & "$[" & oObjeto.Justificativa3 & "],"
        vSQL = vSQL & "$[" & oObjeto.Justificativa4 & "],"
        vSQL = vSQL & "%" & oObjeto.OrigemSolicitacao & ","
        vSQL = vSQL & "%" & oObjeto.PercentualAdto13 & ","
        vSQL = vSQL & "%" & oObjeto.CodSolicitante & ","
        vSQL = vSQL & "%" & oObjeto.CodAprovador & ","
        If Trim(oObjeto.DataAprovacao) = "" Then
            vSQL = vSQL & "NULL,"
        Else
            vSQL = vSQL & "@" & oObjeto.DataAprovacao & ","
        End If
        vSQL = vSQL & "%" & oObjeto.Situacao & ","
        If Trim(oObjeto.DataAdto13) = "" Then
            vSQL = vSQL & "NULL"
        Else
            vSQL = vSQL & "@" & oObjeto.DataAdto13
        End If

        vSQL = vSQL & ")"

        'Não há mais utilização para o objeto, libera da memória
        oObjeto = Nothing

        'Executar Insert
        With CR77Lib.oSQL
            If .CR_Traduz(vSQL, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else
                'Erro na sintaxe do comando; retorna o erro
                VB.Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub

    '-----------------------------------------------------------------------------------------
    'Descrição: Edita um objeto tipo o77SolicAdto13 na tabela REM_SOLICITACAO_ADTO13
    'Tabelas Envolvidas: REM_SOLICITACAO_ADTO13
    '-----------------------------------------------------------------------------------------
    Public Sub Edita(ByVal pObjeto As o77SolicAdto13)

        '-------------------
        ' DECLARAÇÃO VARIÁVEIS
        Dim vSQL As String
        Dim oObjeto As o77SolicAdto13

        vSQL = ""

        '-- Teste se existe conexão com o banco de dados definida
        If mCnx Is Nothing Then
            VB.Err.Raise(1002, ctObj & "Edita", , ctErr)
        End If

        '-- Teste se existe banco de dados definido
        If (mTipoBanco = -1) Then
            VB.Err.Raise(1020, ctObj & "Edita", , ctErr)
        End If

        '----------------------------------------
        '-- Criticas na ALTERACAO de dados

        '-- 1) Inexistencia da chave
        If Not BuscaChave(pObjeto.CodEmpresa, pObjeto.NroSolicitacao) Then
            'Não existe solicitação com esta chave; retorna erro
            mCodErro = 45
            VB.Err.Raise(mCodErro, ctObj & "Edita", , ctErr)
        End If

        'Atribuir objeto
        oObjeto = pObjeto

        'Montar UpDate
        vSQL = "UPDATE REM_SOLICITACAO_ADTO13 SET "

        'Atribuir valores
        If Trim(oObjeto.DataInclusao) = "" Then
            vSQL = vSQL & "DataInclusao =NULL,"
        Else
            vSQL = vSQL & "DataInclusao =@" & oObjeto.DataInclusao & ","
        End If
        vSQL = vSQL & "CodPessoaAdto13 =%" & oObjeto.CodPessoaAdto13 & ", "
        vSQL = vSQL & "Justificativa1 =$[" & oObjeto.Justificativa1 & "], "
        vSQL = vSQL & "Justificativa2 =$[" & oObjeto.Justificativa2 & "], "
        vSQL = vSQL & "Justificativa3 =$[" & oObjeto.Justificativa3 & "], "
        vSQL = vSQL & "Justificativa4 =$[" & oObjeto.Justificativa4 & "], "
        vSQL = vSQL & "OrigemSolicitacao =%" & oObjeto.OrigemSolicitacao & ", "
        vSQL = vSQL & "PercentualAdto13 =%" & oObjeto.PercentualAdto13 & ", "
        vSQL = vSQL & "CodSolicitante =%" & oObjeto.CodSolicitante & ", "
        vSQL = vSQL & "CodAprovador =%" & oObjeto.CodAprovador & ", "
        If Trim(oObjeto.DataAprovacao) = "" Then
            vSQL = vSQL & "DataAprovacao = NULL, "
        Else
            vSQL = vSQL & "DataAprovacao =@" & oObjeto.DataAprovacao & ", "
        End If
        vSQL = vSQL & "Status =%" & oObjeto.Situacao & ", "
        If Trim(oObjeto.DataAdto13) = "" Then
            vSQL = vSQL & "DataPagamento = NULL "
        Else
            vSQL = vSQL & "DataPagamento =@" & oObjeto.DataAdto13 & " "
        End If

        '-- MONTA WHERE DO UPDATE
        vSQL = vSQL & " WHERE CodEmpresa =$[" & oObjeto.CodEmpresa & "]"
        vSQL = vSQL & " AND NroSolicitacao = %" & oObjeto.NroSolicitacao

        'Não há mais utilização para o objeto, libera da memória
        oObjeto = Nothing

        'Executa o Update
        With CR77Lib.oSQL
            If .CR_Traduz(vSQL, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else

                'Erro na sintaxe do comando; retorna o erro
                VB.Err.Raise(1019, ctObj & "Edita", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
            End If
        End With

    End Sub

    '-----------------------------------------------------------------------------------------
    'Descrição: Busca a Chave da tabela
    'Tabelas Envolvidas: REM_SOLICITACAO_ADTO13
    '-----------------------------------------------------------------------------------------
    Private Function BuscaChave(ByVal pCodEmpresa As String, ByVal pNroSolicitacao As Integer) As Boolean

        '-------------------
        ' DECLARAÇÃO VARIÁVEIS

        Dim vSQL As String
        Dim vDset As ADODB.Recordset

        vSQL = ""

        '-- Teste se existe conexão com o banco de dados definida
        If mCnx Is Nothing Then
            VB.Err.Raise(1002, ctObj & "BuscaChave", , ctErr)
        End If


        '-- Teste se existe banco de dados definido
        If (mTipoBanco = -1) Then
            VB.Err.Raise(1020, ctObj & "BuscaChave", , ctErr)
        End If

        'Montar Select
        vSQL = "SELECT * FROM REM_SOLICITACAO_ADTO13"

        vSQL = vSQL & " WHERE CodEmpresa =$[" & pCodEmpresa & "]"
        vSQL = vSQL & " AND NroSolicitacao = %" & pNroSolicitacao

        'Executar Select
        With CR77Lib.oSQL
            If .CR_Traduz(vSQL, False) Then
                vDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else

                'Erro na sintaxe do comando; retorna o erro
                VB.Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & VB.Chr(13) & VB.Chr(10) & .CR_SQLGerado, ctErr)
            End If
        End With

        'Teste retorno select
        If vDset.EOF() Then

            'Caso não exista a chave, retorna falso
            BuscaChave = False
        Else

            'Se existir, retorna verdadeiro
            BuscaChave = True
        End If

        'Libera recordset
        vDset.Close()
        vDset = Nothing
    End Function

    '-----------------------------------------------------------------------------------------
    'Descrição: Exclui um objeto tipo o77SolicAdto13 da tabela REM_SOLICITACAO_ADTO13
    'Tabelas Envolvidas: REM_SOLICITACAO_ADTO13
    '-----------------------------------------------------------------------------------------
    Public Sub Exclui(ByVal pObjeto As o77SolicAdto13)

        '-------------------
        ' DECLARAÇÃO VARIÁVEIS
        Dim vSQL As String
        Dim oObjeto As o77SolicAdto13

        vSQL = ""

        '-- Teste se existe conexão com o banco de dados definida
        If mCnx Is Nothing Then
            VB.Err.Raise(1002, ctObj & "Exclui", , ctErr)
        End If

        '-- Teste se existe banco de dados definido
        If (mTipoBanco = -1) Then
            VB.Err.Raise(1020, ctObj & "Exclui", , ctErr)
        End If

        'Atribuir o objeto
        oObjeto = pObjeto

        'Montar o Delete
        vSQL = "DELETE FROM REM_SOLICITACAO_ADTO13"
        '-- MONTA WHERE DO DELETE
        vSQL = vSQL & " WHERE CodEmpresa =$[" & oObjeto.CodEmpresa & "]"
        vSQL = vSQL & " AND NroSolicitacao = %" & oObjeto.NroSolicitacao

        'Não há mais utilização para o objeto, libera da memória
        oObjeto = Nothing

        'Executar o Delete
        With CR77Lib.oSQL
            If .CR_Traduz(vSQL, False) Then
                mCnx.Execute(.CR_SQLGerado, , -1)
            Else

                'Erro na sintaxe do comando; retorna o erro
                VB.Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
            End If
        End With
    End Sub

    '-----------------------------------------------------------------------------------------
    'Descrição: Retorna o próximo código de solicitação de Adto.13
    'Tabelas Envolvidas: REM_SOLICITACAO_ADTO13
    '-----------------------------------------------------------------------------------------
    Public Function Proximo(ByVal pCodEmpresa As String) As Short

        '-------------------
        ' DECLARAÇÃO VARIÁVEIS
        Dim vSQL As String
        Dim vDset As ADODB.Recordset

        vSQL = ""

        '-- Teste se existe conexão com o banco de dados definida
        If mCnx Is Nothing Then
            VB.Err.Raise(1002, ctObj & "Proximo", , ctErr)
        End If


        '-- Teste se existe banco de dados definido
        If (mTipoBanco = -1) Then
            VB.Err.Raise(1020, ctObj & "Proximo", , ctErr)
        End If

        'Inicializar Próximo
        Proximo = -1

        'Montar Select
        vSQL = "SELECT MAX(NroSolicitacao) as M FROM REM_SOLICITACAO_ADTO13"

        vSQL = vSQL & " WHERE CodEmpresa =$[" & pCodEmpresa & "]"

        'Executar Select
        With CR77Lib.oSQL
            If .CR_Traduz(vSQL, False) Then
                vDset = mCnx.Execute(.CR_SQLGerado, , 0)
            Else

                'Erro na sintaxe do comando; retorna o erro
                VB.Err.Raise(1019, ctObj & "Proximo", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr)
            End If
        End With

        'Recuperar o próximo
        If Not vDset.EOF() Then
            If VB.IsDBNull(vDset.Fields("M").Value) Then
                Proximo = 1
            Else
                Proximo = vDset.Fields("M").Value + 1
            End If
        End If

        vDset.Close()
        vDset = Nothing
    End Function

    Private Sub Class_Initialize_VB6()

        'Objetos para acesso a banco de dados
        mCnx = Nothing
        mDset = Nothing
        mTipoBanco = -1

        '-- Inicialização de Campos auxiliares Inclusão/Alteração
        mDataIni = ""
        mDataFim = ""

    End Sub

    Private Sub Class_Terminate_VB6()
        On Error Resume Next

        '-- Dereferencia todos os objetos
        mDset = Nothing
        mCnx = Nothing
    End Sub


    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub


    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub


End Class
