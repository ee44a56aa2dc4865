' Maps one row of the FOLHA_RESUMO table onto the fields of o76FolhaResumo, with a property for
' each column plus write-only filter settings. A caller supplies an ADODB connection through
' BDConexao and a database kind through BDClasse, fills the column properties, and calls
' BuscaChave to learn whether that row is stored. Salva then reads the result BuscaChave left in
' mChaveExiste to choose between INSERT and UPDATE. Exclui deletes by station and report, and
' LeProximo walks mDset a row at a time, copying each row into the fields through sMoveDados.
' Statements are built in a prefixed text form that CR77Lib.oSQL.CR_Traduz turns into the SQL that
' runs, and outcomes come back through Retorno as 0 for done, 1 for no row and 2 for an error.
Option Strict Off
Option Explicit On

Imports CR77Lib.oLib
Imports CR77Lib.oLib.CR_Procedures
Imports CR77Lib.oErr

Friend Class o76FolhaResumo
	Implements IDisposable
	
	Private Const ctObj As String = "oFolhaResumo"
	
	''' <summary>
	''' Set by each completed BuscaChave to whether a row matched; Salva trusts it without querying
	''' again, so it has to reflect the current field values.
	''' </summary>
	Private mChaveExiste As Boolean
	Private mBuscaChave As Boolean
	Private mCnx As ADODB.Connection
	''' <summary>
	''' Recordset walked by LeProximo and copied by sMoveDados; when it is Nothing both report 1
	''' through mRetorno.
	''' </summary>
	Private mDset As ADODB.Recordset
	''' <summary>
	''' Outcome of the last Salva, Exclui, sMoveDados or LeProximo: 0 success, 1 no current row, 2
	''' error. BuscaChave reports through its return value and does not set it.
	''' </summary>
	Private mRetorno As Short
	Private mTotalSet As Boolean
	Private mOrdemSet As Short
	''' <summary>
	''' Starts at -1 from New, and BuscaChave refuses to run while it is still -1, so BDClasse has
	''' to be set first.
	''' </summary>
	Private mTipoBanco As Short
	
	'Definição dos atributos
	Private mNroEstacao As Integer
	Private mCodEmpresa As String
	Private mCodRelatorio As String
	Private mTipoQuebraRelatorio As Short
	Private mTipoQuebraLotacao As Short
	Private mNroFilial As Short
	Private mCodLotacao As String
	Private mTipoSecao As Short
	Private mNroSequencia As Integer
	Private mCodPessoa As Integer
	Private mMatricula As Integer
	Private mNomeColaborador As String
	''' <summary>
	''' Object rather than a date so it can hold either a date or the "" that sMoveDados stores for
	''' NULL; the SQL builders treat any value whose trimmed text is empty as NULL.
	''' </summary>
	Private mDataAdmissao As Object
	Private mDepSalFamilia As Short
	Private mDepIRRF As Short
	Private mCodCargo As String
	Private mSalario As Double
	Private mUltimaSituacao As String
	Private mCodRubrica1 As Short
	Private mReferencia1 As Double
	Private mValor1 As Double
	Private mCodRubrica2 As Short
	Private mReferencia2 As Double
	Private mValor2 As Double
	Private mCodRubrica3 As Short
	Private mReferencia3 As Double
	Private mValor3 As Double
	Private mTotColab As Integer
	Private mCampoAux As String
	
	Private mvarCompetencia As Integer
	
	Private mvarTpFolha As String
	
	Private mvarDtIniVig As Object
	
	Private mvarFolhaComplem As Short
	
	Private mvarFilialIni As Short
	
	Private mvarFilialFim As Short
	
	Private mvarLotacIni As String
	
	Private mvarLotacFim As String
	
	Private mvarDtFimVig As Object
	
	Private mvarOpc As Short
	
	Private mvarTipoFlCalc As Short
	
	Public WriteOnly Property DtIniVig() As Object
		Set(ByVal Value As Object)
			mvarDtIniVig = Value
		End Set
	End Property
	
	
	Public WriteOnly Property FolhaComplem() As Short
		Set(ByVal Value As Short)
			mvarFolhaComplem = Value
		End Set
	End Property
	
	
	Public WriteOnly Property Opc() As Short
		Set(ByVal Value As Short)
			mvarOpc = Value
		End Set
	End Property
	
	
	Public WriteOnly Property FilialIni() As Short
		Set(ByVal Value As Short)
			mvarFilialIni = Value
		End Set
	End Property
	
	
	Public WriteOnly Property FilialFim() As Short
		Set(ByVal Value As Short)
			mvarFilialFim = Value
		End Set
	End Property
	
	
	Public WriteOnly Property TipoFlCalc() As Short
		Set(ByVal Value As Short)
			mvarTipoFlCalc = Value
		End Set
	End Property
	
	
	Public WriteOnly Property LotacIni() As String
		Set(ByVal Value As String)
			mvarLotacIni = Value
		End Set
	End Property
	
	
	Public WriteOnly Property LotacFim() As String
		Set(ByVal Value As String)
			mvarLotacFim = Value
		End Set
	End Property
	
	
	Public WriteOnly Property DtFimVig() As Object
		Set(ByVal Value As Object)
			mvarDtFimVig = Value
		End Set
	End Property
	
	
	Public Property NroEstacao() As Integer
		Get
			NroEstacao = mNroEstacao
		End Get
		Set(ByVal Value As Integer)
			mNroEstacao = Value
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
	
	
	Public WriteOnly Property Competencia() As Integer
		Set(ByVal Value As Integer)
			mvarCompetencia = Value
		End Set
	End Property
	
	
	Public Property CodRelatorio() As String
		Get
			CodRelatorio = mCodRelatorio
		End Get
		Set(ByVal Value As String)
			mCodRelatorio = Value
		End Set
	End Property
	
	
	Public Property TipoQuebraRelatorio() As Short
		Get
			TipoQuebraRelatorio = mTipoQuebraRelatorio
		End Get
		Set(ByVal Value As Short)
			mTipoQuebraRelatorio = Value
		End Set
	End Property
	
	
	Public Property TipoQuebraLotacao() As Short
		Get
			TipoQuebraLotacao = mTipoQuebraLotacao
		End Get
		Set(ByVal Value As Short)
			mTipoQuebraLotacao = Value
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
	
	
	Public Property CodLotacao() As String
		Get
			CodLotacao = mCodLotacao
		End Get
		Set(ByVal Value As String)
			mCodLotacao = Value
		End Set
	End Property
	
	
	Public Property TipoSecao() As Short
		Get
			TipoSecao = mTipoSecao
		End Get
		Set(ByVal Value As Short)
			mTipoSecao = Value
		End Set
	End Property
	
	
	Public Property NroSequencia() As Integer
		Get
			NroSequencia = mNroSequencia
		End Get
		Set(ByVal Value As Integer)
			mNroSequencia = Value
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
	
	
	Public Property Matricula() As Integer
		Get
			Matricula = mMatricula
		End Get
		Set(ByVal Value As Integer)
			mMatricula = Value
		End Set
	End Property
	
	
	Public Property NomeColaborador() As String
		Get
			NomeColaborador = mNomeColaborador
		End Get
		Set(ByVal Value As String)
			mNomeColaborador = Value
		End Set
	End Property
	
	
	Public Property DataAdmissao() As Object
		Get
			DataAdmissao = mDataAdmissao
		End Get
		Set(ByVal Value As Object)
			mDataAdmissao = Value
		End Set
	End Property
	
	
	Public Property DepSalFamilia() As Short
		Get
			DepSalFamilia = mDepSalFamilia
		End Get
		Set(ByVal Value As Short)
			mDepSalFamilia = Value
		End Set
	End Property
	
	
	Public Property DepIRRF() As Short
		Get
			DepIRRF = mDepIRRF
		End Get
		Set(ByVal Value As Short)
			mDepIRRF = Value
		End Set
	End Property
	
	
	Public Property CodCargo() As String
		Get
			CodCargo = mCodCargo
		End Get
		Set(ByVal Value As String)
			mCodCargo = Value
		End Set
	End Property
	
	
	Public Property Salario() As Double
		Get
			Salario = mSalario
		End Get
		Set(ByVal Value As Double)
			mSalario = Value
		End Set
	End Property
	
	
	Public Property UltimaSituacao() As String
		Get
			UltimaSituacao = mUltimaSituacao
		End Get
		Set(ByVal Value As String)
			mUltimaSituacao = Value
		End Set
	End Property
	
	
	Public Property CodRubrica1() As Short
		Get
			CodRubrica1 = mCodRubrica1
		End Get
		Set(ByVal Value As Short)
			mCodRubrica1 = Value
		End Set
	End Property
	
	
	Public Property Referencia1() As Double
		Get
			Referencia1 = mReferencia1
		End Get
		Set(ByVal Value As Double)
			mReferencia1 = Value
		End Set
	End Property
	
	
	Public Property Valor1() As Double
		Get
			Valor1 = mValor1
		End Get
		Set(ByVal Value As Double)
			mValor1 = Value
		End Set
	End Property
	
	
	Public Property CodRubrica2() As Short
		Get
			CodRubrica2 = mCodRubrica2
		End Get
		Set(ByVal Value As Short)
			mCodRubrica2 = Value
		End Set
	End Property
	
	
	Public Property Referencia2() As Double
		Get
			Referencia2 = mReferencia2
		End Get
		Set(ByVal Value As Double)
			mReferencia2 = Value
		End Set
	End Property
	
	
	Public Property Valor2() As Double
		Get
			Valor2 = mValor2
		End Get
		Set(ByVal Value As Double)
			mValor2 = Value
		End Set
	End Property
	
	
	Public Property CodRubrica3() As Short
		Get
			CodRubrica3 = mCodRubrica3
		End Get
		Set(ByVal Value As Short)
			mCodRubrica3 = Value
		End Set
	End Property
	
	
	Public Property Referencia3() As Double
		Get
			Referencia3 = mReferencia3
		End Get
		Set(ByVal Value As Double)
			mReferencia3 = Value
		End Set
	End Property
	
	
	Public Property Valor3() As Double
		Get
			Valor3 = mValor3
		End Get
		Set(ByVal Value As Double)
			mValor3 = Value
		End Set
	End Property
	
	
	Public Property TotColab() As Integer
		Get
			TotColab = mTotColab
		End Get
		Set(ByVal Value As Integer)
			mTotColab = Value
		End Set
	End Property
	
	
	Public Property CampoAux() As String
		Get
			CampoAux = mCampoAux
		End Get
		Set(ByVal Value As String)
			mCampoAux = Value
		End Set
	End Property
	
	
	Public Property BDConexao() As ADODB.Connection
		Get
			BDConexao = mCnx
		End Get
		Set(ByVal Value As ADODB.Connection)
			'UPGRADE_ISSUE: Novo Objeto ConnectionClass não pode ser criado. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="FC1C96D8-FB67-476B-9B54-C04DE4AC15DC"'
			mCnx = New ADODB.ConnectionClass
			' The caller's connection is what is kept, replacing the instance made on the line
			' before; assigning a connection also raises mTotalSet to True.
			mCnx = Value
			mTotalSet = True
		End Set
	End Property
	
	
	''' <summary>
	''' Read after Salva, Exclui or LeProximo to learn the outcome; the codes are those described at
	''' mRetorno.
	''' </summary>
	Public ReadOnly Property Retorno() As Short
		Get
			Retorno = mRetorno
		End Get
	End Property
	
	
	Public WriteOnly Property TotalSet() As Boolean
		Set(ByVal Value As Boolean)
			mTotalSet = Value
		End Set
	End Property
	
	
	''' <summary>
	''' Stored in mTipoBanco; BuscaChave only checks that it is no longer -1.
	''' </summary>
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
	
	''' <summary>
	''' Returns True only when the query ran and found a row; every failure path returns False.
	''' </summary>
	Public Function BuscaChave() As Boolean
		On Error GoTo ErrorHandler
		
		Dim iSQL As String
		Dim rs As ADODB.Recordset
		
		iSQL = ""
		
		mBuscaChave = False
		BuscaChave = False
		
		' With no connection, or with BDClasse never set, the function returns False without
		' querying, and mChaveExiste keeps whatever the previous lookup left in it, which Salva
		' will then act on.
		If mCnx Is Nothing Then
			Select Case CR77Lib.oErr.CR_ExibeErros(1002, "", sdtErro, "Método: BuscaChave", smtSilenciosa)
			End Select
			Exit Function
		End If
		
		If mTipoBanco = -1 Then
			Select Case CR77Lib.oErr.CR_ExibeErros(1020, "", sdtErro, "Método: BuscaChave", smtSilenciosa)
			End Select
			Exit Function
		End If
		
		' The lookup matches every column, not just the identifying ones, so any field changed
		' since the row was read makes it miss. Each value carries a prefix: % for whole numbers,
		' # for decimals, @ for the date and $[...] around text. For example, NroEstacao 5 becomes
		' " NroEstacao = %5", and a blank date is looked up as NULL, as the INSERT in Salva writes
		' it. The INSERT and the UPDATE in Salva use the same prefixes per column, so change all
		' three texts together.
		iSQL = "SELECT * FROM FOLHA_RESUMO"
		iSQL = iSQL & " WHERE "
		iSQL = iSQL & " NroEstacao = %" & mNroEstacao
		iSQL = iSQL & " AND CodEmpresa =$[" & mCodEmpresa & "]"
		iSQL = iSQL & " AND CodRelatorio =$[" & mCodRelatorio & "]"
		iSQL = iSQL & " AND TIpoQuebraRelatorio = %" & mTipoQuebraRelatorio
		iSQL = iSQL & " AND TipoQuebraLotacao = %" & mTipoQuebraLotacao
		iSQL = iSQL & " AND NroFilial = %" & mNroFilial
		iSQL = iSQL & " AND CodLotacao =$[" & mCodLotacao & "]"
		iSQL = iSQL & " AND TipoSecao = %" & mTipoSecao
		iSQL = iSQL & " AND NroSequencia = %" & mNroSequencia
		iSQL = iSQL & " AND CodPessoa = %" & mCodPessoa
		iSQL = iSQL & " AND Matricula = %" & mMatricula
		iSQL = iSQL & " AND NomeColaborador =$[" & mNomeColaborador & "]"
		' IS NULL is needed because comparing with = NULL matches no row in SQL, so a row whose
		' date was NULL is still found after its fields pass through sMoveDados.
		If Trim(CStr(mDataAdmissao)) = "" Then
			iSQL = iSQL & " AND DataAdmissao IS NULL"
		Else
			iSQL = iSQL & " AND DataAdmissao = @" & mDataAdmissao
		End If
		iSQL = iSQL & " AND DepSalFamilia = %" & mDepSalFamilia
		iSQL = iSQL & " AND DepIRRF = %" & mDepIRRF
		iSQL = iSQL & " AND CodCargo =$[" & mCodCargo & "]"
		iSQL = iSQL & " AND Salario = #" & mSalario
		iSQL = iSQL & " AND UltimaSituacao =$[" & mUltimaSituacao & "]"
		iSQL = iSQL & " AND CodRubrica1 = %" & mCodRubrica1
		iSQL = iSQL & " AND Referencia1 = #" & mReferencia1
		iSQL = iSQL & " AND Valor1 = #" & mValor1
		iSQL = iSQL & " AND CodRubrica2 = %" & mCodRubrica2
		iSQL = iSQL & " AND Referencia2 = #" & mReferencia2
		iSQL = iSQL & " AND Valor2 = #" & mValor2
		iSQL = iSQL & " AND CodRubrica3 = %" & mCodRubrica3
		iSQL = iSQL & " AND Referencia3 = #" & mReferencia3
		iSQL = iSQL & " AND Valor3 = #" & mValor3
		iSQL = iSQL & " AND TotColab = %" & mTotColab
		iSQL = iSQL & " AND CampoAux =$[" & mCampoAux & "]"
		
		With CR77Lib.oSQL
			' CR_Traduz turns the prefixed text into the statement left in CR_SQLGerado; when it
			' fails, its message and that text are reported and the function leaves through
			' [Finally] returning False without touching mChaveExiste.
			If .CR_Traduz(iSQL, False) Then
				'UPGRADE_WARNING: Não é possível resolver o padrão Default da propriedade Execute. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
				rs = mCnx.Execute(.CR_SQLGerado, , 0)
			Else
				Select Case CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, sdtErro, "Método: BuscaChave", smtNormal)
				End Select
				GoTo [Finally]
			End If
		End With
		
		' The query only has to show whether any row matches; a second matching row changes
		' nothing.
		If rs.EOF Then
			mChaveExiste = False
			BuscaChave = False
		Else
			mChaveExiste = True
			BuscaChave = True
		End If
		
		' From here mBuscaChave records that the query ran; the function returns whether a row
		' matched, as mChaveExiste, which Salva reads.
		mBuscaChave = True
		BuscaChave = mChaveExiste
		
' Reached on success, on translation failure and after errors, so the recordset reference is
' released on every path.
[Finally]: 
		' UPGRADE_NOTE: Objeto rs não pode ser destruído até que tenha sido coletado como lixo. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		rs = Nothing
		Exit Function
		
' Any error while building or running the query lands here; it is shown, the function returns
' False, and Resume [Finally] clears rs.
ErrorHandler: 
		Select Case CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, sdtErro, "Método: BuscaChave", smtNormal)
		End Select
		
		mBuscaChave = False
		BuscaChave = False
		
		Resume [Finally]
	End Function
	
	''' <summary>
	''' pModo 1 asks for an insert and any other value for an update; the request is checked against
	''' mChaveExiste from the last BuscaChave, so BuscaChave must run after the fields are filled
	''' and before Salva.
	''' </summary>
	Public Sub Salva(ByVal pModo As Short)
		On Error GoTo ErrorHandler
		
		Dim iSQL As String
		Dim SQLINS As Short
		
		iSQL = ""
		
		' Four cases: no row with pModo 1 inserts; no row with another pModo reports error 45; a
		' row with pModo 1 reports error 15; a row with another pModo updates. Both refusals set
		' mRetorno to 2, so after a BuscaChave that returned True, Salva(1) refuses while Salva(2)
		' updates.
		If Not mChaveExiste Then
			If pModo = 1 Then
				SQLINS = 1
			Else
				Select Case CR77Lib.oErr.CR_ExibeErros(45, "", sdtErro, "Método: Salva", smtNormal)
				End Select
				mRetorno = 2
				Exit Sub
			End If
		Else
			If pModo = 1 Then
				Select Case CR77Lib.oErr.CR_ExibeErros(15, "", sdtErro, "Método: Salva", smtNormal)
				End Select
				mRetorno = 2
				Exit Sub
			Else
				SQLINS = 0
			End If
		End If
		
		' The INSERT writes every column with the same prefixes BuscaChave uses, so a BuscaChave
		' with unchanged fields finds the row just inserted.
		If SQLINS = 1 Then
			iSQL = "INSERT INTO FOLHA_RESUMO("
			iSQL = iSQL & "NroEstacao,"
			iSQL = iSQL & "CodEmpresa,"
			iSQL = iSQL & "CodRelatorio,"
			iSQL = iSQL & "TIpoQuebraRelatorio,"
			iSQL = iSQL & "TipoQuebraLotacao,"
			iSQL = iSQL & "NroFilial,"
			iSQL = iSQL & "CodLotacao,"
			iSQL = iSQL & "TipoSecao,"
			iSQL = iSQL & "NroSequencia,"
			iSQL = iSQL & "CodPessoa,"
			iSQL = iSQL & "Matricula,"
			iSQL = iSQL & "NomeColaborador,"
			iSQL = iSQL & "DataAdmissao,"
			iSQL = iSQL & "DepSalFamilia,"
			iSQL = iSQL & "DepIRRF,"
			iSQL = iSQL & "CodCargo,"
			iSQL = iSQL & "Salario,"
			iSQL = iSQL & "UltimaSituacao,"
			iSQL = iSQL & "CodRubrica1,"
			iSQL = iSQL & "Referencia1,"
			iSQL = iSQL & "Valor1,"
			iSQL = iSQL & "CodRubrica2,"
			iSQL = iSQL & "Referencia2,"
			iSQL = iSQL & "Valor2,"
			iSQL = iSQL & "CodRubrica3,"
			iSQL = iSQL & "Referencia3,"
			iSQL = iSQL & "Valor3,"
			iSQL = iSQL & "TotColab,"
			iSQL = iSQL & "CampoAux)"
			iSQL = iSQL & " VALUES ("
			iSQL = iSQL & "%" & mNroEstacao & ","
			iSQL = iSQL & "$[" & mCodEmpresa & "],"
			iSQL = iSQL & "$[" & mCodRelatorio & "],"
			iSQL = iSQL & "%" & mTipoQuebraRelatorio & ","
			iSQL = iSQL & "%" & mTipoQuebraLotacao & ","
			iSQL = iSQL & "%" & mNroFilial & ","
			iSQL = iSQL & "$[" & mCodLotacao & "],"
			iSQL = iSQL & "%" & mTipoSecao & ","
			iSQL = iSQL & "%" & mNroSequencia & ","
			iSQL = iSQL & "%" & mCodPessoa & ","
			iSQL = iSQL & "%" & mMatricula & ","
			iSQL = iSQL & "$[" & mNomeColaborador & "],"
			If Trim(CStr(mDataAdmissao)) = "" Then
				iSQL = iSQL & "NULL,"
			Else
				iSQL = iSQL & "@" & mDataAdmissao & ","
			End If
			iSQL = iSQL & "%" & mDepSalFamilia & ","
			iSQL = iSQL & "%" & mDepIRRF & ","
			iSQL = iSQL & "$[" & mCodCargo & "],"
			iSQL = iSQL & "#" & mSalario & ","
			iSQL = iSQL & "$[" & mUltimaSituacao & "],"
			iSQL = iSQL & "%" & mCodRubrica1 & ","
			iSQL = iSQL & "#" & mReferencia1 & ","
			iSQL = iSQL & "#" & mValor1 & ","
			iSQL = iSQL & "%" & mCodRubrica2 & ","
			iSQL = iSQL & "#" & mReferencia2 & ","
			iSQL = iSQL & "#" & mValor2 & ","
			iSQL = iSQL & "%" & mCodRubrica3 & ","
			iSQL = iSQL & "#" & mReferencia3 & ","
			iSQL = iSQL & "#" & mValor3 & ","
			iSQL = iSQL & "%" & mTotColab & ","
			iSQL = iSQL & "$[" & mCampoAux & "])"
		Else
			' The UPDATE locates the row by the nine columns from NroEstacao through NroSequencia
			' and rewrites the others, so Salva never changes those nine; altering one of them
			' makes the statement address a different row. Values set after the lookup that
			' matched are what gets written here.
			iSQL = "UPDATE FOLHA_RESUMO SET "
			iSQL = iSQL & " CodPessoa = %" & mCodPessoa
			iSQL = iSQL & ", Matricula = %" & mMatricula
			iSQL = iSQL & ", NomeColaborador =$[" & mNomeColaborador & "]"
			If Trim(CStr(mDataAdmissao)) = "" Then
				iSQL = iSQL & ", DataAdmissao = NULL"
			Else
				iSQL = iSQL & ", DataAdmissao = @" & mDataAdmissao
			End If
			iSQL = iSQL & ", DepSalFamilia = %" & mDepSalFamilia
			iSQL = iSQL & ", DepIRRF = %" & mDepIRRF
			iSQL = iSQL & ", CodCargo =$[" & mCodCargo & "]"
			iSQL = iSQL & ", Salario = #" & mSalario
			iSQL = iSQL & ", UltimaSituacao =$[" & mUltimaSituacao & "]"
			iSQL = iSQL & ", CodRubrica1 = %" & mCodRubrica1
			iSQL = iSQL & ", Referencia1 = #" & mReferencia1
			iSQL = iSQL & ", Valor1 = #" & mValor1
			iSQL = iSQL & ", CodRubrica2 = %" & mCodRubrica2
			iSQL = iSQL & ", Referencia2 = #" & mReferencia2
			iSQL = iSQL & ", Valor2 = #" & mValor2
			iSQL = iSQL & ", CodRubrica3 = %" & mCodRubrica3
			iSQL = iSQL & ", Referencia3 = #" & mReferencia3
			iSQL = iSQL & ", Valor3 = #" & mValor3
			iSQL = iSQL & ", TotColab = %" & mTotColab
			iSQL = iSQL & ", CampoAux =$[" & mCampoAux & "]"
			iSQL = iSQL & " WHERE "
			iSQL = iSQL & " NroEstacao = %" & mNroEstacao
			iSQL = iSQL & " AND CodEmpresa =$[" & mCodEmpresa & "]"
			iSQL = iSQL & " AND CodRelatorio =$[" & mCodRelatorio & "]"
			iSQL = iSQL & " AND TIpoQuebraRelatorio = %" & mTipoQuebraRelatorio
			iSQL = iSQL & " AND TipoQuebraLotacao = %" & mTipoQuebraLotacao
			iSQL = iSQL & " AND NroFilial = %" & mNroFilial
			iSQL = iSQL & " AND CodLotacao =$[" & mCodLotacao & "]"
			iSQL = iSQL & " AND TipoSecao = %" & mTipoSecao
			iSQL = iSQL & " AND NroSequencia = %" & mNroSequencia
		End If
		
		With CR77Lib.oSQL
			' Translation failure sets mRetorno to 2 and leaves without executing anything.
			If .CR_Traduz(iSQL, False) Then
				'UPGRADE_WARNING: Não é possível resolver o padrão Default da propriedade Execute. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
				mCnx.Execute(.CR_SQLGerado, , -1)
			Else
				Select Case CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, sdtErro, "Método: Salva", smtNormal)
				End Select
				mRetorno = 2
				Exit Sub
			End If
		End With
		
		' Reached only when Execute returned without raising an error; the number of rows touched
		' is not checked, so 0 is set even when no row matched the UPDATE's key.
		mRetorno = 0
		
[Finally]: 
		Exit Sub
		
' When CR_ExibeErros returns sdtContinuar, Resume runs the failing statement again; any other
' answer sets mRetorno to 2 and leaves through [Finally].
ErrorHandler: 
		Select Case CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, sdtErro, "Método: Salva", smtNormal)
			Case sdtContinuar
				Resume 
				
		End Select
		
		mRetorno = 2
		
		Resume [Finally]
	End Sub
	
	''' <summary>
	''' Copies the current row of mDset into the fields, replacing NULL with 0 for numbers and ""
	''' for text and the date. Sets mRetorno to 1 when there is no recordset or no current row, and
	''' to 0 only after every column was copied.
	''' </summary>
	Private Sub sMoveDados()
		On Error GoTo ErrorHandler
		
		If mDset Is Nothing Then
			mRetorno = 1
			Exit Sub
		End If
		
		With mDset
			If .EOF Then
				mRetorno = 1
				Exit Sub
			End If
			
			' Each assignment converts the field's Value at run time under Option Strict Off, so a
			' value that does not fit the field's type raises an error and goes to ErrorHandler.
			If IsDBNull(.Fields("NroEstacao").Value) Then
				mNroEstacao = 0
			Else
				mNroEstacao = .Fields("NroEstacao").Value
			End If
			
			If IsDBNull(.Fields("CodEmpresa").Value) Then
				mCodEmpresa = ""
			Else
				mCodEmpresa = .Fields("CodEmpresa").Value
			End If
			
			If IsDBNull(.Fields("CodRelatorio").Value) Then
				mCodRelatorio = ""
			Else
				mCodRelatorio = .Fields("CodRelatorio").Value
			End If
			
			If IsDBNull(.Fields("TipoQuebraRelatorio").Value) Then
				mTipoQuebraRelatorio = 0
			Else
				mTipoQuebraRelatorio = .Fields("TipoQuebraRelatorio").Value
			End If
			
			If IsDBNull(.Fields("TipoQuebraLotacao").Value) Then
				mTipoQuebraLotacao = 0
			Else
				mTipoQuebraLotacao = .Fields("TipoQuebraLotacao").Value
			End If
			
			If IsDBNull(.Fields("NroFilial").Value) Then
				mNroFilial = 0
			Else
				mNroFilial = .Fields("NroFilial").Value
			End If
			
			If IsDBNull(.Fields("CodLotacao").Value) Then
				mCodLotacao = ""
			Else
				mCodLotacao = .Fields("CodLotacao").Value
			End If
			
			If IsDBNull(.Fields("TipoSecao").Value) Then
				mTipoSecao = 0
			Else
				mTipoSecao = .Fields("TipoSecao").Value
			End If
			
			If IsDBNull(.Fields("NroSequencia").Value) Then
				mNroSequencia = 0
			Else
				mNroSequencia = .Fields("NroSequencia").Value
			End If
			
			If IsDBNull(.Fields("CodPessoa").Value) Then
				mCodPessoa = 0
			Else
				mCodPessoa = .Fields("CodPessoa").Value
			End If
			
			If IsDBNull(.Fields("Matricula").Value) Then
				mMatricula = 0
			Else
				mMatricula = .Fields("Matricula").Value
			End If
			
			If IsDBNull(.Fields("NomeColaborador").Value) Then
				mNomeColaborador = ""
			Else
				mNomeColaborador = .Fields("NomeColaborador").Value
			End If
			
			' The "" stored for a NULL date is turned back into NULL by BuscaChave and Salva, so
			' the NULL survives a read followed by a lookup or a write.
			If IsDBNull(.Fields("DataAdmissao").Value) Then
				mDataAdmissao = ""
			Else
				mDataAdmissao = .Fields("DataAdmissao").Value
			End If
			
			If IsDBNull(.Fields("DepSalFamilia").Value) Then
				mDepSalFamilia = 0
			Else
				mDepSalFamilia = .Fields("DepSalFamilia").Value
			End If
			
			If IsDBNull(.Fields("DepIRRF").Value) Then
				mDepIRRF = 0
			Else
				mDepIRRF = .Fields("DepIRRF").Value
			End If
			
			If IsDBNull(.Fields("CodCargo").Value) Then
				mCodCargo = ""
			Else
				mCodCargo = .Fields("CodCargo").Value
			End If
			
			If IsDBNull(.Fields("Salario").Value) Then
				mSalario = 0
			Else
				' The decimal columns pass through CR_fFormataValor before being stored, while
				' whole-number and text columns are assigned directly.
				mSalario = CR77Lib.oLib.CR_fFormataValor(.Fields("Salario").Value)
			End If
			
			If IsDBNull(.Fields("UltimaSituacao").Value) Then
				mUltimaSituacao = ""
			Else
				mUltimaSituacao = .Fields("UltimaSituacao").Value
			End If
			
			If IsDBNull(.Fields("CodRubrica1").Value) Then
				mCodRubrica1 = 0
			Else
				mCodRubrica1 = .Fields("CodRubrica1").Value
			End If
			
			If IsDBNull(.Fields("Referencia1").Value) Then
				mReferencia1 = 0
			Else
				mReferencia1 = CR77Lib.oLib.CR_fFormataValor(.Fields("Referencia1").Value)
			End If
			
			If IsDBNull(.Fields("Valor1").Value) Then
				mValor1 = 0
			Else
				mValor1 = CR77Lib.oLib.CR_fFormataValor(.Fields("Valor1").Value)
			End If
			
			If IsDBNull(.Fields("CodRubrica2").Value) Then
				mCodRubrica2 = 0
			Else
				mCodRubrica2 = .Fields("CodRubrica2").Value
			End If
			
			If IsDBNull(.Fields("Referencia2").Value) Then
				mReferencia2 = 0
			Else
				mReferencia2 = CR77Lib.oLib.CR_fFormataValor(.Fields("Referencia2").Value)
			End If
			
			If IsDBNull(.Fields("Valor2").Value) Then
				mValor2 = 0
			Else
				mValor2 = CR77Lib.oLib.CR_fFormataValor(.Fields("Valor2").Value)
			End If
			
			If IsDBNull(.Fields("CodRubrica3").Value) Then
				mCodRubrica3 = 0
			Else
				mCodRubrica3 = .Fields("CodRubrica3").Value
			End If
			
			If IsDBNull(.Fields("Referencia3").Value) Then
				mReferencia3 = 0
			Else
				mReferencia3 = CR77Lib.oLib.CR_fFormataValor(.Fields("Referencia3").Value)
			End If
			
			If IsDBNull(.Fields("Valor3").Value) Then
				mValor3 = 0
			Else
				mValor3 = CR77Lib.oLib.CR_fFormataValor(.Fields("Valor3").Value)
			End If
			
			If IsDBNull(.Fields("TotColab").Value) Then
				mTotColab = 0
			Else
				mTotColab = .Fields("TotColab").Value
			End If
			
			If IsDBNull(.Fields("CampoAux").Value) Then
				mCampoAux = ""
			Else
				mCampoAux = .Fields("CampoAux").Value
			End If
		End With
		
		mRetorno = 0
		Exit Sub
		
' An error part way through leaves the fields copied so far holding the new row and the rest
' holding the previous values; mRetorno 2 marks that the copy did not finish.
ErrorHandler: 
		Select Case CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, sdtErro, "Método: MoveDados", smtNormal)
		End Select
		mRetorno = 2
	End Sub
	
	''' <summary>
	''' Deletes every row for the current NroEstacao and CodRelatorio at once, whatever the other
	''' fields hold; with NroEstacao 5, all rows of that report for station 5 go, not only the one
	''' row the other fields describe.
	''' </summary>
	Public Sub Exclui()
		On Error GoTo ErrorHandler
		Dim sSQL As String
		
		sSQL = "DELETE FROM FOLHA_RESUMO"
		sSQL = sSQL & " WHERE "
		sSQL = sSQL & " NroEstacao = %" & mNroEstacao
		sSQL = sSQL & " AND CodRelatorio = $[" & mCodRelatorio & "]"
		
		With CR77Lib.oSQL
			If .CR_Traduz(sSQL, False) Then
				'UPGRADE_WARNING: Não é possível resolver o padrão Default da propriedade Execute. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
				mCnx.Execute(.CR_SQLGerado, , -1)
			Else
				Select Case CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, sdtErro, "Método: Exclui", smtNormal)
				End Select
				mRetorno = 2
				Exit Sub
			End If
		End With
		
		mRetorno = 0
		Exit Sub
		
' Errors, including an Execute on a connection that was never assigned, are shown and leave
' mRetorno at 2.
ErrorHandler: 
		Select Case CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, sdtErro, "Método: Exclui", smtNormal)
		End Select
		mRetorno = 2
	End Sub
	
	Public WriteOnly Property TpFolha() As String
		Set(ByVal Value As String)
			mvarTpFolha = Value
		End Set
	End Property
	
	''' <summary>
	''' Advances mDset and loads the new row; mRetorno ends as 1 at the end or with no recordset, 0
	''' for a loaded row and 2 for a failed copy.
	''' </summary>
	Public Sub LeProximo()
		' Errors are ignored here, so a MoveNext that fails because the recordset is already past
		' its last row falls through to the EOF test and yields 1.
		On Error Resume Next
		If mDset Is Nothing Then
			mRetorno = 1
			Exit Sub
		End If
		
		mDset.MoveNext()
		If mDset.EOF Then
			mRetorno = 1
			Exit Sub
		End If
		
		' sMoveDados installs its own handler, so errors while copying are reported there rather
		' than ignored by the Resume Next above.
		sMoveDados()
	End Sub
	
	
	Private Sub Class_Initialize_VB6()
	End Sub
	
	''' <summary>
	''' Only drops the references to mDset and mCnx without calling Close on either, so the
	''' connection stays with the caller that supplied it.
	''' </summary>
	Private Sub Class_Terminate_VB6()
		On Error Resume Next
		mDset = Nothing
		mCnx = Nothing
	End Sub
	''' <summary>
	''' mTipoBanco starts at -1 so BuscaChave refuses until BDClasse is set, and the text fields
	''' start as "", so a lookup before those properties are set searches for empty text in each of
	''' them.
	''' </summary>
	Public Sub New()
		MyBase.New()
		mChaveExiste = False
		mBuscaChave = False
		mCnx = Nothing
		mDset = Nothing
		mTipoBanco = -1
		
		'Inicialização dos atributos
		mCodEmpresa = ""
		mCodRelatorio = ""
		mCodLotacao = ""
		mNomeColaborador = ""
		mCodCargo = ""
		mUltimaSituacao = ""
		mCampoAux = ""
		
		mvarTpFolha = ""
		
		mvarLotacIni = ""
		
		mvarLotacFim = ""
		
		Class_Initialize_VB6()
	End Sub
	''' <summary>
	''' Releases the object's references through Class_Terminate_VB6, leaving the supplied
	''' connection to its owner.
	''' </summary>
	Public Sub Dispose() Implements IDisposable.Dispose
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		Class_Terminate_VB6()
	End Sub
End Class
