' Reads and writes band rows of TABELA_FAIXA, keyed by company code, table code, start-of-validity
' date and band number, plus the matching TABELA_HEADER row, over an ADODB connection given
' through BD. A caller sets the key properties, then calls MontaSet to load either one band or,
' when TotalSet is true, every band of one table version; LeProximo then steps through them.
' sMoveDados copies each loaded row into the private fields that the properties expose. Salva,
' ExcluiFaixa and ExcluiTabela build their SQL from those same fields. Outcomes land in Retorno (0
' done, 1 no row, 2 error, 15 or 45 for mode mismatches in Salva), while the functions return
' their own codes.
Imports VBLibrary

Class oTabFaixaValor
	Implements IDisposable

	'Variaveis de instancia
	Private mvarCn As ADODB.Connection = Nothing
	''' <summary>
	''' The recordset opened by MontaSet and shared with LeProximo and sMoveDados; it is closed
	''' whenever MontaSet queries again and when the object is disposed.
	''' </summary>
	Private mvarDset As ADODB.Recordset = Nothing
	''' <summary>
	''' Status code of the last MontaSet, Salva, LeProximo, ExcluiFaixa or ExcluiTabela call, read
	''' back through Retorno.
	''' </summary>
	Private mvarRetorno As Short
	''' <summary>
	''' When True, MontaSet leaves out the band-number filter and loads every band. The BD setter
	''' forces it to True, so TotalSet must be assigned after BD to load one band only.
	''' </summary>
	Private mvarTotalSet As Boolean
	''' <summary>
	''' Passed to each oLib date-formatting call as its second argument, together with the dates
	''' that take part in the WHERE clauses and the INSERT and UPDATE values.
	''' </summary>
	Private mvarTipoBanco As Short
	'------------------------------------------------------------
	'Cria as propriedades com as colunas
	Private mtbfCodEmpresa As String = ""
	Private mtbfCodTabela As String = ""
	''' <summary>
	''' Untyped, so it holds an Object: a date read from the recordset, or "" when the column is
	''' NULL. Every use goes through CStr before formatting.
	''' </summary>
	Private mtbfDtInicVigencia
	Private mtbfDtFimVigencia
	Private mtbfNroFaixa As Short
	Private mtbfValorLimiteSup As Double
	Private mtbfFatorMultiplic As Single
	Private mtbfFatorDivisao As Single
	Private mtbfValorSoma As Double
	Private mtbfValorDeduzir As Double
	Private mtbfTeto As Double
	Private mtbfReservaDados As String = ""
	Private mtbfNomeFaixa As String = ""
	'------------------------------------------------------------

	Public Property CodEmpresa() As String
		Get
			CodEmpresa = mtbfCodEmpresa
		End Get
		Set(ByVal Value As String)
			mtbfCodEmpresa = Value
		End Set
	End Property


	Public Property NomeFaixa() As String
		Get
			NomeFaixa = mtbfNomeFaixa
		End Get
		Set(ByVal Value As String)
			mtbfNomeFaixa = Value
		End Set
	End Property


	Public Property CodTabela() As String
		Get
			CodTabela = mtbfCodTabela
		End Get
		Set(ByVal Value As String)
			mtbfCodTabela = Value
		End Set
	End Property

	Public Property DtInicVigencia()
		Get
			DtInicVigencia = mtbfDtInicVigencia
		End Get
		Set(ByVal Value)
			' UCase returns a String, so a Date assigned here is stored as its text form rather
			' than as a Date.
			mtbfDtInicVigencia = UCase(Value)
		End Set
	End Property

	Public Property DtFimVigencia()
		Get
			DtFimVigencia = mtbfDtFimVigencia
		End Get
		Set(ByVal Value)
			mtbfDtFimVigencia = Value
		End Set
	End Property

	Public Property NroFaixa() As Short
		Get
			NroFaixa = mtbfNroFaixa
		End Get
		Set(ByVal Value As Short)
			mtbfNroFaixa = Value
		End Set
	End Property

	Public Property ValorLimiteSup() As Double
		Get
			ValorLimiteSup = mtbfValorLimiteSup
		End Get
		Set(ByVal Value As Double)
			mtbfValorLimiteSup = Value
		End Set
	End Property

	Public Property FatorMultiplic() As Single
		Get
			FatorMultiplic = mtbfFatorMultiplic
		End Get
		Set(ByVal Value As Single)
			mtbfFatorMultiplic = Value
		End Set
	End Property

	Public Property FatorDivisao() As Single
		Get
			FatorDivisao = mtbfFatorDivisao
		End Get
		Set(ByVal Value As Single)
			mtbfFatorDivisao = Value
		End Set
	End Property

	Public Property ValorSoma() As Double
		Get
			ValorSoma = mtbfValorSoma
		End Get
		Set(ByVal Value As Double)
			mtbfValorSoma = Value
		End Set
	End Property

	Public Property ValorDeduzir() As Double
		Get
			ValorDeduzir = mtbfValorDeduzir
		End Get
		Set(ByVal Value As Double)
			mtbfValorDeduzir = Value
		End Set
	End Property

	Public Property Teto() As Double
		Get
			Teto = mtbfTeto
		End Get
		Set(ByVal Value As Double)
			mtbfTeto = Value
		End Set
	End Property

	Public Property ReservaDados() As String
		Get
			ReservaDados = mtbfReservaDados
		End Get
		Set(ByVal Value As String)
			mtbfReservaDados = Value
		End Set
	End Property

	Public Property BD() As ADODB.Connection
		Get
			BD = mvarCn
		End Get
		Set(ByVal Value As ADODB.Connection)
			mvarCn = Value
			' Attaching a connection switches the object to whole-table loading as a side effect.
			mvarTotalSet = True
		End Set
	End Property

	Public ReadOnly Property Retorno() As Short
		Get
			Retorno = mvarRetorno
		End Get
	End Property

	Public WriteOnly Property TotalSet() As Boolean
		Set(ByVal Value As Boolean)
			mvarTotalSet = Value
		End Set
	End Property

	Public WriteOnly Property TipoBanco() As Short
		Set(ByVal Value As Short)
			mvarTipoBanco = Value
		End Set
	End Property

	'Duplica as aspas simples de um texto usado em SQL
	Private Function fAspas(ByVal pTexto As String) As String
		' Doubling each quote lets the text sit inside a SQL string literal, e.g. D'AGUA becomes
		' D''AGUA.
		fAspas = Replace(pTexto, "'", "''")
	End Function

	'Retorna numeros das proximas faixas
	Function NroProxFaixa() As Short
		Dim sSql As String = ""

		On Error GoTo TrataErro
		sSql = "SELECT Max(tbfNroFaixa) as M FROM TABELA_FAIXA  "
		sSql = sSql & " WHERE tbfCodEmpresa='" & fAspas(mtbfCodEmpresa) & "' "
		sSql = sSql & " AND tbfCodTabela='" & fAspas(mtbfCodTabela) & "'"
		sSql = sSql & " AND tbfDtInicVigencia=" & oLib.CR_FormatData(CStr(mtbfDtInicVigencia), mvarTipoBanco)
		Dim rs As ADODB.Recordset = mvarCn.Execute(sSql, , 0)
		' An aggregate query returns one row even when nothing matches, with a NULL maximum, so
		' the IsDBNull branch is the usual way to get the value 1.
		If rs.EOF Then
			NroProxFaixa = 1
		ElseIf IsDBNull(rs.Fields("M").Value) Then
			NroProxFaixa = 1
		Else
			NroProxFaixa = rs.Fields("M").Value + 1
		End If

TrataFimNro:
		If Not rs Is Nothing Then
			rs.Close()
		End If
		rs = Nothing
		Exit Function

TrataErro:
		oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Método: NroProxFaixa")
		NroProxFaixa = -1
		Resume TrataFimNro
	End Function

	'Cria um conjunto de registros
	Sub MontaSet()
		Dim sSql As String = ""

		If mvarCn Is Nothing Then
			MsgBox6("oTabFaixaValor:Banco de Dados não informado!", MsgBoxStyle.Critical, _
					   "Método: MontaSet")
			mvarRetorno = 2
			Exit Sub
		End If

		On Error GoTo TrataErro

		' The previous result set is released before the new query replaces it.
		If Not mvarDset Is Nothing Then mvarDset.Close()
		mvarDset = Nothing

		sSql = "SELECT * FROM TABELA_FAIXA  "
		sSql = sSql & " WHERE tbfCodEmpresa='" & fAspas(mtbfCodEmpresa) & "' "
		sSql = sSql & " AND tbfCodTabela='" & fAspas(mtbfCodTabela) & "'"
		sSql = sSql & " AND tbfDtInicVigencia=" & oLib.CR_FormatData(CStr(mtbfDtInicVigencia), mvarTipoBanco)
		If Not mvarTotalSet Then sSql = sSql & " AND tbfNrofaixa=" & mtbfNroFaixa
		sSql = sSql & " ORDER BY tbfNrofaixa"
		mvarDset = mvarCn.Execute(sSql, , 0)
		' With no match, Retorno is 1 and the property fields keep whatever values they held
		' before.
		If mvarDset.EOF Then
			mvarRetorno = 1
		Else
			' Retorno is then set by sMoveDados: 0 on success, 2 on error.
			Call sMoveDados()
		End If

TrataFim:
		Exit Sub

TrataErro:
		oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
		mvarRetorno = 2
		Resume TrataFim
	End Sub

	''' <summary>
	''' Checks whether giving band pNroFx the upper limit pValor would break the rule that limits
	''' grow with band number. It returns 1 if any higher-numbered band has a limit &lt;= pValor, or
	''' any lower-numbered band has a limit &gt;= pValor; otherwise 0, and 2 on error. Example:
	''' bands 1=1000, 2=2000, 3=3000. Checking band 2 with 3500 gives 1, because 3000 &lt;= 3500;
	''' checking it with 1500 gives 0. The band with the same number is ignored.
	''' </summary>
	Function FxForaDeOrdem(ByVal pNroFx As Short, ByVal pValor As Double) As Short
		Dim sSql As String = ""
		Dim pValorLido As Double
		On Error GoTo TrataErro
		sSql = "SELECT * FROM TABELA_FAIXA  "
		sSql = sSql & " WHERE tbfCodEmpresa='" & fAspas(mtbfCodEmpresa) & "' "
		sSql = sSql & " AND tbfCodTabela='" & fAspas(mtbfCodTabela) & "'"
		sSql = sSql & " AND tbfDtInicVigencia=" & oLib.CR_FormatData(CStr(mtbfDtInicVigencia), mvarTipoBanco)
		'+++++++++++++++++++17/10/06
		'ANTES ORDENAVA PELO VALOR LIMITE, AGORA E POR NROFAIXA
		'CASO AS PARCELAS SEJAM INVERTIDAS NA ENTRADA DE
		'PARCELAS, PODERÁ HAVER PROBLEMAS
		sSql = sSql & " ORDER BY tbfNrofaixa ASC"
		'+++++++++++++++++++++++++++
		Dim rs As ADODB.Recordset = mvarCn.Execute(sSql, , 0)
		FxForaDeOrdem = 0
		pValorLido = pValor

		If Not rs.EOF Then
			' The loop scans every row without stopping at the first conflict; later rows can only
			' set 1 again, never clear it.
			Do While Not rs.EOF
				If ((rs.Fields("tbfNroFaixa").Value > Val(pNroFx)) And _
				  (oLib.CR_fFormataValor(rs.Fields("tbfValorLimiteSup").Value) <= pValorLido)) Or _
				  ((rs.Fields("tbfNroFaixa").Value < Val(pNroFx)) And _
				  (oLib.CR_fFormataValor(rs.Fields("tbfValorLimiteSup").Value) >= pValorLido)) Then
					FxForaDeOrdem = 1
				End If

				rs.MoveNext()

			Loop
		End If

TrataFim:
		If Not rs Is Nothing Then
			rs.Close()
		End If
		rs = Nothing
		Exit Function

TrataErro:
		oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Método: FxForaDeOrdem")
		FxForaDeOrdem = 2
		Resume TrataFim
	End Function


	''' <summary>
	''' Inserts the header row for the current company and table, or updates its denomination if the
	''' row exists. Returns True only after the statement has run, and False on any error. The name
	''' goes through oLib.CR_fCheckTexto rather than fAspas.
	''' </summary>
	Function SalvaHdrTab(ByVal pNomeTab As String) As Boolean
		Dim sSql As String = ""
		On Error GoTo TrataErro

		SalvaHdrTab = False

		sSql = "SELECT * FROM TABELA_HEADER "
		sSql = sSql & " WHERE tabCodEmpresa= '" & fAspas(mtbfCodEmpresa) & "'"
		sSql = sSql & " AND tabCodTabela ='" & fAspas(mtbfCodTabela) & "'"
		Dim rs As ADODB.Recordset = mvarCn.Execute(sSql, , 0)
		If rs.EOF Then
			sSql = "INSERT INTO TABELA_HEADER "
			sSql = sSql & "(tabCodEmpresa,tabCodTabela,tabDenominacao)"
			sSql = sSql & " VALUES ("
			sSql = sSql & "'" & fAspas(mtbfCodEmpresa) & "',"
			sSql = sSql & "'" & fAspas(mtbfCodTabela) & "',"
			sSql = sSql & "'" & oLib.CR_fCheckTexto(pNomeTab) & "')"
		Else
			sSql = "UPDATE TABELA_HEADER"
			sSql = sSql & " SET tabDenominacao='" & oLib.CR_fCheckTexto(pNomeTab) & "'"
			sSql = sSql & " WHERE tabCodEmpresa= '" & fAspas(mtbfCodEmpresa) & "'"
			sSql = sSql & " AND tabCodTabela ='" & fAspas(mtbfCodTabela) & "'"
		End If
		mvarCn.Execute(sSql)
		SalvaHdrTab = True
TrataFimHdr:
		If Not rs Is Nothing Then
			rs.Close()
		End If
		rs = Nothing
		Exit Function

TrataErro:
		oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Método: SalvaHdrTab")
		Resume TrataFimHdr
	End Function

	'Inclui ou Altera o registro
	'Parametro pModo = 1 -> Incluir
	'Parametro pModo = 2 -> Alterar
	Sub Salva(ByVal pModo As Short)
		' pModo must match reality: mode 1 requires that the band does not exist yet, and mode 2
		' requires that it does. On a mismatch nothing is written, and Retorno becomes 15
		' (inserting an existing band) or 45 (altering a missing one).
		Dim sSql As String = ""
		Dim nModo As Short

		On Error GoTo TrataErro

		sSql = "SELECT * FROM TABELA_FAIXA"
		sSql = sSql & " WHERE "
		sSql = sSql & " tbfCodEmpresa ='" & fAspas(mtbfCodEmpresa) & "'"
		sSql = sSql & " AND tbfCodTabela ='" & fAspas(mtbfCodTabela) & "'"
		sSql = sSql & " AND tbfDtInicVigencia = " & oLib.CR_FormatData(CStr(mtbfDtInicVigencia), mvarTipoBanco)
		sSql = sSql & " AND tbfNroFaixa = " & mtbfNroFaixa

		Dim rs As ADODB.Recordset = mvarCn.Execute(sSql, , 0)

		If rs.EOF Then
			'Registro nao existe
			If pModo = 1 Then
				nModo = 1
			Else
				'Senao esta incluindo registro, ocorreu erro
				mvarRetorno = 45
				GoTo TrataFim
			End If
		Else
			If pModo = 1 Then
				'Se estiver incluindo, ocorreu erro
				mvarRetorno = 15
				GoTo TrataFim
			Else
				nModo = 0
			End If
		End If

		' nModo holds the decision from the lookup above, so the statement built below follows
		' what was found in the table and not only what the caller asked for.
		If nModo = 1 Then
			sSql = "INSERT INTO TABELA_FAIXA("
			sSql = sSql & " tbfCodEmpresa,"
			sSql = sSql & " tbfCodTabela,"
			sSql = sSql & " tbfDtInicVigencia,"
			sSql = sSql & " tbfDtFimVigencia,"
			sSql = sSql & " tbfNroFaixa,"
			sSql = sSql & " tbfValorLimiteSup,"
			sSql = sSql & " tbfFatorMultiplic,"
			sSql = sSql & " tbfFatorDivisao,"
			sSql = sSql & " tbfValorSoma,"
			sSql = sSql & " tbfValorDeduzir,"
			sSql = sSql & " tbfTeto,"
			sSql = sSql & " tbfReservaDados,"
			sSql = sSql & " tbfNomeFaixa)"
			sSql = sSql & " VALUES ("
			sSql = sSql & "'" & fAspas(mtbfCodEmpresa) & "',"
			sSql = sSql & "'" & fAspas(mtbfCodTabela) & "',"
			' An empty start or end date is written as SQL NULL; any other value is formatted by
			' oLib.CR_FormatDataEdit.
			If Trim(CStr(mtbfDtInicVigencia)) = "" Then
				sSql = sSql & "NULL,"
			Else
				sSql = sSql & oLib.CR_FormatDataEdit(CStr(mtbfDtInicVigencia), mvarTipoBanco, "") & ","
			End If
			If Trim(CStr(mtbfDtFimVigencia)) = "" Then
				sSql = sSql & "NULL,"
			Else
				sSql = sSql & oLib.CR_FormatDataEdit(CStr(mtbfDtFimVigencia), mvarTipoBanco, "") & ","
			End If
			' Numeric fields are turned into text with CStr and passed through
			' oLib.CR_DesformatVlr, then placed unquoted in the SQL.
			sSql = sSql & CStr(mtbfNroFaixa) & ","
			sSql = sSql & oLib.CR_DesformatVlr(CStr(mtbfValorLimiteSup)) & ","
			sSql = sSql & oLib.CR_DesformatVlr(CStr(mtbfFatorMultiplic)) & ","
			sSql = sSql & oLib.CR_DesformatVlr(CStr(mtbfFatorDivisao)) & ","
			sSql = sSql & oLib.CR_DesformatVlr(CStr(mtbfValorSoma)) & ","
			sSql = sSql & oLib.CR_DesformatVlr(CStr(mtbfValorDeduzir)) & ","
			sSql = sSql & oLib.CR_DesformatVlr(CStr(mtbfTeto)) & ","
			sSql = sSql & "'" & oLib.CR_fCheckTexto(mtbfReservaDados) & "',"
			sSql = sSql & "'" & oLib.CR_fCheckTexto(mtbfNomeFaixa) & "')"

		Else
			' Company, table, start date and band number appear only in the WHERE clause, so an
			' update never changes which band a row belongs to.
			sSql = "UPDATE TABELA_FAIXA SET "
			sSql &= "tbfDtFimVigencia = " & oLib.CR_FormatDataEdit(CStr(mtbfDtFimVigencia), mvarTipoBanco, "") & ","
			sSql = sSql & "tbfValorLimiteSup = " & oLib.CR_DesformatVlr(CStr(mtbfValorLimiteSup)) & ","
			sSql = sSql & "tbfFatorMultiplic = " & oLib.CR_DesformatVlr(CStr(mtbfFatorMultiplic)) & ","
			sSql = sSql & "tbfFatorDivisao = " & oLib.CR_DesformatVlr(CStr(mtbfFatorDivisao)) & ","
			sSql = sSql & "tbfValorSoma = " & oLib.CR_DesformatVlr(CStr(mtbfValorSoma)) & ","
			sSql = sSql & "tbfValorDeduzir = " & oLib.CR_DesformatVlr(CStr(mtbfValorDeduzir)) & ","
			sSql = sSql & "tbfTeto = " & oLib.CR_DesformatVlr(CStr(mtbfTeto)) & ","
			sSql = sSql & "tbfReservaDados ='" & oLib.CR_fCheckTexto(mtbfReservaDados) & "',"
			sSql = sSql & "tbfNomeFaixa ='" & oLib.CR_fCheckTexto(mtbfNomeFaixa) & "'"
			sSql = sSql & " WHERE "
			sSql = sSql & " tbfCodEmpresa ='" & fAspas(mtbfCodEmpresa) & "'"
			sSql = sSql & " AND tbfCodTabela ='" & fAspas(mtbfCodTabela) & "'"
			sSql = sSql & " AND tbfDtInicVigencia = " & oLib.CR_FormatData(CStr(mtbfDtInicVigencia), mvarTipoBanco)
			sSql = sSql & " AND tbfNroFaixa = " & mtbfNroFaixa
		End If
		mvarCn.Execute(sSql)
		mvarRetorno = 0

TrataFim:
		If Not rs Is Nothing Then
			rs.Close()
		End If
		rs = Nothing
		Exit Sub

TrataErro:
		oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva")
		mvarRetorno = 2
		Resume TrataFim
	End Sub


	'Move dados do recordset para as propriedades
	Private Sub sMoveDados()
		On Error GoTo TrataErro

		If mvarDset Is Nothing Then
			mvarRetorno = 1
			Exit Sub
		End If

		If mvarDset.EOF Then
			mvarRetorno = 1
			Exit Sub
		End If

		If IsDBNull(mvarDset.Fields("tbfCodEmpresa").Value) Then
			mtbfCodEmpresa = ""
		Else
			mtbfCodEmpresa = mvarDset.Fields("tbfCodEmpresa").Value
		End If

		If IsDBNull(mvarDset.Fields("tbfCodTabela").Value) Then
			mtbfCodTabela = ""
		Else
			mtbfCodTabela = mvarDset.Fields("tbfCodTabela").Value
		End If

		If IsDBNull(mvarDset.Fields("tbfDtInicVigencia").Value) Then
			mtbfDtInicVigencia = ""
		Else
			mtbfDtInicVigencia = mvarDset.Fields("tbfDtInicVigencia").Value
		End If

		If IsDBNull(mvarDset.Fields("tbfDtFimVigencia").Value) Then
			mtbfDtFimVigencia = ""
		Else
			mtbfDtFimVigencia = mvarDset.Fields("tbfDtFimVigencia").Value
		End If

		If IsDBNull(mvarDset.Fields("tbfNroFaixa").Value) Then
			mtbfNroFaixa = 0
		Else
			mtbfNroFaixa = mvarDset.Fields("tbfNroFaixa").Value
		End If

		If IsDBNull(mvarDset.Fields("tbfValorLimiteSup").Value) Then
			mtbfValorLimiteSup = 0
		Else
			mtbfValorLimiteSup = oLib.CR_fFormataValor(mvarDset.Fields("tbfValorLimiteSup").Value)
		End If

		If IsDBNull(mvarDset.Fields("tbfFatorMultiplic").Value) Then
			mtbfFatorMultiplic = 0
		Else
			mtbfFatorMultiplic = oLib.CR_fFormataValor(mvarDset.Fields("tbfFatorMultiplic").Value)
		End If

		If IsDBNull(mvarDset.Fields("tbfFatorDivisao").Value) Then
			mtbfFatorDivisao = 0
		Else
			mtbfFatorDivisao = oLib.CR_fFormataValor(mvarDset.Fields("tbfFatorDivisao").Value)
		End If

		If IsDBNull(mvarDset.Fields("tbfValorSoma").Value) Then
			mtbfValorSoma = 0
		Else
			mtbfValorSoma = oLib.CR_fFormataValor(mvarDset.Fields("tbfValorSoma").Value)
		End If

		If IsDBNull(mvarDset.Fields("tbfValorDeduzir").Value) Then
			mtbfValorDeduzir = 0
		Else
			mtbfValorDeduzir = oLib.CR_fFormataValor(mvarDset.Fields("tbfValorDeduzir").Value)
		End If

		If IsDBNull(mvarDset.Fields("tbfTeto").Value) Then
			mtbfTeto = 0
		Else
			mtbfTeto = oLib.CR_fFormataValor(mvarDset.Fields("tbfTeto").Value)
		End If

		If IsDBNull(mvarDset.Fields("tbfReservaDados").Value) Then
			mtbfReservaDados = ""
		Else
			mtbfReservaDados = mvarDset.Fields("tbfReservaDados").Value
		End If

		If IsDBNull(mvarDset.Fields("tbfNomeFaixa").Value) Then
			mtbfNomeFaixa = ""
		Else
			mtbfNomeFaixa = mvarDset.Fields("tbfNomeFaixa").Value
		End If

		mvarRetorno = 0

TrataFim:
		Exit Sub

TrataErro:
		oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
		mvarRetorno = 2
		Resume TrataFim
	End Sub


	'Exclui o registro da faixa atual
	Sub ExcluiFaixa()
		' Deletes the single band named by the current key fields. The count of affected rows is
		' not checked, so Retorno is 0 even when no row matched.
		Dim sSql As String = ""

		On Error GoTo TrataErro

		sSql = "DELETE FROM TABELA_FAIXA  "
		sSql = sSql & " WHERE tbfCodEmpresa='" & fAspas(mtbfCodEmpresa) & "' "
		sSql = sSql & " AND tbfCodTabela='" & fAspas(mtbfCodTabela) & "'"
		sSql = sSql & " AND tbfDtInicVigencia=" & oLib.CR_FormatData(CStr(mtbfDtInicVigencia), mvarTipoBanco)
		sSql = sSql & " AND tbfNrofaixa=" & mtbfNroFaixa
		mvarCn.Execute(sSql)
		mvarRetorno = 0

TrataFim:
		Exit Sub

TrataErro:
		oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: ExcluiFaixa")
		mvarRetorno = 2
		Resume TrataFim
	End Sub

	' Faz as exclusoes da tabela e suas faixas
	Sub ExcluiTabela(ByVal pModo As Short)
		Dim sSql As String = ""
		On Error GoTo TrataErro
		' bTrans tells the error handler whether a transaction is open. A failure before
		' BeginTrans completes, or after CommitTrans, therefore triggers no rollback.
		Dim bTrans As Boolean = False
		sSql = "DELETE FROM TABELA_FAIXA WHERE "
		sSql = sSql & " tbfCodEmpresa='" & fAspas(mtbfCodEmpresa) & "'"
		sSql = sSql & " AND tbfCodTabela='" & fAspas(mtbfCodTabela) & "'"

		If pModo = 1 Then
			sSql = sSql & " AND tbfDtInicVigencia=" & oLib.CR_FormatData(CStr(mtbfDtInicVigencia), mvarTipoBanco)
			mvarCn.Execute(sSql)
			mvarRetorno = 0
		Else
			mvarCn.BeginTrans()
			bTrans = True
			mvarCn.Execute(sSql)
			sSql = "DELETE FROM TABELA_HEADER "
			sSql = sSql & " WHERE tabCodEmpresa='" & fAspas(mtbfCodEmpresa) & "' "
			sSql = sSql & " AND tabCodTabela='" & fAspas(mtbfCodTabela) & "'"
			mvarCn.Execute(sSql)
			mvarCn.CommitTrans()
			bTrans = False
			mvarRetorno = 0
		End If
TrataFim:
		Exit Sub

TrataErro:
		oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: ExcluiTabela")
		' Rolling back here undoes a band delete that succeeded if the header delete then failed,
		' so the two stay consistent.
		If bTrans Then mvarCn.RollbackTrans()
		bTrans = False
		mvarRetorno = 2
		Resume TrataFim
	End Sub


	'Flag se a tabela tem faixas cadastradas
	Function SeTabelaTemFaixas() As Boolean
		Dim sSql As String = ""

		On Error GoTo TrataErro

		SeTabelaTemFaixas = True

		sSql = "SELECT *  FROM TABELA_FAIXA  "
		sSql = sSql & " WHERE tbfCodEmpresa='" & fAspas(mtbfCodEmpresa) & "' "
		sSql = sSql & " AND tbfCodTabela='" & fAspas(mtbfCodTabela) & "'"
		Dim rs As ADODB.Recordset = mvarCn.Execute(sSql, , 0)

		If rs.EOF Then SeTabelaTemFaixas = False
TrataFimTem:
		If Not rs Is Nothing Then
			rs.Close()
		End If
		rs = Nothing
		Exit Function

TrataErro:
		oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Método: Verifica se tem Faixas")
		Resume TrataFimTem
	End Function


	'Traz o proximo registro
	Sub LeProximo()
		' Errors here are ignored rather than reported, so Retorno may keep the value from the
		' previous call if MoveNext or the copy fails before setting it. A caller can loop while
		' Retorno is 0, calling LeProximo after each processed row.
		On Error Resume Next

		If mvarDset Is Nothing Then
			mvarRetorno = 1
			Exit Sub
		End If

		mvarDset.MoveNext()

		' Reaching the end sets Retorno to 1 and leaves the fields holding the last row read.
		If mvarDset.EOF Then
			mvarRetorno = 1
			Exit Sub
		End If

		sMoveDados()

TrataFim:
	End Sub


	Private Sub Class_Initialize_VB6()
	End Sub


	''' <summary>
	''' Closes the shared recordset. Errors are ignored, so disposing an object whose recordset is
	''' already closed does not fail.
	''' </summary>
	Private Sub Class_Terminate_VB6()
		On Error Resume Next
		If Not mvarDset Is Nothing Then mvarDset.Close()
		mvarDset = Nothing
	End Sub

	''' <summary>
	''' Class_Initialize_VB6 is empty, so a new object starts with the declared field defaults:
	''' empty strings, zeros, no connection and TotalSet False.
	''' </summary>
	Public Sub New()
		MyBase.New()
		Class_Initialize_VB6()
	End Sub


	' IDisposable
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		' The same cleanup runs whatever the value of disposing, so only the recordset is
		' released. The connection from BD is left open.
		Class_Terminate_VB6()
	End Sub

#Region " IDisposable Support "
	' Do not change or add Overridable to these methods.
	' Put cleanup code in Dispose(ByVal disposing As Boolean).
	Public Sub Dispose() Implements IDisposable.Dispose
		' After the explicit cleanup, SuppressFinalize tells the garbage collector that no
		' finalization is needed for this instance.
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
#End Region

End Class
