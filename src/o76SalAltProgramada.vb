' Keeps scheduled salary and job changes in table CES_SALARIO_ALTPROG, keyed by person, competence
' and service code, and later applies the pending ones to the salary history. A caller fills the
' properties, gives a connection through BDConexao and a database class through BDClasse, then
' calls Salva, Exclui or LimpaProgramacao, or calls MontaSet and then LeProximo to walk stored
' rows back into the same properties. ProcessaAlteracoes reads the pending rows of one competence
' for one company and passes each to a CRHistoricoSalarial instance. It then audits the change,
' flags the row as executed and records progress and a text summary. Outcomes are reported through
' Retorno rather than raised, and each SQL text is rewritten by CR77Lib.oSQL before it runs.
Option Strict Off
Option Explicit On

Imports ADODB
Imports System.Reflection
Imports VBLibrary

Friend Class o76SalAltProgramada
	Implements System.IDisposable
	
	
	''' <summary>
	''' Created for each ProcessaAlteracoes run and released in its cleanup; it receives one row's
	''' values before each CR_AtualizaCargoSalario call.
	''' </summary>
	Private oHstSal As CRHstSal80.CRHistoricoSalarial
	''' <summary>
	''' Collects the text summary during ProcessaAlteracoes. The cleanup of that method does not
	''' release it; only Class_Terminate_VB6 does.
	''' </summary>
	Private oResumo As CRResMgr80.CRGerenciadorResumos
	Private oProgresso As CRProg80.CRProgresso
	
	''' <summary>
	''' Connection that every statement runs through; the methods that check it fail with code 1002
	''' when it is Nothing.
	''' </summary>
	Private mCnx As ADODB.Connection
	''' <summary>
	''' Cursor opened by MontaSet and advanced by LeProximo; sMoveDados copies its current row into
	''' the m fields.
	''' </summary>
	Private mDset As ADODB.Recordset
	''' <summary>
	''' Status exposed through Retorno, holding crOK, crFalha or crAvisoSemDados as left by the last
	''' method that set it.
	''' </summary>
	Private mRetorno As Short
	''' <summary>
	''' True makes MontaSet load every row of the person; False limits it to the one row matching
	''' competence and service code. Assigning BDConexao sets it to True.
	''' </summary>
	Private mTotalSet As Boolean
	Private mOrdemSet As Short
	''' <summary>
	''' Set to -1 by New; MontaSet, ProcessaAlteracoes and CalcNroRegs refuse to run until BDClasse
	''' changes it.
	''' </summary>
	Private mTipoBanco As Short
	
	'Variáveis locais para guardar os valores de propriedades
	Private mCodPessoa As Integer
	''' <summary>
	''' Held as a six-digit year-month number such as 202403: ProcessaAlteracoes reads the last two
	''' digits as the month and the first four as the year.
	''' </summary>
	Private mCompetencia As Integer
	''' <summary>
	''' Kind of change, matched against crEnumAlteracao in ProcessaAlteracoes, and part of the row
	''' key together with person and competence.
	''' </summary>
	Private mCodServico As Short
	Private mCodEmpresa As String
	Private mCodCargoAtual As String
	Private mCodGrupoAtual As String
	Private mCodClasseAtual As String
	Private mCodTabelaAtual As String
	''' <summary>
	''' Typed Object so it can hold either the database date or the empty string that sMoveDados
	''' stores when the column is null.
	''' </summary>
	Private mDataVigenciaAtual As Object
	Private mNroNivelAtual As Short
	Private mCodCargoProposto As String
	Private mCodGrupoProposto As String
	Private mCodClasseProposta As String
	Private mCodTabelaProposta As String
	Private mDataVigenciaProposta As Object
	Private mNroNivelProposto As Short
	Private mSalarioAtual As Double
	Private mSalarioProposto As Double
	''' <summary>
	''' 0 makes PercOuValorReajuste a multiplier of the current salary; any other value makes it an
	''' amount added to it, as computed in ProcessaAlteracoes.
	''' </summary>
	Private mFormaDoReajuste As Short
	Private mPercOuValorReajuste As Double
	Private mCodMotivo As String
	''' <summary>
	''' Pending rows carry 0; sMarcaExecutado writes 1 once the change has been applied.
	''' </summary>
	Private mExecutado As Short
	
	
	Public Property CodPessoa() As Integer
		Get
			CodPessoa = mCodPessoa
		End Get
		Set(ByVal Value As Integer)
			mCodPessoa = Value
		End Set
	End Property
	
	
	Public Property Competencia() As Integer
		Get
			Competencia = mCompetencia
		End Get
		Set(ByVal Value As Integer)
			mCompetencia = Value
		End Set
	End Property
	
	
	Public Property CodServico() As Short
		Get
			CodServico = mCodServico
		End Get
		Set(ByVal Value As Short)
			mCodServico = Value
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
	
	
	Public Property CodCargoAtual() As String
		Get
			CodCargoAtual = mCodCargoAtual
		End Get
		Set(ByVal Value As String)
			mCodCargoAtual = Value
		End Set
	End Property
	
	
	Public Property CodGrupoAtual() As String
		Get
			CodGrupoAtual = mCodGrupoAtual
		End Get
		Set(ByVal Value As String)
			mCodGrupoAtual = Value
		End Set
	End Property
	
	
	Public Property CodClasseAtual() As String
		Get
			CodClasseAtual = mCodClasseAtual
		End Get
		Set(ByVal Value As String)
			mCodClasseAtual = Value
		End Set
	End Property
	
	
	Public Property CodTabelaAtual() As String
		Get
			CodTabelaAtual = mCodTabelaAtual
		End Get
		Set(ByVal Value As String)
			mCodTabelaAtual = Value
		End Set
	End Property
	
	
	''' <summary>
	''' Sets Executado to 1 for the row keyed by the given person plus the current mCompetencia and
	''' mCodServico. ProcessaAlteracoes must therefore load mCodServico from the row before calling
	''' it. A translation failure or runtime error is shown and leaves crFalha in mRetorno, but the
	''' caller's loop goes on.
	''' </summary>
	Private Sub sMarcaExecutado(ByVal pCodPessoa As Integer)
		
		Dim sSQL As String
		Dim oSql As CRSql80.CRSql
		
        On Error GoTo TrataErro


        ' Tokens are marked by type: % before integers, $[ ] around strings, @ before dates and #
        ' before doubles; CR_Traduz turns the text into the statement read from CR_SQLGerado.
        sSQL = "UPDATE CES_SALARIO_ALTPROG"
		sSQL = sSQL & " SET Executado=%1"
		sSQL = sSQL & " WHERE CodPessoa = %" & CStr(pCodPessoa)
		sSQL = sSQL & " AND Competencia = %" & CStr(mCompetencia)
		sSQL = sSQL & " AND CodServico = %" & CStr(mCodServico)

		oSql = CR77Lib.oSQL
		
		' When translation fails nothing is executed; the message and the generated text are shown
		' together under code 1019.
		If oSql.CR_Traduz(sSQL, False) Then
			mCnx.Execute(oSql.CR_SQLGerado, Missing.Value, ADODB.ExecuteOptionEnum.adOptionUnspecified)
		Else
			CR77Lib.oErr.CR_ExibeErros(1019, oSql.CR_MsgErro & vbNewLine & oSql.CR_SQLGerado, 16, "Método: MarcaExecutado", 0)
			mRetorno = CRErroRetorno.crFalha
			Exit Sub
		End If
		
		oSql = Nothing
		
		mRetorno = CRErroRetorno.crOK
		
		Exit Sub
		
TrataErro: 
		CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Método: MarcaExecutado", 0)
		mRetorno = CRErroRetorno.crFalha
		
	End Sub
	
	
	''' <summary>
	''' Maps to mDataVigenciaAtual and may return an empty string after a null column was loaded.
	''' </summary>
	Public Property VigTabelaAtual() As Object
		Get
			VigTabelaAtual = mDataVigenciaAtual
		End Get
		Set(ByVal Value As Object)
			mDataVigenciaAtual = Value
		End Set
	End Property
	
	
	Public Property NroNivelAtual() As Short
		Get
			NroNivelAtual = mNroNivelAtual
		End Get
		Set(ByVal Value As Short)
			mNroNivelAtual = Value
		End Set
	End Property
	
	
	Public Property CodCargoProposto() As String
		Get
			CodCargoProposto = mCodCargoProposto
		End Get
		Set(ByVal Value As String)
			mCodCargoProposto = Value
		End Set
	End Property
	
	
	Public Property CodGrupoProposto() As String
		Get
			CodGrupoProposto = mCodGrupoProposto
		End Get
		Set(ByVal Value As String)
			mCodGrupoProposto = Value
		End Set
	End Property
	
	
	Public Property CodClasseProposta() As String
		Get
			CodClasseProposta = mCodClasseProposta
		End Get
		Set(ByVal Value As String)
			mCodClasseProposta = Value
		End Set
	End Property
	
	
	Public Property CodTabelaProposta() As String
		Get
			CodTabelaProposta = mCodTabelaProposta
		End Get
		Set(ByVal Value As String)
			mCodTabelaProposta = Value
		End Set
	End Property
	
	
	Public Property VigTabelaProposta() As Object
		Get
			VigTabelaProposta = mDataVigenciaProposta
		End Get
		Set(ByVal Value As Object)
			mDataVigenciaProposta = Value
		End Set
	End Property
	
	
	Public Property NroNivelProposto() As Short
		Get
			NroNivelProposto = mNroNivelProposto
		End Get
		Set(ByVal Value As Short)
			mNroNivelProposto = Value
		End Set
	End Property
	
	
	Public Property SalarioAtual() As Double
		Get
			SalarioAtual = mSalarioAtual
		End Get
		Set(ByVal Value As Double)
			mSalarioAtual = Value
		End Set
	End Property
	
	
	Public Property SalarioProposto() As Double
		Get
			SalarioProposto = mSalarioProposto
		End Get
		Set(ByVal Value As Double)
			mSalarioProposto = Value
		End Set
	End Property
	
	
	Public Property FormaDoReajuste() As Short
		Get
			FormaDoReajuste = mFormaDoReajuste
		End Get
		Set(ByVal Value As Short)
			mFormaDoReajuste = Value
		End Set
	End Property
	
	
	Public Property PercOuValorReajuste() As Double
		Get
			PercOuValorReajuste = mPercOuValorReajuste
		End Get
		Set(ByVal Value As Double)
			mPercOuValorReajuste = Value
		End Set
	End Property
	
	
	Public Property CodMotivo() As String
		Get
			CodMotivo = mCodMotivo
		End Get
		Set(ByVal Value As String)
			mCodMotivo = Value
		End Set
	End Property
	
	
	''' <summary>
	''' Salva writes this value as given, so a row saved with 1 is never picked up by
	''' ProcessaAlteracoes, which reads only rows with 0.
	''' </summary>
	Public Property Executado() As Short
		Get
			Executado = mExecutado
		End Get
		Set(ByVal Value As Short)
			mExecutado = Value
		End Set
	End Property
	
	
	''' <summary>
	''' Assigning a connection also sets mTotalSet to True, so a caller who wants the single-row
	''' form of MontaSet must set TotalSet to False after this.
	''' </summary>
	Public Property BDConexao() As ADODB.Connection
		Get
			BDConexao = mCnx
		End Get
		Set(ByVal Value As ADODB.Connection)
			mCnx = Value
			mTotalSet = True
		End Set
	End Property
	
	
	''' <summary>
	''' Status of the last operation that set it; CalcNroRegs never changes it.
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
	''' Passed to the history object as CR_iBDClasse; any value other than -1 unlocks the methods
	''' that check it.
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
	''' Applies the pending changes of competence mCompetencia for company mCodEmpresa, ordered by
	''' person and then service code. It first counts pending rows to size the progress step and
	''' prepares the history, summary and progress objects. For each joined row it fills the history
	''' object, calls CR_AtualizaCargoSalario, audits the change and marks the row executed. A
	''' failed history write or any runtime error stops the loop and records the failure in the
	''' summary; the cleanup then closes progress and shows the summary if one was started.
	''' </summary>
	Public Sub ProcessaAlteracoes()
		
		Dim sSQL As String
		Dim oDs As ADODB.Recordset
		Dim dPercProgr As Double
		Dim oSql As CRSql80.CRSql
		
		Dim iCont As Integer
		Dim dNovoSalario As Double
		Dim dVariacao As Double
		Dim bHistAlterou As Boolean
		
		Dim iMatricula As Integer
		
		Dim sAudit As String

        On Error GoTo TrataErro

        sSQL = ""
        sAudit = ""
		
		' Code 1002 is shown when there is no connection and code 1020 while BDClasse is unset;
		' both exit before any object is created.
		If mCnx Is Nothing Then
			CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: ProcessaAlterações", 1)
			mRetorno = CRErroRetorno.crFalha
			Exit Sub
		End If
		
		If mTipoBanco = - 1 Then
			CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: ProcessaAlterações", 1)
			mRetorno = CRErroRetorno.crFalha
			Exit Sub
		End If
		
		' bHistAlterou becomes True only once the summary exists, so the cleanup never shows a
		' summary that was not built. iMatricula stays -1 until a row is read, which keeps the
		' error handler from reading oDs fields too early.
		bHistAlterou = False
		iMatricula = -1
		
        ' Counts pending rows of the competence without the join or the company filter of the main
        ' query; the number only sizes the progress step and the empty-run check.
        sSQL = "SELECT COUNT(CodPessoa) AS C"
        sSQL = sSQL & " FROM CES_SALARIO_ALTPROG"
        sSQL = sSQL & " WHERE Competencia = %" & CStr(mCompetencia)
        sSQL = sSQL & " AND Executado = %0"
		
		oSql = CR77Lib.oSQL
		If oSql.CR_Traduz(sSQL, False) Then
			oDs = mCnx.Execute(oSql.CR_SQLGerado, Missing.Value, 0)
		Else
			CR77Lib.oErr.CR_ExibeErros(1019, oSql.CR_MsgErro & vbNewLine & oSql.CR_SQLGerado, 16, "Método: ProcessaAlterações", 0)
			mRetorno = CRErroRetorno.crFalha
			GoTo LimpaMemoria
		End If
		
		oSql = Nothing
		
		If oDs.EOF Then
			mRetorno = CRErroRetorno.crAvisoSemDados
			Exit Sub
		End If
		
		' Prefixing 0 turns a null count into "0" and a count of 7 into "07", and CInt accepts
		' both.
		iCont = CInt(0 & oDs.Fields("c").Value)
		If iCont = 0 Then
			mRetorno = CRErroRetorno.crAvisoSemDados
			Exit Sub
		End If
		
		'Prepara histórico salarial
		oHstSal = New CRHstSal80.CRHistoricoSalarial
		With oHstSal
			.CR_iBDConexao = mCnx
			.CR_iBDClasse = mTipoBanco
			If Not (.CR_Inicializa) Then
				mRetorno = CRErroRetorno.crFalha
				GoTo LimpaMemoria
			End If
		End With
		
		'Prepara resumo
		oResumo = New CRResMgr80.CRGerenciadorResumos
		With oResumo
			.CR_DirTemp = HSIS.DiretorioTemp
			.CR_Formato = 0
			.CR_NomeArquivo = "ASP"
			.CR_NroEstacao = HSIS.NroEstacao
			.CR_Titulo = "Resumo das Alterações Salariais"
			.CR_GravaTexto("** Alterações Salariais Programadas")
			' The format ####\/0# shows competence 202403 as 2024/03.
			.CR_GravaTexto("** Processamento para a Competencia " & VB6Methods.Format6(mCompetencia, "####\/0#", 0, 0))
			.CR_GravaTexto("** ")
		End With
		
		bHistAlterou = True
		
		'Prepara progresso
		oProgresso = New CRProg80.CRProgresso
		With oProgresso
			.CR_iAtivaGlobal = False
			.CR_iPermiteInterromper = False
			.CR_iTituloJanela = "Alterações Salariais Programadas"
			.CR_iTituloProcesso = "Processando..."
		End With
		' Each processed row advances the bar by this share: with 4 pending rows the step is 25,
		' so the bar reads 25, 50, 75 and 100. After this, iCont is reused to count processed
		' rows.
		dPercProgr = 100 / iCont
		iCont = 0
		
        ' Joins each scheduled row to MATRICULA_EXTERNA and PESSOA_FIS_FUNC so it carries the
        ' external registration, branch, current salary pffValorSalario and register number. Only
        ' rows of company mCodEmpresa are read.
        sSQL = "SELECT A.*,M.*, P.pffValorSalario, P.pffNroRegistro "
        sSQL = sSQL & " FROM CES_SALARIO_ALTPROG A, MATRICULA_EXTERNA M, PESSOA_FIS_FUNC P"
        sSQL = sSQL & " WHERE A.CodPessoa=M.mteCodPessoa"
        sSQL = sSQL & " AND A.CodPessoa=P.pffCodPessoa"
        sSQL = sSQL & " AND A.Competencia = %" & CStr(mCompetencia)
        sSQL = sSQL & " AND A.Executado = %0"
        sSQL = sSQL & " AND M.mteCodEmpresa=$[" & mCodEmpresa & "]"
        sSQL = sSQL & " ORDER BY A.CodPessoa, A.CodServico"

		oSql = CR77Lib.oSQL
		If oSql.CR_Traduz(sSQL, False) Then
			oDs = mCnx.Execute(oSql.CR_SQLGerado, Missing.Value, 0)
		Else
			CR77Lib.oErr.CR_ExibeErros(1019, oSql.CR_MsgErro & vbNewLine & oSql.CR_SQLGerado, 16, "Método: ProcessaAlterações", 0)
			mRetorno = CRErroRetorno.crFalha
			GoTo LimpaMemoria
		End If
		
		oSql = Nothing

        Do While Not oDs.EOF

            ' Kept outside the With block so the error handler can name the registration that was
            ' being processed.
            iMatricula = oDs.Fields("mteNroMatrExterno").Value

            ' For service codes below 3, a proposed salary below the current one is not applied.
            ' The row is only logged, is not marked executed and stays pending for a later run.
            If oDs.Fields("CodServico").Value < 3 AndAlso oDs.Fields("SalarioProposto").Value < oDs.Fields("pffValorSalario").Value Then   ' Em teoria não deve ser inferior... se for programado o seja, desconsidera!
                oResumo.CR_GravaTexto("** Matrícula: (" & CStr(iMatricula) & ") - Salário Proposto menor que a atual! Alteração não executada.")
            Else

                With oHstSal
                    .CR_aCodEmpresa = HSIS.CodEmpresa
                    .CR_aCodMotivo = CStr(oDs.Fields("CodMotivo").Value)
                    .CR_aCodPessoa = CInt(oDs.Fields("CodPessoa").Value)
                    ' Builds a day-first date string: competence 202403 gives 01/03/2024, the
                    ' first day of that month.
                    .CR_aDataAlteracao = "01/" & Right(CStr(oDs.Fields("Competencia").Value), 2) & "/" & Left(CStr(oDs.Fields("Competencia").Value), 4)
                    .CR_aNroMatricula = CInt(oDs.Fields("mteNroMatrExterno").Value)
                    .CR_aNroFilial = CShort(oDs.Fields("mteNroFilial").Value)
                    .CR_aNroRegistro = CInt(oDs.Fields("pffNroRegistro").Value)

                    ' A zero current salary would divide by zero, so the variation is set to 0.
                    ' Otherwise a current salary of 2000 and a proposed one of 2200 give
                    ' 2200*100/2000-100 = 10.00.
                    If oDs.Fields("pffValorSalario").Value = 0 Then
                        dVariacao = 0
                    Else
                        dVariacao = VB6Methods.Format6((((oDs.Fields("SalarioProposto").Value * 100) / oDs.Fields("pffValorSalario").Value) - 100), "#,##0.00", 0, 0)
                    End If
                    .CR_aVariacaoPercentual = dVariacao

                    ' Overwritten with each row's code, both to choose the branch below and
                    ' because sMarcaExecutado builds its WHERE clause from it.
                    mCodServico = CShort(oDs.Fields("CodServico").Value)

                    Select Case mCodServico
                        ' For a full change, cargo, group, class, table, validity date, level and
                        ' salary all come from the proposed columns; concatenating with "" turns
                        ' nulls into empty strings.
                        Case CRHstSal80.crEnumAlteracao.crCargoSalario
                            .CR_aCodEmpresaCargo = P_EmpCargo
                            .CR_aHSCodCargo = "" & oDs.Fields("CodCargoProposto").Value
                            .CR_aHSCodGrupo = "" & oDs.Fields("CodGrupoProposto").Value
                            .CR_aHSCodClasse = "" & oDs.Fields("CodClasseProposta").Value
                            .CR_aHSCodTabela = "" & oDs.Fields("CodTabelaProposta").Value
                            .CR_aHSDataVigencia = "" & oDs.Fields("DataVigenciaProposta").Value
                            .CR_aHSDenominacao = oModObj.CR_f76GetNomeCargo(P_EmpCargo, CStr(oDs.Fields("CodCargoProposto").Value)) & ""
                            .CR_aHSNroNivel = CShort(oDs.Fields("NroNivelProposto").Value)
                            .CR_aHSValorSalario = CDbl(oDs.Fields("SalarioProposto").Value)

                        ' Keeps the current cargo, group, class, table and validity date, but
                        ' takes the level and salary from the proposed columns.
                        Case CRHstSal80.crEnumAlteracao.crCargo
                            .CR_aCodEmpresaCargo = P_EmpCargo
                            .CR_aHSCodCargo = CStr(oDs.Fields("CodCargoAtual").Value)
                            .CR_aHSCodGrupo = CStr(oDs.Fields("CodGrupoAtual").Value)
                            .CR_aHSCodClasse = CStr(oDs.Fields("CodClasseAtual").Value)
                            .CR_aHSCodTabela = CStr(oDs.Fields("CodTabelaAtual").Value)
                            .CR_aHSDataVigencia = oDs.Fields("DataVigenciaAtual").Value
                            .CR_aHSDenominacao = oModObj.CR_f76GetNomeCargo(P_EmpCargo, CStr(oDs.Fields("CodCargoAtual").Value))
                            .CR_aHSNroNivel = CShort(oDs.Fields("NroNivelProposto").Value)
                            .CR_aHSValorSalario = CDbl(oDs.Fields("SalarioProposto").Value)

                        ' These changes keep the current cargo, clear the table structure and set
                        ' level 0. The two cases differ only in how the new salary is obtained.
                        Case CRHstSal80.crEnumAlteracao.crSalario, CRHstSal80.crEnumAlteracao.crPercentual
                            .CR_aCodEmpresaCargo = P_EmpCargo
                            .CR_aHSCodCargo = CStr(oDs.Fields("CodCargoAtual").Value)
                            .CR_aHSCodGrupo = ""
                            .CR_aHSCodClasse = ""
                            .CR_aHSCodTabela = ""
                            .CR_aHSDataVigencia = ""
                            .CR_aHSDenominacao = oModObj.CR_f76GetNomeCargo(P_EmpCargo, CStr(oDs.Fields("CodCargoAtual").Value))
                            .CR_aHSNroNivel = 0
                            If mCodServico = CRHstSal80.crEnumAlteracao.crSalario Then
                                .CR_aHSValorSalario = CDbl(oDs.Fields("SalarioProposto").Value)
                            Else
                                ' FormaDoReajuste 0 treats the stored value as a multiplier: 2000
                                ' with 1.05 gives 2100.00 and a variation of (1.05-1)*100 = 5.00.
                                ' Any other form adds it as an amount: 2000 plus 150 gives 2150.00
                                ' and 2150*100/2000-100 = 7.50.
                                If oDs.Fields("FormaDoReajuste").Value = 0 Then
                                    dNovoSalario = VB6Methods.Format6(oDs.Fields("pffValorSalario").Value * oDs.Fields("PercOuValorReajuste").Value, "#,##0.00", 0, 0)
                                    dVariacao = VB6Methods.Format6(((oDs.Fields("PercOuValorReajuste").Value - 1) * 100), "#,##0.00", 0, 0)
                                Else
                                    dNovoSalario = VB6Methods.Format6(oDs.Fields("pffValorSalario").Value + oDs.Fields("PercOuValorReajuste").Value, "#,##0.00", 0, 0)
                                    If oDs.Fields("pffValorSalario").Value = 0 Then
                                        dVariacao = 0
                                    Else
                                        dVariacao = VB6Methods.Format6(((dNovoSalario * 100) / oDs.Fields("pffValorSalario").Value) - 100, "#,##0.00", 0, 0)
                                    End If
                                End If
                                ' Replaces the variation set before the Select, because here it
                                ' comes from the reajuste value and not from SalarioProposto.
                                .CR_aVariacaoPercentual = dVariacao
                                .CR_aHSValorSalario = dNovoSalario
                            End If
                    End Select

                    ' A failed history write ends the whole run, leaving this row and all later
                    ' rows pending, while rows already handled keep their executed flag.
                    If Not (oHstSal.CR_AtualizaCargoSalario) Then
                        oResumo.CR_GravaTexto("** Matrícula: (" & CStr(iMatricula) & ") - Erro na gravação do Histórico Salarial!")
                        mRetorno = CRErroRetorno.crFalha
                        GoTo LimpaMemoria
                    Else
                        ' The audit text carries the competence as yyyy/mm, the registration, the
                        ' cargo code and name, and the new salary; the $$ prefix is part of the
                        ' text given to CR_Registra.
                        sAudit = "Alterações de Cargo/Salário Programadas Competência: " & VB6Methods.Format6(mCompetencia, "####/##", 0, 0)
                        sAudit = sAudit & " Matr.: " & CStr(oHstSal.CR_aNroMatricula) & "  Cargo/Salário: "
                        sAudit = sAudit & oHstSal.CR_aHSCodCargo & "-" & oHstSal.CR_aHSDenominacao & "/" & VB6Methods.Format6(oHstSal.CR_aHSValorSalario, "#,##0.00", 0, 0)
                        CR77Lib.oAudit.CR_Registra("$$" & sAudit)
                    End If
                End With

                ' Runs only after the history write succeeded, so a row is flagged executed only
                ' when its change was recorded.
                sMarcaExecutado(CInt(oDs.Fields("CodPessoa").Value))
            End If

            iCont = iCont + 1
            oProgresso.CR_SetProgresso("", dPercProgr * iCont)

            oDs.MoveNext()
            VB6Methods.DoEvents6()

        Loop

        ' Reached only when the loop ends normally; the GoTo exits jump straight to LimpaMemoria
        ' and skip this line.
        oResumo.CR_GravaTexto("*** Processo concluído! ***")
		
' Shared cleanup for the normal end, the GoTo exits and the error handler: it closes the progress
' window and releases the history object, while oResumo is kept until termination.
LimpaMemoria: 
		If Not oProgresso Is Nothing Then
			oProgresso.CR_Termina()
		End If
		oProgresso = Nothing
		oHstSal = Nothing
		
		' On success Retorno is not set here, so it keeps the value left by the last
		' sMarcaExecutado call, or its earlier value if no row was marked.
		If bHistAlterou = True Then
			oResumo.CR_ExibeResumo(True)
		End If
		Exit Sub
		
' A runtime error is shown and written into the summary, with the registration when a row had been
' read. It is then turned into crFalha before resuming at the cleanup, which shows the summary.
TrataErro: 
		CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Método: ProcessaAlterações", 0)
		If Not oResumo Is Nothing Then
			oResumo.CR_GravaTexto("** Erro durante processamento: " & CStr(Err().Number) & "-" & Err().Description)
			If iMatricula > 0 Then
				oResumo.CR_GravaTexto("** Matrícula: (" & oDs.Fields("mteNroMatrExterno").Value & ")")
			End If
			oResumo.CR_GravaTexto("*** Processo encerrado com erros! ***")
		End If
		mRetorno = CRErroRetorno.crFalha
		Resume LimpaMemoria
	End Sub
	
	
	''' <summary>
	''' Opens mDset for person mCodPessoa and copies the first row into the properties. With
	''' mTotalSet True it returns every row of the person, newest competence first and then by
	''' service code. With False it returns only the row matching mCompetencia and mCodServico. An
	''' empty result gives crAvisoSemDados and leaves the properties unchanged.
	''' </summary>
	Public Sub MontaSet()
		
		Dim sSQL As String
		Dim oSql As CRSql80.CRSql
		
        On Error GoTo TrataErro

        sSQL = ""

		If mCnx Is Nothing Then
			CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
			mRetorno = CRErroRetorno.crFalha
			Exit Sub
		End If
		
		If mTipoBanco = - 1 Then
			CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: MontaSet", 1)
			mRetorno = CRErroRetorno.crFalha
			Exit Sub
		End If
		
		' The previous cursor is dropped before the new query replaces it, so LeProximo always
		' walks the latest result.
		mDset = Nothing
		mDset = New ADODB.Recordset
		
		sSQL = "SELECT * FROM CES_SALARIO_ALTPROG"
		
		sSQL = sSQL & " WHERE CodPessoa = %" & CStr(mCodPessoa)
		If mTotalSet = False Then
			sSQL = sSQL & " AND Competencia = %" & CStr(mCompetencia)
            sSQL = sSQL & " AND CodServico = %" & CStr(mCodServico)
        Else
            sSQL = sSQL & " ORDER BY Competencia DESC, CodServico ASC"
        End If

		oSql = CR77Lib.oSQL
		
		If oSql.CR_Traduz(sSQL, False) Then
			mDset = mCnx.Execute(oSql.CR_SQLGerado, Missing.Value, 0)
		Else
			CR77Lib.oErr.CR_ExibeErros(1019, oSql.CR_MsgErro & vbNewLine & oSql.CR_SQLGerado, 16, "Método: MontaSet", 0)
			mRetorno = CRErroRetorno.crFalha
			Exit Sub
		End If
		
		oSql = Nothing
		
		If mDset.EOF Then
			mRetorno = CRErroRetorno.crAvisoSemDados
			Exit Sub
		End If
		
		' Reached only with a row present; sMoveDados then sets Retorno to crOK or crFalha.
		sMoveDados()
		
		Exit Sub
		
TrataErro: 
		CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Método: MontaSet", 0)
		mRetorno = CRErroRetorno.crFalha
		
	End Sub
	
	
	''' <summary>
	''' Deletes every row of person mCodPessoa that is flagged as executed, whatever its competence
	''' or service, and leaves pending rows in place.
	''' </summary>
	Public Sub LimpaProgramacao()

        Dim sSQL As String
        Dim oSql As CRSql80.CRSql

        On Error GoTo TrataErro

		sSQL = "DELETE FROM CES_SALARIO_ALTPROG"
		sSQL = sSQL & " WHERE CodPessoa = %" & CStr(mCodPessoa)
        sSQL = sSQL & " AND Executado = %" & CStr(1)
		
		oSql = CR77Lib.oSQL
		If oSql.CR_Traduz(sSQL, False) Then
			mCnx.Execute(oSql.CR_SQLGerado, Missing.Value, ADODB.ExecuteOptionEnum.adOptionUnspecified)
		Else
			CR77Lib.oErr.CR_ExibeErros(1019, oSql.CR_MsgErro & vbNewLine & oSql.CR_SQLGerado, 16, "Método: LimpaProgramacao", 0)
			mRetorno = CRErroRetorno.crFalha
			Exit Sub
		End If
		
		oSql = Nothing
		
		mRetorno = CRErroRetorno.crOK
		
		Exit Sub
		
TrataErro: 
		CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Método: LimpaProgramacao", 0)
		mRetorno = CRErroRetorno.crFalha
		
	End Sub
	
	
	''' <summary>
	''' Writes the current properties as the row keyed by person, competence and service code, by
	''' deleting any row with that key and then inserting a new one. Retorno starts as crFalha and
	''' becomes crOK only after both statements have run. A translation failure in either step exits
	''' with crFalha still set.
	''' </summary>
	Public Sub Salva()
		
		Dim sSQL As String
        Dim oSql As CRSql80.CRSql
		
        On Error GoTo TrataErro

		mRetorno = CRErroRetorno.crFalha
		'------------------------------------------------------------------------------------
		' DELETA VERSÃO ANTIGA DA ALTERAÇÃO
		'------------------------------------------------------------------------------------
		sSQL = "DELETE FROM CES_SALARIO_ALTPROG"
		sSQL = sSQL & " WHERE CodPessoa = %" & CStr(mCodPessoa)
		sSQL = sSQL & " AND Competencia = %" & CStr(mCompetencia)
		sSQL = sSQL & " AND CodServico = %" & CStr(mCodServico)
		
		oSql = CR77Lib.oSQL
		If oSql.CR_Traduz(sSQL, False) Then
			mCnx.Execute(oSql.CR_SQLGerado, Missing.Value, ADODB.ExecuteOptionEnum.adOptionUnspecified)
		Else
			CR77Lib.oErr.CR_ExibeErros(1019, oSql.CR_MsgErro & vbNewLine & oSql.CR_SQLGerado, 16, "Método: Salva", 0)
			Exit Sub
		End If
		
		oSql = Nothing
		'------------------------------------------------------------------------------------
		
		sSQL = "INSERT INTO CES_SALARIO_ALTPROG("
		sSQL = sSQL & "CodPessoa,"
		sSQL = sSQL & "Competencia,"
		sSQL = sSQL & "CodServico,"
		sSQL = sSQL & "CodEmpresa,"
		sSQL = sSQL & "CodCargoAtual,"
		sSQL = sSQL & "CodGrupoAtual,"
		sSQL = sSQL & "CodClasseAtual,"
		sSQL = sSQL & "CodTabelaAtual,"
		sSQL = sSQL & "DataVigenciaAtual,"
		sSQL = sSQL & "NroNivelAtual,"
		sSQL = sSQL & "CodCargoProposto,"
		sSQL = sSQL & "CodGrupoProposto,"
		sSQL = sSQL & "CodClasseProposta,"
		sSQL = sSQL & "CodTabelaProposta,"
		sSQL = sSQL & "DataVigenciaProposta,"
		sSQL = sSQL & "NroNivelProposto,"
		sSQL = sSQL & "SalarioAtual,"
		sSQL = sSQL & "SalarioProposto,"
		sSQL = sSQL & "FormaDoReajuste,"
		sSQL = sSQL & "PercOuValorReajuste,"
		sSQL = sSQL & "CodMotivo,"
		sSQL = sSQL & "Executado)"
		
		sSQL = sSQL & " VALUES ("
		
		' Values follow the column list in the same order, each with the marker of its type. A new
		' column therefore needs both its name above and a matching marker here.
		sSQL = sSQL & "%" & CStr(mCodPessoa) & ","
		sSQL = sSQL & "%" & CStr(mCompetencia) & ","
		sSQL = sSQL & "%" & CStr(mCodServico) & ","
		sSQL = sSQL & "$[" & mCodEmpresa & "],"
		sSQL = sSQL & "$[" & mCodCargoAtual & "],"
		sSQL = sSQL & "$[" & mCodGrupoAtual & "],"
		sSQL = sSQL & "$[" & mCodClasseAtual & "],"
		sSQL = sSQL & "$[" & mCodTabelaAtual & "],"
		' The date fields are Object and hold an empty string after sMoveDados met a null, so that
		' is what gets concatenated in that case.
		sSQL = sSQL & "@" & mDataVigenciaAtual & ","
		sSQL = sSQL & "%" & CStr(mNroNivelAtual) & ","
		
		sSQL = sSQL & "$[" & mCodCargoProposto & "],"
		sSQL = sSQL & "$[" & mCodGrupoProposto & "],"
		sSQL = sSQL & "$[" & mCodClasseProposta & "],"
		sSQL = sSQL & "$[" & mCodTabelaProposta & "],"
		sSQL = sSQL & "@ " & mDataVigenciaProposta & ","
		sSQL = sSQL & "%" & CStr(mNroNivelProposto) & ","
		
		sSQL = sSQL & "#" & mSalarioAtual & ","
		sSQL = sSQL & "#" & mSalarioProposto & ","
		sSQL = sSQL & "%" & CStr(mFormaDoReajuste) & ","
		sSQL = sSQL & "#" & mPercOuValorReajuste & ","
		sSQL = sSQL & "$[" & mCodMotivo & "],"
		sSQL = sSQL & "%" & CStr(mExecutado) & ")"

		oSql = CR77Lib.oSQL
		
		If oSql.CR_Traduz(sSQL, False) Then
			mCnx.Execute(oSql.CR_SQLGerado, Missing.Value, ADODB.ExecuteOptionEnum.adOptionUnspecified)
		Else
			CR77Lib.oErr.CR_ExibeErros(1019, oSql.CR_MsgErro & vbNewLine & oSql.CR_SQLGerado, 16, "Método: Salva", 0)
			Exit Sub
		End If
		
		oSql = Nothing
		
		mRetorno = CRErroRetorno.crOK
		
LimpaMemoria: 
		Exit Sub
		
TrataErro: 
		CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Método: Salva", 0)
		mRetorno = CRErroRetorno.crFalha
		Resume LimpaMemoria
	End Sub
	
	
	''' <summary>
	''' Returns how many rows of mCompetencia still have Executado 0, across all companies. It
	''' returns 0 when BDClasse is unset, when translation fails or on any error, and it never
	''' changes Retorno.
	''' </summary>
	Public Function CalcNroRegs() As Integer
		
		Dim sSQL As String
		Dim oDs As ADODB.Recordset

        On Error GoTo TrataErro

		sSQL = ""
		
		If mTipoBanco = - 1 Then
			CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: CalcNroRegs", 1)
			Exit Function
		End If
		
        sSQL = "SELECT COUNT(CodPessoa) AS C "
        sSQL = sSQL & " FROM CES_SALARIO_ALTPROG"
        sSQL = sSQL & " WHERE Competencia = %" & CStr(mCompetencia)
        sSQL = sSQL & " AND Executado=%0"
		
		Dim oSql As CRSql80.CRSql
		oSql = CR77Lib.oSQL
		If oSql.CR_Traduz(sSQL, False) Then
			oDs = mCnx.Execute(oSql.CR_SQLGerado, Missing.Value, 0)
		Else
			CR77Lib.oErr.CR_ExibeErros(1019, oSql.CR_MsgErro & vbNewLine & oSql.CR_SQLGerado, 16, "Método: CalcNroRegs", 0)
			GoTo LimpaMemoria
		End If
		
		oSql = Nothing
		
		' Uses the same 0 prefix as in ProcessaAlteracoes, so a null count becomes 0.
		CalcNroRegs = CInt(0 & oDs.Fields("c").Value)
		
LimpaMemoria: 
		oDs = Nothing
		
		Exit Function
		
TrataErro: 
		CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Método: CalcNroRegs", 0)
		CalcNroRegs = 0
		Resume LimpaMemoria
	End Function
	
	
	
	''' <summary>
	''' Copies the current mDset row into every m field, replacing nulls with 0 or an empty string
	''' so later SQL building always has a value. The salaries and the reajuste value pass through
	''' CR_fFormataValor. It sets crOK at the end, or crAvisoSemDados when there is no cursor or no
	''' current row.
	''' </summary>
	Private Sub sMoveDados()
		
        On Error GoTo TrataErro

		
		If mDset Is Nothing Then
			mRetorno = CRErroRetorno.crAvisoSemDados
			Exit Sub
		End If
		
		If mDset.EOF Then
			mRetorno = CRErroRetorno.crAvisoSemDados
			Exit Sub
		End If
		
		If IsDBNull(mDset.Fields("CodPessoa").Value) Then
			mCodPessoa = 0
		Else
			mCodPessoa = mDset.Fields("CodPessoa").Value
		End If
		If IsDBNull(mDset.Fields("Competencia").Value) Then
			mCompetencia = 0
		Else
			mCompetencia = mDset.Fields("Competencia").Value
		End If
		If IsDBNull(mDset.Fields("CodServico").Value) Then
			mCodServico = 0
		Else
			mCodServico = mDset.Fields("CodServico").Value
		End If
		If IsDBNull(mDset.Fields("CodEmpresa").Value) Then
			mCodEmpresa = ""
		Else
			mCodEmpresa = mDset.Fields("CodEmpresa").Value
		End If
		If IsDBNull(mDset.Fields("CodCargoAtual").Value) Then
			mCodCargoAtual = ""
		Else
			mCodCargoAtual = mDset.Fields("CodCargoAtual").Value
		End If
		If IsDBNull(mDset.Fields("CodGrupoAtual").Value) Then
			mCodGrupoAtual = ""
		Else
			mCodGrupoAtual = mDset.Fields("CodGrupoAtual").Value
		End If
		If IsDBNull(mDset.Fields("CodClasseAtual").Value) Then
			mCodClasseAtual = ""
		Else
			mCodClasseAtual = mDset.Fields("CodClasseAtual").Value
		End If
		If IsDBNull(mDset.Fields("CodTabelaAtual").Value) Then
			mCodTabelaAtual = ""
		Else
			mCodTabelaAtual = mDset.Fields("CodTabelaAtual").Value
		End If
		' A null date becomes an empty string, which is why the date fields are typed Object.
		If IsDBNull(mDset.Fields("DataVigenciaAtual").Value) Then
			mDataVigenciaAtual = ""
		Else
			mDataVigenciaAtual = mDset.Fields("DataVigenciaAtual").Value
		End If
		If IsDBNull(mDset.Fields("NroNivelAtual").Value) Then
			mNroNivelAtual = 0
		Else
			mNroNivelAtual = mDset.Fields("NroNivelAtual").Value
		End If
		If IsDBNull(mDset.Fields("CodCargoProposto").Value) Then
			mCodCargoProposto = ""
		Else
			mCodCargoProposto = mDset.Fields("CodCargoProposto").Value
		End If
		If IsDBNull(mDset.Fields("CodGrupoProposto").Value) Then
			mCodGrupoProposto = ""
		Else
			mCodGrupoProposto = mDset.Fields("CodGrupoProposto").Value
		End If
		If IsDBNull(mDset.Fields("CodClasseProposta").Value) Then
			mCodClasseProposta = ""
		Else
			mCodClasseProposta = mDset.Fields("CodClasseProposta").Value
		End If
		If IsDBNull(mDset.Fields("CodTabelaProposta").Value) Then
			mCodTabelaProposta = ""
		Else
			mCodTabelaProposta = mDset.Fields("CodTabelaProposta").Value
		End If
		If IsDBNull(mDset.Fields("DataVigenciaProposta").Value) Then
			mDataVigenciaProposta = ""
		Else
			mDataVigenciaProposta = mDset.Fields("DataVigenciaProposta").Value
		End If
		If IsDBNull(mDset.Fields("NroNivelProposto").Value) Then
			mNroNivelProposto = 0
		Else
			mNroNivelProposto = mDset.Fields("NroNivelProposto").Value
		End If
		If IsDBNull(mDset.Fields("SalarioAtual").Value) Then
			mSalarioAtual = 0
		Else
			mSalarioAtual = CR77Lib.oLib.CR_fFormataValor(mDset.Fields("SalarioAtual").Value)
		End If
		If IsDBNull(mDset.Fields("SalarioProposto").Value) Then
			mSalarioProposto = 0
		Else
			mSalarioProposto = CR77Lib.oLib.CR_fFormataValor(mDset.Fields("SalarioProposto").Value)
		End If
		If IsDBNull(mDset.Fields("FormaDoReajuste").Value) Then
			mFormaDoReajuste = 0
		Else
			mFormaDoReajuste = mDset.Fields("FormaDoReajuste").Value
		End If
		If IsDBNull(mDset.Fields("PercOuValorReajuste").Value) Then
			mPercOuValorReajuste = 0
		Else
			mPercOuValorReajuste = CR77Lib.oLib.CR_fFormataValor(mDset.Fields("PercOuValorReajuste").Value)
		End If
		If IsDBNull(mDset.Fields("CodMotivo").Value) Then
			mCodMotivo = ""
		Else
			mCodMotivo = mDset.Fields("CodMotivo").Value
		End If
		If IsDBNull(mDset.Fields("Executado").Value) Then
			mExecutado = 0
		Else
			mExecutado = mDset.Fields("Executado").Value
		End If
		
		mRetorno = CRErroRetorno.crOK
		
		Exit Sub
		
TrataErro: 
		CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Método: MoveDados", 0)
		mRetorno = CRErroRetorno.crFalha
		
	End Sub
	
	
	''' <summary>
	''' Deletes the single row matching mCodPessoa, mCompetencia and mCodServico, whether it was
	''' executed or not. Deleting a row that does not exist still yields crOK.
	''' </summary>
	Public Sub Exclui()
		
		Dim sSQL As String
		Dim oSql As CRSql80.CRSql
		
        On Error GoTo TrataErro

		sSQL = "DELETE FROM CES_SALARIO_ALTPROG"
		sSQL = sSQL & " WHERE CodPessoa = %" & CStr(mCodPessoa)
		sSQL = sSQL & " AND Competencia = %" & CStr(mCompetencia)
        sSQL = sSQL & " AND CodServico = %" & CStr(mCodServico)

		oSql = CR77Lib.oSQL
		If oSql.CR_Traduz(sSQL, False) Then
			mCnx.Execute(oSql.CR_SQLGerado, Missing.Value, ADODB.ExecuteOptionEnum.adOptionUnspecified)
		Else
			CR77Lib.oErr.CR_ExibeErros(1019, oSql.CR_MsgErro & vbNewLine & oSql.CR_SQLGerado, 16, "Método: Exclui", 0)
			mRetorno = CRErroRetorno.crFalha
			Exit Sub
		End If
		
		oSql = Nothing
		
		mRetorno = CRErroRetorno.crOK
		
		Exit Sub
		
TrataErro: 
		CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Método: Exclui", 0)
		mRetorno = CRErroRetorno.crFalha
		
	End Sub
	
	
	''' <summary>
	''' Advances mDset and loads the next row into the properties. At the end of the set it reports
	''' crAvisoSemDados, and the properties keep the last row. Errors are ignored under Resume Next,
	''' so Retorno is the only signal.
	''' </summary>
	Public Sub LeProximo()

		On Error Resume Next

		If mDset Is Nothing Then
			mRetorno = CRErroRetorno.crAvisoSemDados
			Exit Sub
		End If
		
		mDset.MoveNext()
		
		If mDset.EOF Then
			mRetorno = CRErroRetorno.crAvisoSemDados
			Exit Sub
		End If
		
		sMoveDados()
		
	End Sub
	
	Private Sub Class_Initialize_VB6()
	End Sub
	
	
	
	''' <summary>
	''' Releases the cursor and the summary object and runs through Dispose; errors during release
	''' are ignored.
	''' </summary>
	Private Sub Class_Terminate_VB6()
		On Error Resume Next
		mDset = Nothing
		oResumo = Nothing
	End Sub
	
	''' <summary>
	''' Leaves the connection empty, marks the database class as unset with -1, and gives every code
	''' and motive property an empty string instead of Nothing.
	''' </summary>
	Public Sub New()
        mCnx = Nothing
        mDset = Nothing
        mTipoBanco = -1

        mCodEmpresa = ""
        mCodCargoAtual = ""
        mCodGrupoAtual = ""
        mCodClasseAtual = ""
        mCodTabelaAtual = ""
        mCodCargoProposto = ""
        mCodGrupoProposto = ""
        mCodClasseProposta = ""
        mCodTabelaProposta = ""
        mCodMotivo = ""

        Class_Initialize_VB6()
    End Sub
    
    Public Sub Dispose() Implements System.IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Calls Class_Terminate_VB6 whatever the value of disposing.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
End Class
