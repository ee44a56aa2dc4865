Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Keeps a list of termination-request rows read from REM_SOLICITACAO_RESCISAO and inserts, updates
''' and deletes single rows, each identified by CodEmpresa plus NroSolicitacao. The caller must set
''' BDConexao and BDClasse before any database method, or that method raises error 1002 or 1020.
''' Carrega fills the shared collection that Item, Contador and SolicRescisoes read, with filters
''' taken from SelSituacao, DataIni and DataFim. Every statement is built as text with $[...], % and
''' @ markers around values and goes through oSQL.CR_Traduz. Only the text in CR_SQLGerado is
''' executed, and error 1019 is raised when translation fails. Inclui and Edita call BuscaChave
''' first so that an insert never duplicates a key and an update never targets a missing row.
''' </summary>
Class o77CadSolicRescisao
	
	Implements IDisposable
	'--------------------------------------------------------------------------------
	' VB Rescisão de Contrato de Trabalho
	' Objeto     : o77CadSolicRescisao.CLS -> REM_SOLICITACAO_RESCISAO
	' Finalidade : Programa de Tratamento COM o BD - ACESSO - PROPRIEDADES E METODOS
	'--------------------------------------------------------------------------------
	
	'Objeto Relacionado com esta Classe
	'------------------------------
	Private Const ctObj As String = "o77CadSolicRescisao:"
	'------------------------------
	Private Const ctErr As String = "MITADEX"
	
	'Propriedades (públicas e/ou privadas) que armazenam o "estado" da Classe
	Private mCodErro As Integer ' como não vai usar, deixar apenas para migração...
	''' <summary>
	''' The connection comes from the caller through BDConexao. This class only keeps a reference to
	''' it and never opens or closes it.
	''' </summary>
	Private mCnx As ADODB.Connection = Nothing ' Conexão
	Private mDset As ADODB.Recordset = Nothing
	''' <summary>
	''' Rebuilt from scratch on every Carrega call, so items from an earlier load never mix with new
	''' ones.
	''' </summary>
	Private mSolicRescisoes As Collection ' Coleção de Instâncias  desta classe
	Private mOrdemSet As Short ' Ordem do Dataset (Crescente/Decrescente - Select)
	''' <summary>
	''' The value -1 means the database type was never set, and every database method checks for it
	''' before running a statement.
	''' </summary>
	Private mTipoBanco As Short = -1 ' Tipo do Banco
	Private mDataInclusao As Date
	Private mDataAprovacao As Date
	''' <summary>
	''' The value 3 turns off the Situacao filter in Carrega, and any other value is compared to the
	''' column as a number.
	''' </summary>
	Private mSelSituacao As Short
	''' <summary>
	''' Used only when both DataIni and DataFim pass IsDate6. The text is inserted after an @ marker
	''' exactly as written.
	''' </summary>
	Private mDataIni As String = ""
	Private mDataFim As String = ""
	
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
	
	Public Property BDConexao() As ADODB.Connection
		Get
			' Returns the same connection object the caller supplied.
			BDConexao = mCnx ' Abertura pelo usuário desta classe e envio da conexão
		End Get
		Set(ByVal Value As ADODB.Connection)
			mCnx = New ADODB.Connection ' Destruição pelo usuário desta classe e envio da conexão
			' The assignment here replaces the object made on the line above, so the caller's own
			' connection is the one stored.
			mCnx = Value
		End Set
	End Property
	
	Public WriteOnly Property BDClasse() As Short
		Set(ByVal Value As Short)
			mTipoBanco = Value
		End Set
	End Property
	
	Public WriteOnly Property OrdemSet() As Short
		Set(ByVal Value As Short)
			mOrdemSet = Value
		End Set
	End Property
	
	ReadOnly Property SolicRescisoes() As Collection
		Get
			' Stays Nothing until Carrega has run at least once.
			SolicRescisoes = mSolicRescisoes
		End Get
	End Property
	
	''' <summary>
	''' Reads the collection by position, and a VB Collection starts at 1. With three loaded rows,
	''' valid indexes are 1 to 3. Calling this before Carrega fails because the collection is
	''' Nothing.
	''' </summary>
	Default ReadOnly Property Item(ByVal pIndice As Short) As o77SolicRescisao
		Get
			Item = mSolicRescisoes.Item(pIndice)
		End Get
	End Property
	
	ReadOnly Property Contador() As Short
		Get
			' Gives the number of rows from the last Carrega, which is the upper bound for Item.
			Contador = mSolicRescisoes.Count
		End Get
	End Property
	
	
	''' <summary>
	''' A positive pNroSolicitacao loads just that one key and ignores the situation and date
	''' filters. A value of zero or less lists the whole company ordered by NroSolicitacao. For
	''' example, with company A, number 0, SelSituacao 1 and both dates valid, the query filters on
	''' CodEmpresa, Situacao = 1 and DataInclusao BETWEEN the two dates, and it is sorted.
	''' </summary>
	Public Sub Carrega(ByVal pCodEmpresa As String, ByVal pNroSolicitacao As Integer)
		' Rotina de Leitura e Carga das Instâncias desta Classe
		'
		Dim mWHERE As String
		Dim mSelectLinha As o77SolicRescisao
		
		
		mWHERE = ""
		
		'Teste de Consistência
		If mCnx Is Nothing Then
			' Each check runs before the recordset and collection are reset, so a failed check
			' leaves the previous load intact.
			Err.Raise(1002, ctObj & "Carrega", Nothing, ctErr, Nothing)
		End If
		
		If mTipoBanco = -1 Then
			Err.Raise(1020, ctObj & "Carrega", Nothing, ctErr, Nothing)
		End If
		
		
		mDset = Nothing
		mDset = New ADODB.Recordset
		If Not mSolicRescisoes Is Nothing Then
			mSolicRescisoes = Nothing
		End If
		mSolicRescisoes = New Collection
		'
		'Limpa o objeto Err
		'------------------
		Err.Clear()
		
		'Leitura do Arquivo
		'------------------
		
		mWHERE = "SELECT * FROM REM_SOLICITACAO_RESCISAO"
		
		' The $[...] wrapper marks text values for CR_Traduz, just as % marks numbers and @ marks
		' dates elsewhere in this class.
		mWHERE = mWHERE & " WHERE CodEmpresa =$[" & pCodEmpresa & "]"
		
		If pNroSolicitacao > 0 Then
			mWHERE = mWHERE & " AND NroSolicitacao = %" & pNroSolicitacao
		Else
			
			If mSelSituacao <> 3 Then
				mWHERE = mWHERE & " AND Situacao =%" & mSelSituacao
			End If
			
			' The date range is added only when both limits read as dates, so one blank or invalid
			' limit drops the whole range and not just one side.
			If VBLibrary.VB6Methods.IsDate6(mDataIni) And VBLibrary.VB6Methods.IsDate6(mDataFim) Then
				mWHERE = mWHERE & " AND DataInclusao BETWEEN @" & mDataIni & " AND @" & mDataFim
			End If
			
			mWHERE = mWHERE & " ORDER BY NroSolicitacao "
			
		End If
		
		With oSQL
			' Passing False to CR_Traduz is the same in every call in this class. Only the
			' translated statement in CR_SQLGerado reaches the connection.
			If .CR_Traduz(mWHERE, False) Then
				mDset = mCnx.Execute(.CR_SQLGerado, , 0)
			Else
				Err.Raise(1019, ctObj & "Carrega", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr, Nothing)
			End If
		End With
		'
		Do While Not mDset.EOF
			
			mSelectLinha = New o77SolicRescisao
			' Concatenating with "" or 0 gives a value even when the field holds nothing. A number
			' such as 12 becomes the text "012", which Option Strict Off then converts on
			' assignment to the property.
			mSelectLinha.CodEmpresa = "" & mDset.Fields.Item("CodEmpresa").Value
			mSelectLinha.NroSolicitacao = 0 & mDset.Fields.Item("NroSolicitacao").Value
			' Dates are copied as text, in the same form that Inclui and Edita later write back
			' after an @ marker.
			mSelectLinha.DataInclusao = "" & mDset.Fields.Item("DataInclusao").Value
			mSelectLinha.CodPessoaRescisao = 0 & mDset.Fields.Item("CodPessoaRescisao").Value
			mSelectLinha.Justificativa1 = "" & mDset.Fields.Item("Justificativa1").Value
			mSelectLinha.Justificativa2 = "" & mDset.Fields.Item("Justificativa2").Value
			mSelectLinha.Justificativa3 = "" & mDset.Fields.Item("Justificativa3").Value
			mSelectLinha.Justificativa4 = "" & mDset.Fields.Item("Justificativa4").Value
			mSelectLinha.OrigemSolicitacao = 0 & mDset.Fields.Item("OrigemSolicitacao").Value
			mSelectLinha.CodSolicitante = 0 & mDset.Fields.Item("CodSolicitante").Value
			mSelectLinha.ObservacaoSolic1 = "" & mDset.Fields.Item("ObservacaoSolic1").Value
			mSelectLinha.ObservacaoSolic2 = "" & mDset.Fields.Item("ObservacaoSolic2").Value
			mSelectLinha.ObservacaoSolic3 = "" & mDset.Fields.Item("ObservacaoSolic3").Value
			mSelectLinha.ObservacaoSolic4 = "" & mDset.Fields.Item("ObservacaoSolic4").Value
			mSelectLinha.CodAprovador = 0 & mDset.Fields.Item("CodAprovador").Value
			mSelectLinha.DataAprovacao = "" & mDset.Fields.Item("DataAprovacao").Value
			mSelectLinha.ObservacaoAprov1 = "" & mDset.Fields.Item("ObservacaoAprov1").Value
			mSelectLinha.ObservacaoAprov2 = "" & mDset.Fields.Item("ObservacaoAprov2").Value
			mSelectLinha.ObservacaoAprov3 = "" & mDset.Fields.Item("ObservacaoAprov3").Value
			mSelectLinha.ObservacaoAprov4 = "" & mDset.Fields.Item("ObservacaoAprov4").Value
			mSelectLinha.Situacao = (0 & mDset.Fields.Item("Situacao").Value)
			mSelectLinha.TipoAvisoPrevio = 0 & mDset.Fields.Item("TipoAvisoPrevio").Value
			mSelectLinha.CodCausaRescisao = "" & mDset.Fields.Item("CodCausaRescisao").Value
			mSelectLinha.CodMotivoSaida = "" & mDset.Fields.Item("CodMotivoSaida").Value
			mSelectLinha.DataRescisao = "" & mDset.Fields.Item("DataRescisao").Value
			mSelectLinha.DataPagamento = "" & mDset.Fields.Item("DataPagamento").Value
			mSelectLinha.DataInicioAviso = "" & mDset.Fields.Item("DataInicioAviso").Value
			
			' Rows are added in the order the recordset returns them, so Item(1) is the lowest
			' NroSolicitacao when the list query is sorted.
			mSolicRescisoes.Add(mSelectLinha)
			mDset.MoveNext()
			
			VBLibrary.VB6Methods.DoEvents6()
		Loop 
		' The recordset is closed and released after the loop, so only the collection keeps the
		' loaded data.
		mDset.Close()
		mDset = Nothing
	End Sub
	
	''' <summary>
	''' Fails with error 15, and without writing anything, when BuscaChave already finds the same
	''' company and number. The caller must supply a new NroSolicitacao, for example from Proximo.
	''' </summary>
	Public Sub Inclui(ByVal pObjeto As o77SolicRescisao)
		' Rotina de Inclusão dos dados de um(a) Solicitação Rescisão no Banco de Dados
		' A partir de um comando Insert
		'
		Dim mWHERE As String
		mWHERE = ""
		
		'Verificação de integridade das chaves...
		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "Inclui", Nothing, ctErr, Nothing)
		End If
		
		If mTipoBanco = -1 Then
			Err.Raise(1020, ctObj & "Inclui", Nothing, ctErr, Nothing)
		End If
		
		'
		If BuscaChave(pObjeto.CodEmpresa, pObjeto.NroSolicitacao) Then
			mCodErro = 15
			Err.Raise(mCodErro, ctObj & "Inclui", Nothing, ctErr, Nothing)
		End If
		'
		'
		mWHERE = "INSERT INTO REM_SOLICITACAO_RESCISAO("
		
		'Definição das colunas manipuladas pelo INSERT...
		'
		mWHERE = mWHERE & "CodEmpresa,"
		' The column list has 27 names, and the VALUES part below must give 27 values in the same
		' order. Adding or moving a column means changing both parts together.
		mWHERE = mWHERE & "NroSolicitacao, "
		mWHERE = mWHERE & "DataInclusao, "
		mWHERE = mWHERE & "CodPessoaRescisao, "
		mWHERE = mWHERE & "Justificativa1, "
		mWHERE = mWHERE & "Justificativa2, "
		mWHERE = mWHERE & "Justificativa3, "
		mWHERE = mWHERE & "Justificativa4, "
		mWHERE = mWHERE & "OrigemSolicitacao, "
		mWHERE = mWHERE & "CodSolicitante, "
		mWHERE = mWHERE & "ObservacaoSolic1, "
		mWHERE = mWHERE & "ObservacaoSolic2, "
		mWHERE = mWHERE & "ObservacaoSolic3, "
		mWHERE = mWHERE & "ObservacaoSolic4, "
		mWHERE = mWHERE & "CodAprovador, "
		mWHERE = mWHERE & "DataAprovacao, "
		mWHERE = mWHERE & "ObservacaoAprov1,"
		mWHERE = mWHERE & "ObservacaoAprov2,"
		mWHERE = mWHERE & "ObservacaoAprov3,"
		mWHERE = mWHERE & "ObservacaoAprov4, "
		mWHERE = mWHERE & "Situacao, "
		mWHERE = mWHERE & "TipoAvisoPrevio, "
		mWHERE = mWHERE & "CodCausaRescisao, "
		mWHERE = mWHERE & "CodMotivoSaida, "
		mWHERE = mWHERE & "DataRescisao, "
		mWHERE = mWHERE & "DataPagamento, "
		mWHERE = mWHERE & "DataInicioAviso "
		mWHERE = mWHERE & ")"
		
		'Definição dos valores de cada coluna a serem atribuídas pelo INSERT...
		'
		mWHERE = mWHERE & " VALUES ("
		'
		With pObjeto
			
			mWHERE = mWHERE & "$[" & .CodEmpresa & "],"
			mWHERE = mWHERE & "%" & .NroSolicitacao & ","
			' A date that is empty or only spaces is written as NULL instead of an @ value. For
			' example, "  " becomes NULL and "10/05/2020" becomes @10/05/2020.
			If Trim(.DataInclusao) = "" Then
				mWHERE = mWHERE & "NULL,"
			Else
				mWHERE = mWHERE & "@" & .DataInclusao & ","
			End If
			mWHERE = mWHERE & "%" & .CodPessoaRescisao & ","
			mWHERE = mWHERE & "$[" & .Justificativa1 & "],"
			mWHERE = mWHERE & "$[" & .Justificativa2 & "],"
			mWHERE = mWHERE & "$[" & .Justificativa3 & "],"
			mWHERE = mWHERE & "$[" & .Justificativa4 & "],"
			mWHERE = mWHERE & "%" & .OrigemSolicitacao & ","
			mWHERE = mWHERE & "%" & .CodSolicitante & ","
			mWHERE = mWHERE & "$[" & .ObservacaoSolic1 & "],"
			mWHERE = mWHERE & "$[" & .ObservacaoSolic2 & "],"
			mWHERE = mWHERE & "$[" & .ObservacaoSolic3 & "],"
			mWHERE = mWHERE & "$[" & .ObservacaoSolic4 & "],"
			mWHERE = mWHERE & "%" & .CodAprovador & ","
			If Trim(.DataAprovacao) = "" Then
				mWHERE = mWHERE & "NULL,"
			Else
				mWHERE = mWHERE & "@" & .DataAprovacao & ","
			End If
			mWHERE = mWHERE & "$[" & .ObservacaoAprov1 & "],"
			mWHERE = mWHERE & "$[" & .ObservacaoAprov2 & "],"
			mWHERE = mWHERE & "$[" & .ObservacaoAprov3 & "],"
			mWHERE = mWHERE & "$[" & .ObservacaoAprov4 & "],"
			mWHERE = mWHERE & "%" & .Situacao & ","
			mWHERE = mWHERE & "%" & .TipoAvisoPrevio & ","
			mWHERE = mWHERE & "$[" & .CodCausaRescisao & "], "
			mWHERE = mWHERE & "$[" & .CodMotivoSaida & "], "
			If Trim(.DataRescisao) = "" Then
				mWHERE = mWHERE & "NULL,"
			Else
				mWHERE = mWHERE & "@" & .DataRescisao & ","
			End If
			If Trim(.DataPagamento) = "" Then
				mWHERE = mWHERE & "NULL,"
			Else
				mWHERE = mWHERE & "@" & .DataPagamento & ","
			End If
			If Trim(.DataInicioAviso) = "" Then
				' The last value has no trailing comma because the closing parenthesis follows
				' directly.
				mWHERE = mWHERE & "NULL"
			Else
				mWHERE = mWHERE & "@" & .DataInicioAviso
			End If
			
			mWHERE = mWHERE & ")"
			
		End With
		
		'Execução do comando SQL
		'
		With oSQL
			If .CR_Traduz(mWHERE, False) Then
				mCnx.Execute(.CR_SQLGerado)
			Else
				Err.Raise(1019, ctObj & "Inclui", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr, Nothing)
			End If
		End With
	End Sub
	
	''' <summary>
	''' Raises error 45 when no row has this key. Every non-key column is overwritten with the
	''' object's current values, so fields the caller left blank are cleared as well.
	''' </summary>
	Public Sub Edita(ByVal pObjeto As o77SolicRescisao)
		' Rotina de Edição dos dados de uma Solicitação Rescisao no Banco de Dados
		' A partir de um comando Update
		'
		' Variável para auxiliar a contrução do comando SQL...
		Dim mWHERE As String
		mWHERE = ""
		
		'Verificação de integridade das chaves...
		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "Edita", Nothing, ctErr, Nothing)
		End If
		
		If mTipoBanco = -1 Then
			Err.Raise(1020, ctObj & "Edita", Nothing, ctErr, Nothing)
		End If
		
		If BuscaChave(pObjeto.CodEmpresa, pObjeto.NroSolicitacao) = False Then
			mCodErro = 45
			Err.Raise(mCodErro, ctObj & "Edita", Nothing, ctErr, Nothing)
		End If
		
		With pObjeto
			
			'Atribuição do comando Update (SET) para as colunas da tabela...
			'
			mWHERE = "UPDATE REM_SOLICITACAO_RESCISAO SET "
			' DataInclusao
			If Trim(.DataInclusao) = "" Then
				' A date that is empty or only spaces sets the column to NULL, following the same
				' rule as Inclui.
				mWHERE = mWHERE & "DataInclusao =NULL,"
			Else
				mWHERE = mWHERE & "DataInclusao =@" & .DataInclusao & ","
			End If
			mWHERE = mWHERE & "CodPessoaRescisao =%" & .CodPessoaRescisao & ", "
			mWHERE = mWHERE & "Justificativa1 =$[" & .Justificativa1 & "], "
			mWHERE = mWHERE & "Justificativa2 =$[" & .Justificativa2 & "], "
			mWHERE = mWHERE & "Justificativa3 =$[" & .Justificativa3 & "], "
			mWHERE = mWHERE & "Justificativa4 =$[" & .Justificativa4 & "], "
			mWHERE = mWHERE & "OrigemSolicitacao =%" & .OrigemSolicitacao & ", "
			mWHERE = mWHERE & "CodSolicitante =%" & .CodSolicitante & ", "
			mWHERE = mWHERE & "ObservacaoSolic1 =$[" & .ObservacaoSolic1 & "], "
			mWHERE = mWHERE & "ObservacaoSolic2 =$[" & .ObservacaoSolic2 & "], "
			mWHERE = mWHERE & "ObservacaoSolic3 =$[" & .ObservacaoSolic3 & "], "
			mWHERE = mWHERE & "ObservacaoSolic4 =$[" & .ObservacaoSolic4 & "], "
			mWHERE = mWHERE & "CodAprovador =%" & .CodAprovador & ", "
			If Trim(.DataAprovacao) = "" Then
				mWHERE = mWHERE & "DataAprovacao = NULL, "
			Else
				mWHERE = mWHERE & "DataAprovacao =@" & .DataAprovacao & ", "
			End If
			mWHERE = mWHERE & "ObservacaoAprov1 =$[" & .ObservacaoAprov1 & "],"
			mWHERE = mWHERE & "ObservacaoAprov2 =$[" & .ObservacaoAprov2 & "],"
			mWHERE = mWHERE & "ObservacaoAprov3 =$[" & .ObservacaoAprov3 & "],"
			mWHERE = mWHERE & "ObservacaoAprov4 =$[" & .ObservacaoAprov4 & "], "
			mWHERE = mWHERE & "Situacao =%" & .Situacao & ", "
			mWHERE = mWHERE & "TipoAvisoPrevio =%" & .TipoAvisoPrevio & ", "
			mWHERE = mWHERE & "CodCausaRescisao =$[" & .CodCausaRescisao & "], "
			mWHERE = mWHERE & "CodMotivoSaida =$[" & .CodMotivoSaida & "], "
			If Trim(.DataRescisao) = "" Then
				mWHERE = mWHERE & "DataRescisao = NULL, "
			Else
				mWHERE = mWHERE & "DataRescisao =@" & .DataRescisao & ", "
			End If
			If Trim(.DataPagamento) = "" Then
				mWHERE = mWHERE & "DataPagamento = NULL, "
			Else
				mWHERE = mWHERE & "DataPagamento =@" & .DataPagamento & ", "
			End If
			If Trim(.DataInicioAviso) = "" Then
				mWHERE = mWHERE & "DataInicioAviso = NULL "
			Else
				' The last SET item ends without a comma because the WHERE clause is appended
				' right after it.
				mWHERE = mWHERE & "DataInicioAviso =@" & .DataInicioAviso
			End If
			
			'
			mWHERE = mWHERE & " WHERE CodEmpresa =$[" & .CodEmpresa & "]"
			' The key columns appear only in the WHERE clause, so this method can never change
			' them.
			mWHERE = mWHERE & " AND NroSolicitacao = %" & .NroSolicitacao
		End With
		
		'Execução do comando SQL
		'
		With oSQL
			If .CR_Traduz(mWHERE, False) Then
				mCnx.Execute(.CR_SQLGerado)
			Else
				Err.Raise(1019, ctObj & "Edita", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr, Nothing)
			End If
		End With
		
	End Sub
	
	
	''' <summary>
	''' Runs a SELECT on the full key and reports only whether at least one row came back. The
	''' recordset is closed before returning.
	''' </summary>
	Private Function BuscaChave(ByVal pCodEmpresa As String, ByVal pNroSolicitacao As Integer) As Boolean
		' Rotina de Busca de Existência de uma Solicitação Rescição com a mesma Chave Primária
		' Retorna:
		'           True  -> Encontrou Chave
		'           False -> Não Existe Chave (NOME nao foi encontrado)
		'
		'Variável auxiliar para a montagem do comando SQL
		'
		Dim mWHERE As String
		Dim mds As ADODB.Recordset
		
		mWHERE = ""
		
		'Teste de Consistência
		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "BuscaChave", Nothing, ctErr, Nothing)
		End If
		
		
		If mTipoBanco = -1 Then
			Err.Raise(1020, ctObj & "BuscaChave", Nothing, ctErr, Nothing)
		End If
		
		
		'Carrega recordset
		mWHERE = "SELECT * FROM REM_SOLICITACAO_RESCISAO"
		mWHERE = mWHERE & " WHERE CodEmpresa =$[" & pCodEmpresa & "]"
		mWHERE = mWHERE & " AND NroSolicitacao = %" & pNroSolicitacao
		
		With oSQL
			If .CR_Traduz(mWHERE, False) Then
				' The result goes into a local recordset so that the mDset used by Carrega is not
				' disturbed.
				mds = mCnx.Execute(.CR_SQLGerado, , 0)
			Else
				Err.Raise(1019, ctObj & "BuscaChave", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr, Nothing)
			End If
		End With
		
		' EOF right after the query means the query returned no rows, so the key is free.
		If mds.EOF Then
			BuscaChave = False
		Else
			BuscaChave = True
		End If
		mds.Close()
		mds = Nothing
	End Function
	
	
	''' <summary>
	''' Deletes by key with no existence check first. When no row matches, the statement still runs
	''' and no error is raised here.
	''' </summary>
	Public Sub Exclui(ByVal pObjeto As o77SolicRescisao)
		' Rotina de Exclusão de uma Solicitação de Rescisão no Banco de Dados
		' A partir de um comando Delete
		'
		' Variável para auxiliar a contrução do comando SQL...
		Dim mWHERE As String
		mWHERE = ""
		
		'Teste de Consistência
		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "Exclui", Nothing, ctErr, Nothing)
		End If
		
		If mTipoBanco = -1 Then
			Err.Raise(1020, ctObj & "Exclui", Nothing, ctErr, Nothing)
		End If
		
		'COMANDO SQL
		'
		With pObjeto
			
			mWHERE = "DELETE FROM REM_SOLICITACAO_RESCISAO"
			mWHERE = mWHERE & " WHERE CodEmpresa =$[" & .CodEmpresa & "]"
			' Only CodEmpresa and NroSolicitacao are read from pObjeto, so the other properties
			' have no effect on the delete.
			mWHERE = mWHERE & " AND NroSolicitacao = %" & .NroSolicitacao
			
		End With
		
		'Executa a exclusão
		With oSQL
			If .CR_Traduz(mWHERE, False) Then
				mCnx.Execute(.CR_SQLGerado)
			Else
				Err.Raise(1019, ctObj & "Exclui", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr, Nothing)
			End If
		End With
	End Sub
	
	''' <summary>
	''' Returns the highest NroSolicitacao for the company plus one. For example, a maximum of 41
	''' gives 42, and a company with no rows gives 1. The result stays -1 only if the query returns
	''' no row at all.
	''' </summary>
	Public Function Proximo(ByVal pCodEmpresa As String) As Short
		' Função que calcula a próxima chave do registro para o BD
		'
		Dim mWHERE As String
		' This local recordset hides the class field of the same name, so running Proximo does not
		' touch the state Carrega uses.
		Dim mDset As ADODB.Recordset
		
		mWHERE = ""
		
		'Teste de Consistência
		If mCnx Is Nothing Then
			Err.Raise(1002, ctObj & "Proximo", Nothing, ctErr, Nothing)
		End If
		
		If mTipoBanco = -1 Then
			Err.Raise(1020, ctObj & "Proximo", Nothing, ctErr, Nothing)
		End If
		
		Proximo = -1
		
		mWHERE = "SELECT MAX(NroSolicitacao) as M FROM REM_SOLICITACAO_RESCISAO"
		mWHERE = mWHERE & " WHERE CodEmpresa =$[" & pCodEmpresa & "]"
		
		With oSQL
			If .CR_Traduz(mWHERE, False) Then
				mDset = mCnx.Execute(.CR_SQLGerado, , 0)
			Else
				Err.Raise(1019, ctObj & "Proximo", .CR_MsgErro & vbCrLf & .CR_SQLGerado, ctErr, Nothing)
			End If
		End With
		
		If Not mDset.EOF Then
			' MAX over zero rows yields a database null instead of no row, and that case is what
			' starts numbering at 1.
			If IsDBNull(mDset.Fields.Item("M").Value) Then
				Proximo = 1
			Else
				' CShort raises an overflow error once the maximum plus one exceeds 32767.
				Proximo = CShort(mDset.Fields.Item("M").Value + 1)
			End If
		End If
		mDset.Close()
		mDset = Nothing
	End Function
	
	Private Sub Class_Initialize_VB6()
		'--------------------------------------------------------------------------------
		'Inicializações
	End Sub
	
	Private Sub Class_Terminate_VB6()
		' Errors while releasing are ignored, so disposal always completes.
		On Error Resume Next
		mDset = Nothing
		' Setting this to Nothing drops only this class's reference. The caller's connection stays
		' open.
		mCnx = Nothing
	End Sub
	
	Public Sub New()
		MyBase.New()
		' Keeps the VB6-style initialization hook on the normal .NET construction path.
		Class_Initialize_VB6()
	End Sub
	
	Public Sub Dispose() Implements IDisposable.Dispose
		' Both the public Dispose and the overridable one end in Class_Terminate_VB6, and the
		' disposing flag does not change what happens.
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
	
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		' Runs whether disposing is True or False, so an override that calls the base still
		' releases the references.
		Class_Terminate_VB6()
	End Sub
End Class
