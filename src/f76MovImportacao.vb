' Imports payroll movement entries from a text file, in either fixed-width or semicolon-separated
' layout, validating each line and saving the accepted entries as movement records.
' cmdProcessa_Click reads the file twice: first to count lines for the progress bar, then to hand
' each line to fImportaMov. fImportaMov parses the line into the shared F_REM.F_MOV and TD_RegMov
' structures and the llCodPessoa field, and returns 0, 1 or 2. Accepted lines are copied into
' oMovim and saved, sometimes after the duplicate prompt in fExisteMovimento. When chkInterrompe
' is checked, rejections are written to the oResumo summary along with the lRegTot counters;
' otherwise the first rejection shows a message and stops the run.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary

Partial Friend Class f76MovImportacao
	Inherits VB6Form
        ''' <summary>
        ''' Shared open-file dialog; cmdAbre_Click reads FileName and FileTitle from it after each
        ''' Action call.
        ''' </summary>
        Private oCmDialog As New VBLibrary.VB6CommonDialog
	''' <summary>
	''' Person code resolved by fImportaMov for the current line and read back by cmdProcessa_Click
	''' when it fills oMovim; it only applies to the current line when fImportaMov returned 0.
	''' </summary>
	Private llCodPessoa As Integer
	
	Private lsCdAgrup As String = "" 'Cód. Único de Ident. de Matrícula
    ''' <summary>
    ''' Set to True whenever fImportaMov logs a rejection to the summary; cmdProcessa_Click resets
    ''' it at the start of each run.
    ''' </summary>
    Private FlagErro As Boolean

    ''' <summary>
    ''' One movement object reused for every saved row; Form_Load binds its connection and database
    ''' type, and cmdProcessa_Click reassigns its fields before each Salva call.
    ''' </summary>
    Private oMovim As New Lantalia.o76Movimento
    Private lsUsrPrivInd As String = ""

	''' <summary>
	''' Created anew in each cmdProcessa_Click run with a timestamp-formatted temporary file name,
	''' so each import writes its own summary.
	''' </summary>
	Private oResumo As CRResMgr80.CRGerenciadorResumos
	
	''' <summary>
	''' Character positions of semicolon separators; fImportaMov walks both forward field by field,
	''' so each delimited field lies between iPosA and iPosB.
	''' </summary>
	Private iPosA, iPosB As Short
	
	''' <summary>
	''' One answer flag per rubric code for the duplicate prompt. It is reallocated as 0 to
	''' Short.MaxValue at the start of each run, so answers never carry over between runs.
	''' </summary>
	Private vtRubImp() As Short
	
    'Contadores
	Dim lRegTotArq As Integer 'Qtd de Registros no Arquivo de Entrada
	Dim lRegNroReg As Integer 'Qtd de registros processados
	Dim lRegTotInc As Integer 'Qtd de registros incluidos
	''' <summary>
	''' Incremented only in fImportaMov's logged-rejection branches; a duplicate declined at the
	''' prompt or a row whose save fails is counted in neither this nor lRegTotInc.
	''' </summary>
	Dim lRegTotExc As Integer 'Qtd de registros excluidos

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
		' chkSomaMov_Click has no Handles clause, so the click handler is attached here; without
		' this line the choice would never be written to the registry.
		AddHandler chkSomaMov.Click, AddressOf chkSomaMov_Click
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		opIdentCol = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opIdentCol_000, opIdentCol_001})
		optRefHr = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optRefHr_001, optRefHr_000})
		Me.ObjectIsInitializing = False
	End Sub
	
    ''' <summary>
    ''' Returns True when the entry should be skipped. That happens when duplicate warnings are
    ''' enabled, a MOVIMENTO row already exists for the same person, competence, secondary folha
    ''' type and rubric, vtRubImp has not silenced this rubric, and the user did not answer Yes. It
    ''' returns False otherwise, including when the option is off or an error is raised before any
    ''' prompt, and the caller then saves the entry. The user's second answer is stored in vtRubImp.
    ''' </summary>
    Public Function fExisteMovimento(ByVal pCodPessoa As Integer, ByVal pCodFolha As String, ByRef pCompet As Integer, ByRef pCodRubrica As Short) As Boolean

        Dim lsSelTMP As String = ""
        Dim loMovTMP As ADODB.Recordset
        Dim loCmdTMP As ADODB.Command
        Dim fAviso As Boolean

        On Error GoTo TrataErro
        '-------------------------------------------------------------------------------------------
        'Retorna FLAG que indica se já existe lançamento para esta rubrica para esta matrícula
        'Caso exista, pergunta ao usuário se deve inluir ou não este registro
        'Cria flag interno para que não pergunte mais de uma vez para mesma matrícula
        '-------------------------------------------------------------------------------------------

        fAviso = False

        ' With the duplicate warning option off, no query runs and the function returns False for
        ' every row.
        If F_REM.F_Opcoes.AvisaLancDuplo Then

            '__Monta Clausula SELECT para registro com pessoa/rubrica/competencia
            loMovTMP = Nothing
            lsSelTMP = "SELECT * FROM MOVIMENTO "
            lsSelTMP = lsSelTMP & " WHERE movCodPessoa=" & pCodPessoa
            lsSelTMP = lsSelTMP & " AND movDataCompetencia=" & pCompet
            ' The folha code is bound as the positional parameter appended below, while the
            ' person, competence and rubric are numeric values concatenated into the text.
            lsSelTMP = lsSelTMP & " AND movTipoFolhaSecund=?"
            lsSelTMP = lsSelTMP & " AND movCodRubrica=" & pCodRubrica

            '__Executa
            loCmdTMP = New ADODB.Command
            loCmdTMP.ActiveConnection = HSIS.BDConexao
            loCmdTMP.CommandText = lsSelTMP
            loCmdTMP.Parameters.Append(loCmdTMP.CreateParameter("movTipoFolhaSecund", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, pCodFolha))
            loMovTMP = loCmdTMP.Execute()

            ' Only the first matching row is read, to show its external matrícula in the prompt
            ' title.
            If Not loMovTMP.EOF Then

                ' Per-rubric answer: 0 asks about the entry and then whether to keep asking, 1
                ' asks only about the entry, 2 never asks. The array is sized in
                ' cmdProcessa_Click.
                If vtRubImp(pCodRubrica) <> 2 Then '2 - Já respondeu para não perguntar mais

                    If vtRubImp(pCodRubrica) = 1 Then

                        ' In mode 1 the user is asked only about this entry; any answer other than
                        ' Yes makes the function return True.
                        If MsgBox6("Já existe lançamento desta rubrica para este colaborador! Você confirma este registro ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Critica    Matr.: " & loMovTMP.Fields("movNroMatrExterno").Value & "   Rubr.: " & pCodRubrica) <> MsgBoxResult.Yes Then

                            fAviso = True

                        End If

                    Else

                        If MsgBox6("Já existe lançamento desta rubrica para este colaborador! Você confirma este registro ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Critica    Matr.: " & loMovTMP.Fields("movNroMatrExterno").Value & "   Rubr.: " & pCodRubrica) <> MsgBoxResult.Yes Then

                            fAviso = True

                        End If

                        ' Example: for rubric 150 starting at 0, answering No here stores 2. From
                        ' then on, neither this function nor the check in cmdProcessa_Click asks
                        ' about rubric 150 for the rest of the run, and its later entries are
                        ' saved. Answering Yes stores 1, so later duplicates of rubric 150 get
                        ' only the first question.
                        If MsgBox6("Continua perguntando para outras matrículas que já tenham lançamento para esta rubrica ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Critica    Rubr.: " & pCodRubrica) <> MsgBoxResult.Yes Then

                            vtRubImp(pCodRubrica) = 2

                        Else

                            vtRubImp(pCodRubrica) = 1

                        End If

                    End If

                End If

            End If

        End If

FIM:
        ' Runs on both the normal and the error path; loMovTMP stays Nothing when the option is
        ' off or the query failed before returning, so the close is skipped.
        If Not loMovTMP Is Nothing Then loMovTMP.Close()
        loMovTMP = Nothing
        fExisteMovimento = fAviso
        Exit Function


TrataErro:
        ' Reports the error without stopping the import; the Resume then returns whatever fAviso
        ' held, normally False.
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "VerificaçãoMovimentoExistente")
        Resume FIM

    End Function
	
	''' <summary>
	''' Checked means log-and-continue mode; only then do the fatal-error frame and its competence
	''' and folha checkboxes apply, as fImportaMov reads them only in that mode.
	''' </summary>
	Private Sub chkInterrompe_Click() Handles chkInterrompe.Click
		If chkInterrompe.Value = 1 Then
			chkInterrompe.Caption = "Gera arquivo resumo de erros não fatais"
            frErroFatal.Enabled = True
            chkCodFolha.Enabled = True
            chkCompet.Enabled = True
        Else
			chkInterrompe.Caption = "Interrompe o processamento em caso de erro"
            frErroFatal.Enabled = False
            chkCodFolha.Enabled = False
            chkCompet.Enabled = False
            End If
	End Sub
	
	Private Sub cmdAbre_Click() Handles cmdAbre.Click
        ' Lets the dialog's cancel error and a failed file-title split fall through without
        ' reaching the user.
        On Error Resume Next
		
        ' Cleared first, so a cancelled or dotless selection never keeps the previous
        ' identification.
        txIdProc.Text = ""
		oCmDialog.Action = 1 'Mostra o OpenDialog
		
		If Err.Number = 32755 Or oCmDialog.FileName = "" Then 'Cancelar
		Else
			txArqMov.Text = oCmDialog.FileName
			cmdProcessa.Enabled = True
			' Identification is the file title up to its first dot, e.g. "MOV0301.TXT" gives
			' "MOV0301"; a title without a dot makes the length -1, the call fails, and the field
			' stays empty so cmdProcessa_Click asks for it.
			txIdProc.Text = VB.Left(oCmDialog.FileTitle, InStr(oCmDialog.FileTitle, ".") - 1)
		End If
		
        ' Resets the working drive after the dialog, which may have navigated to another drive.
        ChDrive(HSIS.Drive)

	End Sub
	
	Private Sub cmdDesfaz_Click() Handles cmdDesfaz.Click
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		' Shown modally, so the hourglass stays until the undo form closes.
		My.Forms.f76MovDesfaz.Show(1)
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		
	End Sub
	
	Private Sub cmdPlist_Click() Handles cmdPList.Click
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        ' Shown modeless, so the hourglass is reset as soon as the list form opens.
        My.Forms.f76SelFolhaCadastro.Show(0)
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        
	End Sub
	
	''' <summary>
	''' Runs one whole import of the chosen file. It checks the identification and resets per-run
	''' state (duplicate flags, summary, counters), then processes line by line. Processing stops at
	''' end of file, a blank line, a result of 2, a result of 1 outside log mode, or a failed save.
	''' Every exit from the loop, including errors resumed from TrataErro, passes through FIM. FIM
	''' closes the file, clears the progress bar, writes the totals in log mode and records the
	''' audit entry.
	''' </summary>
	Private Sub cmdProcessa_Click() Handles cmdProcessa.Click
        Dim Fh, iRet As Short
		Dim sArgRet As String = ""
		
		Dim iCont, iMes As Integer
		Dim iPerc As Short
		Dim dPerct As Double
		
        On Error GoTo TrataErro
		
		' The identification is stored on every saved row as IdentProces, so an import cannot
		' start without it.
		If txIdProc.Text = "" Then
			iRet = oErr.CR_Msg(24, 16, "Crítica: identificação")
			txIdProc.SetFocus()
			Exit Sub
		End If
		
		'Redimensiona o Vetor de flags de duplicidades
		ReDim vtRubImp(Short.MaxValue)
		
		'cria objeto resumo com arquivo temporário
		oResumo = New CRResMgr80.CRGerenciadorResumos
		With oResumo
			.CR_DirTemp = HSIS.DiretorioTemp
			.CR_Formato = CRResMgr80.crEnumRESNomeArquivo.cr0DdMmAaHhMmSS
			.CR_NomeArquivo = "IMP"
			.CR_NroEstacao = HSIS.NroEstacao
			.CR_Titulo = "Registro da Importação de Movimento"
		End With
		
		' The first pass only counts lines; the file is closed and reopened below so the
		' processing pass starts at the top.
		Fh = FreeFile6()
		FileOpen6(Fh, txArqMov.Text, OpenMode.Input)
		
		iCont = 0
		Do Until EOF6(Fh) = True
			iCont = iCont + 1
			sArgRet = FileLineInput6(Fh)
		Loop 
		lRegTotArq = iCont
		FileClose6(Fh)
		
		' Guards the division for an empty file while lRegTotArq keeps the real count of 0.
		' Example: 400 lines give dPerct = 0.25, so the third line shows CShort(0.75) = 1 percent.
		If iCont = 0 Then iCont = 1
		dPerct = 100 / iCont
		
		iMes = 0
		iRet = CR_fSetProgresso("Importação de Movimento", 2, "Inicializando...", "", 0)
		
		' Validity dates are copied once before the loop, since each saved row takes them from
		' F_REM.F_MOV.
		F_REM.F_MOV.DtIniVig = txDtIniVig.Text
		F_REM.F_MOV.DtFimVig = txDtFimVig.Text
		' The summary header is written only in log mode, the same condition under which
		' rejections and totals are written.
		If chkInterrompe.Value = 1 Then
			With oResumo
				.CR_GravaTexto("--------------------------------------------------")
				.CR_GravaTexto("Ocorrencias de Importacao de Movimento")
				.CR_GravaTexto("Competencia: " & txeCompet.Text & " Folha: " & txeTpFol.Text)
				.CR_GravaTexto("Arquivo: " & txArqMov.Text & " Identif: " & txIdProc.Text)
				.CR_GravaTexto("--------------------------------------------------")
			End With
		End If
		
		'Inicializa contadores
		lRegNroReg = 0
		lRegTotInc = 0
		lRegTotExc = 0
        FlagErro = False

        Fh = FreeFile6()
		FileOpen6(Fh, txArqMov.Text, OpenMode.Input)

		Do Until EOF6(Fh) = True
            'Lê linha contendo o registro
            sArgRet = FileLineInput6(Fh)
            ' A blank line ends the import at FIM; lines after it are never read.
            If Len6(sArgRet) = 0 Then
                GoTo FIM
            End If

            ' The matrícula is read here only for the progress caption: the first 10 characters in
            ' fixed width, otherwise the text before the first semicolon. A delimited line with no
            ' semicolon gives a length of -1, which raises an error handled at TrataErro.
            If chkSepVirgula.Value = 0 Then
                F_REM.F_MOV.NroMat = VB.Left(sArgRet, 10)

            Else
                iPosB = InStr(1, sArgRet, ";")
                F_REM.F_MOV.NroMat = Mid(sArgRet, 1, iPosB - 1)

            End If
            
            iMes = iMes + 1
            iPerc = CShort(dPerct * iMes)
            If iPerc > 100 Then
                iPerc = 100
            End If
			iRet = CR_fSetProgresso("Importação de Movimento", 1, "Matricula: " & F_REM.F_MOV.NroMat, "", iPerc)
			'============================================
			lRegNroReg = lRegNroReg + 1
			iRet = fImportaMov(sArgRet)
			' A result of 2 always stops; 1 continues to the next line only in log mode and
			' otherwise stops too. fImportaMov has already updated the rejection counter either
			' way.
			If iRet = 2 Then GoTo FIM
			If iRet = 1 Then
				If chkInterrompe.Value <> 1 Then GoTo FIM
			Else
				' Only a 0 result reaches this block; the values are whatever fImportaMov left in
				' F_REM.F_MOV, TD_RegMov and llCodPessoa for this line.
				With oMovim
					.CodEmpresa = VB.Trim(TD_RegMov.CodEmp.Value)
                    .CodPessoa = llCodPessoa
					' TipoFolha comes from PC_sTpFolApr, while TipoFolhaSecund comes from the
					' line's folha code, which a 0 result has already matched against PC_sTpFolha.
					.TipoFolha = VB.Trim(PC_sTpFolApr)
					.TipoFolhaSecund = VB.Trim(TD_RegMov.CodFolha.Value)
					.DataCompetencia = F_REM.F_MOV.Compet
					.DtInicVigencial = F_REM.F_MOV.DtIniVig
					.CodRubrica = F_REM.F_MOV.Rubrica
					.NroSequencial = 0
					.DtLancamento = F_REM.F_MOV.DtLanc
					.CodLotacao = VB.Trim(TD_RegMov.Lotac.Value)
					.CodCentroCusto = VB.Trim(TD_RegMov.CCusto.Value)
					.NroMatrExterno = F_REM.F_MOV.NroMat
					.DtFimVigencia = F_REM.F_MOV.DtFimVig
					.NroFilial = F_REM.F_MOV.NroFilial
					' Valor is formatted with two decimals and Referencia with four, e.g. a
					' reference of 1.5 becomes "1.5000".
					.Valor = Format6(F_REM.F_MOV.Valor, "Fixed")
					.Referencia = Format6(F_REM.F_MOV.Refer, "#,##0.0000")
					.NroRegistro = 0
					.IdentProces = txIdProc.Text
                    ' Reserva holds 20 spaces followed by the user name; when the reserved field
                    ' is 30 wide only the last 10 characters of the name are kept, so a
                    ' 12-character name loses its first 2.
                    If F_REM.vSizeMovReserva = 30 Then .Reserva = Space(20) & VB.Right(HSIS.UsrNome, 10) Else .Reserva = Space(20) & HSIS.UsrNome

                    If chkSomaMov.Value = 1 Then
                        .SomaMovim = True
                    Else
                        .SomaMovim = False
                    End If
                    
                    ' Rubrics already silenced with 2 skip the duplicate query entirely and go
                    ' straight to Salva.
                    If vtRubImp(oMovim.CodRubrica) <> 2 Then

                        If fExisteMovimento(oMovim.CodPessoa, oMovim.TipoFolhaSecund, ByVal6(oMovim.DataCompetencia), ByVal6(oMovim.CodRubrica)) Then
                            ' A declined duplicate moves to the next line without saving and
                            ' without counting in either total.
                            Continue Do
                        Else

                            .Salva()
                            ' A non-zero Retorno from Salva ends the loop and the run at FIM; that
                            ' row is not counted.
                            If .Retorno <> 0 Then
                                Exit Do
                            End If

                        End If

                    Else

                        .Salva()
                        If .Retorno <> 0 Then
                            Exit Do
                        End If

                    End If

                End With

				' Counts every row that passed fImportaMov and was saved; a row declined at
				' the duplicate prompt is not counted.
				lRegTotInc = lRegTotInc + 1
			End If
			'============================================
		Loop 
		
FIM: 
		FileClose6(Fh)

		' Every exit from the loop, including errors resumed from TrataErro, arrives here.
		CR_sResetProgresso()
		If chkInterrompe.Value = 1 Then
			oResumo.CR_GravaTexto("--------------------------------------------------")
			oResumo.CR_GravaTexto("Resumo Importação:")
			oResumo.CR_GravaTexto("Total de Registros do Arquivo: " & Format6(lRegTotArq, "@@@@@@@@@"))
			' iRet still holds the last fImportaMov result when a line was processed, so a run
			' stopped by a result of 2 is flagged next to the rejected total.
			oResumo.CR_GravaTexto("Total de Registros Rejeitados: " & Format6(lRegTotExc, "@@@@@@@@@") & If(iRet = 2, " (Erro Fatal)", ""))
			oResumo.CR_GravaTexto("Total de Registros Importados: " & Format6(lRegTotInc, "@@@@@@@@@"))
			oResumo.CR_GravaTexto("--------------------------------------------------")
			F_REM.F_iTipoResumo = 1
			oResumo.CR_ExibeResumo(True)
		End If
		' Recorded on every path through FIM, whether the import completed or stopped early.
		oAudit.CR_Registra("Importação de Movimento: " & txIdProc.Text)
		Exit Sub
		
TrataErro: 
        ' Reports the error and resumes at FIM, so the file is closed and the summary and audit
        ' entry are still written.
        iRet = oErr.CR_TrataErros(Err.Number, ErrorToString(), 1, "Importaçao de Movimento")
        Resume FIM
	End Sub
	
	''' <summary>
	''' Parses and validates one input line, returning 0 when it can be saved, 1 when it was
	''' rejected and logged in log mode, and 2 when the run must stop. The parsed values go out
	''' through F_REM.F_MOV, TD_RegMov and llCodPessoa, which the caller copies into oMovim. Checks
	''' run in a fixed order: company, rubric, rubric-folha link, disabled rubric, lotação or GPS,
	''' person and situation, then competence and folha. The first failure decides the result. Any
	''' runtime error, such as a non-numeric competence or amount, returns 2 through TrataErro.
	''' </summary>
	Private Function fImportaMov(ByVal pLinha As String) As Short
		
		Dim i As Short
		Dim lsRetNom As String = ""
		Dim lsCodSit As String = ""
		Dim lsAgrupMatricula As String = ""
		Dim NroMatr As Integer
		Dim flg As Integer
        ' Holds the return point for the shared competence section; the only push stores 1, which
        ' sends control to Saida after those checks.
        Dim pilha As New System.Collections.Generic.Stack(Of Integer)

        ' A funcao esta centralizando todas as criticicas .
        'Desdobra em operaçẽes

        'Caso de erro, sai com ERROR (2)
        '1 - Crítica
        '2 - Sair
		On Error GoTo TrataErro

        '========================================================================================
        'Codigo da Empresa
        '----------------------------------------------------------------------------------------
        If chkSepVirgula.Value = 0 Then
            ' Fixed-width layout: matrícula 1-10, company 11-13, branch 14-17, person type 18-19,
            ' folha 20-23, competence 24-29, and the rubric from 30, three digits wide or four
            ' when CodRubricaImportacao is non-zero.
            TD_RegMov.CodEmp.Value = Mid(pLinha, 11, 3)
        Else

            ' The delimited layout uses the same field order; for "123;7;..." iPosA is 4, iPosB is
            ' 6, and the company is Mid(pLinha, 5, 1) = "7".
            iPosA = InStr(1, pLinha, ";")
            iPosB = InStr(iPosA + 1, pLinha, ";")
            TD_RegMov.CodEmp.Value = Mid(pLinha, iPosA + 1, iPosB - (iPosA + 1))

        End If

        ' A company mismatch returns 2 in both modes, so even in log mode it stops the run after
        ' logging.
        If Trim(TD_RegMov.CodEmp.Value) <> HSIS.CodEmpresa Then

            If chkInterrompe.Value = 0 Then
                MsgBox6("Movimento para Empresa não selecionada: " & TD_RegMov.CodEmp.Value, MsgBoxStyle.Critical, "Crítica - Linha: " & CStr(lRegNroReg))
                fImportaMov = 2

            Else
                FlagErro = True
                oResumo.CR_GravaTexto("Linha: " & lRegNroReg & " - Movimento para Empresa não selecionada: " & TD_RegMov.CodEmp.Value)
                lRegTotExc = lRegTotExc + 1
                fImportaMov = 2

            End If

            Exit Function

        End If

        '========================================================================================
        'Numero da FILIAL (antes do tipo pessoa)
        '----------------------------------------------------------------------------------------
        If chkSepVirgula.Value = 0 Then
            ' Val yields 0 for a blank or non-numeric branch, whereas CInt on the competence
            ' raises an error for such text, which TrataErro turns into 2.
            F_REM.F_MOV.NroFilial = Val(Mid(pLinha, 14, 4))
            TD_RegMov.TpPessoa.Value = Mid(pLinha, 18, 2)
            TD_RegMov.CodFolha.Value = Mid(pLinha, 20, 4)
            F_REM.F_MOV.Compet = CInt(Mid(pLinha, 24, 6))

        Else
            iPosA = iPosB
            iPosB = InStr(iPosA + 1, pLinha, ";")
            F_REM.F_MOV.NroFilial = Val(Mid(pLinha, iPosA + 1, iPosB - (iPosA + 1)))

            iPosA = iPosB
            iPosB = InStr(iPosA + 1, pLinha, ";")
            TD_RegMov.TpPessoa.Value = Mid(pLinha, iPosA + 1, iPosB - (iPosA + 1))

            iPosA = iPosB
            iPosB = InStr(iPosA + 1, pLinha, ";")
            TD_RegMov.CodFolha.Value = Mid(pLinha, iPosA + 1, iPosB - (iPosA + 1))

            iPosA = iPosB
            iPosB = InStr(iPosA + 1, pLinha, ";")
            F_REM.F_MOV.Compet = CInt(Mid(pLinha, iPosA + 1, iPosB - (iPosA + 1)))

        End If

        'Codigo RUBRICA

        If chkSepVirgula.Value = 0 Then
            If F_REM.F_Opcoes.CodRubricaImportacao = 0 Then
                F_REM.F_MOV.Rubrica = Val(Mid(pLinha, 30, 3))
            Else
                F_REM.F_MOV.Rubrica = Val(Mid(pLinha, 30, 4))
            End If
        Else
            iPosA = iPosB
            iPosB = InStr(iPosA + 1, pLinha, ";")
            F_REM.F_MOV.Rubrica = Val(Mid(pLinha, iPosA + 1, iPosB - (iPosA + 1)))
        End If

        'Verifica se Rubrica existe
        If Not (oModObj.CR_fExisteRubrica(P_EmpRubrica, F_REM.F_MOV.Rubrica)) Then
            If chkInterrompe.Value = 0 Then
                oErr.CR_Msg(93, 16, "Crítica - Linha: " & CStr(lRegNroReg))
                fImportaMov = 2
            Else
                FlagErro = True
                oResumo.CR_GravaTexto("Linha: " & lRegNroReg & " - Matrícula:" & F_REM.F_MOV.NroMat & " Rubrica '" & F_REM.F_MOV.Rubrica & "' não cadastrada")
                lRegTotExc = lRegTotExc + 1
                fImportaMov = 1
            End If
            Exit Function
        End If

        'Verifica se Rubrica pertence a FOLHA
        If oFAD.CR_fGetFolhaRubDef(F_REM.F_MOV.Rubrica, PC_sTpFolha, I_sArgRet) Then
            If I_sArgRet = "" Then
                If chkInterrompe.Value = 0 Then
                    MsgBox6("Rubrica não vinculada a esta folha: " & F_REM.F_MOV.Rubrica, MsgBoxStyle.Critical, "Crítica - Linha: " & CStr(lRegNroReg))
                    fImportaMov = 2
                Else
                    FlagErro = True
                    oResumo.CR_GravaTexto("Linha: " & lRegNroReg & " - Matrícula:" & F_REM.F_MOV.NroMat & " Rubrica '" & F_REM.F_MOV.Rubrica & "' não vinculada a esta folha")
                    lRegTotExc = lRegTotExc + 1
                    fImportaMov = 1
                End If
                Exit Function
            End If
        End If

        oModObj.CR_CodEmpTabela = P_EmpRubrica 'Define Tabela(Empresa) para as rubricas fixas
        ' A result of 2 from CR_fRubFixa is the case reported as a disabled rubric.
        If oModObj.CR_fRubFixa(F_REM.F_MOV.Rubrica) = 2 Then
            If chkInterrompe.Value = 0 Then
                MsgBox("Rubrica desabilitada: " & F_REM.F_MOV.Rubrica, MsgBoxStyle.Critical, "Crítica - Linha: " & CStr(lRegNroReg))
                fImportaMov = 2
            Else
                FlagErro = True
                oResumo.CR_GravaTexto("Linha: " & lRegNroReg & " - Matrícula:" & F_REM.F_MOV.NroMat & " Rubrica '" & F_REM.F_MOV.Rubrica & "' desabilitada")
                lRegTotExc = lRegTotExc + 1
                fImportaMov = 1
            End If
            Exit Function
        End If

        '========================================================================================
        'Resto
        '----------------------------------------------------------------------------------------
                
        If chkSepVirgula.Value = 0 Then
            If F_REM.F_Opcoes.CodRubricaImportacao = 0 Then
                ' With 3-digit rubrics the remaining fields are: launch date 33-42, lotação 43-59,
                ' cost centre 60-76, reference 77-94 and value 95-112. The 4-digit layout shifts
                ' each by one. Reference and value carry implied decimals, e.g.
                ' "000000000000015000" gives 1.5 and "000000000000123456" gives 1234.56.
                F_REM.F_MOV.DtLanc = Mid(pLinha, 33, 10)
                TD_RegMov.Lotac.Value = Mid(pLinha, 43, 17)
                TD_RegMov.CCusto.Value = Mid(pLinha, 60, 17)
                F_REM.F_MOV.Refer = CDbl(Mid(pLinha, 77, 18)) / 10000
                F_REM.F_MOV.Valor = CDbl(Mid(pLinha, 95, 18)) / 100
            Else
                F_REM.F_MOV.DtLanc = Mid(pLinha, 34, 10)
                TD_RegMov.Lotac.Value = Mid(pLinha, 44, 17)
                TD_RegMov.CCusto.Value = Mid(pLinha, 61, 17)
                F_REM.F_MOV.Refer = CDbl(Mid(pLinha, 78, 18)) / 10000
                F_REM.F_MOV.Valor = CDbl(Mid(pLinha, 96, 18)) / 100
            End If
        Else
            ' In the delimited layout, reference and value are read as written, with no
            ' implied-decimal division, and the value is everything after the separator that
            ' follows the reference.
            iPosA = iPosB
            iPosB = InStr(iPosA + 1, pLinha, ";")
            F_REM.F_MOV.DtLanc = Mid(pLinha, iPosA + 1, iPosB - (iPosA + 1))

            iPosA = iPosB
            iPosB = InStr(iPosA + 1, pLinha, ";")
            TD_RegMov.Lotac.Value = Mid(pLinha, iPosA + 1, iPosB - (iPosA + 1))

            iPosA = iPosB
            iPosB = InStr(iPosA + 1, pLinha, ";")
            TD_RegMov.CCusto.Value = Mid(pLinha, iPosA + 1, iPosB - (iPosA + 1))

            iPosA = iPosB
            iPosB = InStr(iPosA + 1, pLinha, ";")
            F_REM.F_MOV.Refer = CDbl(Mid(pLinha, iPosA + 1, iPosB - (iPosA + 1)))

            iPosA = iPosB
            iPosB = InStr(iPosA + 1, pLinha, ";")
            F_REM.F_MOV.Valor = CDbl(Mid(pLinha, iPosA + 1))

        End If

        'Confere LOTAÇÃO
        If (VB.Trim(TD_RegMov.Lotac.Value) <> "") And (UCase(VB.Trim(TD_RegMov.Lotac.Value)) <> "XXXXXXXXXXXXXXXXX") Then

            If F_REM.F_Opcoes.MetodoRateio = 1 Then 'Lotações
                I_sArgRet = oModObj.CR_fGetNomeLotacao(P_EmpLotac, TD_RegMov.Lotac.Value.Trim)
                If I_sArgRet = "" Then
                    If chkInterrompe.Value = 0 Then
                        MsgBox6("Lotação não cadastrada: " & TD_RegMov.Lotac.Value, MsgBoxStyle.Critical, "Crítica - Linha: " & CStr(lRegNroReg))
                        fImportaMov = 2
                    Else
                        FlagErro = True
                        oResumo.CR_GravaTexto("Linha: " & lRegNroReg & " - Matrícula: " & F_REM.F_MOV.NroMat & " Lotação '" & TD_RegMov.Lotac.Value & "' não cadastrada")
                        lRegTotExc = lRegTotExc + 1
                        fImportaMov = 1
                    End If
                    Exit Function
                End If
            ElseIf F_REM.F_Opcoes.MetodoRateio = 2 Then
                'GPS - Usa Lotação no Cadastro de Pessoas como GPS
                I_sArgRet = oModObj.CR_fGetNomeGPS(HSIS.CodEmpresa, TD_RegMov.Lotac.Value.Trim)
                If I_sArgRet = "" Then
                    If chkInterrompe.Value = 0 Then
                        MsgBox6("GPS não cadastrada: " & TD_RegMov.Lotac.Value, MsgBoxStyle.Critical, "Crítica - Linha: " & CStr(lRegNroReg))
                        fImportaMov = 2
                    Else
                        FlagErro = True
                        oResumo.CR_GravaTexto("Linha: " & lRegNroReg & " - Matrícula: " & F_REM.F_MOV.NroMat & " GPS '" & TD_RegMov.Lotac.Value & "' não cadastrada")
                        lRegTotExc = lRegTotExc + 1
                        fImportaMov = 1
                    End If
                    Exit Function
                End If
            End If

        End If


        '=[ Referencia em Horas Minutos ]=========================================================
        If F_REM.F_MOV.Refer <> 0 And optRefHr(1).Value Then
            If F_REM.F_fRubRefHora(F_REM.F_MOV.Rubrica) <> False Then 'Rubrica é Hora
                F_REM.F_MOV.Refer = oLib.CR_fConvMinParaCents(F_REM.F_MOV.Refer)
            End If
        End If
        'Conferindo Codigo
        If opIdentCol(1).Value Then ' FuncNro
            NroMatr = F_REM.F_MOV.NroMat
            F_REM.F_MOV.NroMat = oModObj.CR_fGetMatrExterna(NroMatr)
            F_REM.F_MOV.NroFilial = oModObj.CR_fGetFilialPessoa(NroMatr)
            TD_RegMov.TpPessoa.Value = oModObj.CR_fGetTipoPessoa(NroMatr)
        ElseIf Trim(TD_RegMov.TpPessoa.Value) = "" And lsCdAgrup = "" Then
            NroMatr = oModObj.CR_f76GetCodPessoa(HSIS.CodEmpresa, F_REM.F_MOV.NroMat)
            Select Case NroMatr
                Case -1
                    lsRetNom = "Erro na busca do Código da Pessoa!"
                Case -2
                    lsRetNom = "Matrícula inexistente no Cadastro!"
                Case -3
                    lsRetNom = "Há mais de uma pessoa com esta matrícula no Cadastro!"
                Case Else
                    lsRetNom = ""
            End Select
            If NroMatr < 0 Then
                If chkInterrompe.Value = 0 Then
                    MsgBox6(lsRetNom & "  (" & F_REM.F_MOV.NroMat & ")", MsgBoxStyle.Critical, "Crítica - Linha: " & CStr(lRegNroReg))
                    fImportaMov = 2
                Else
                    FlagErro = True
                    oResumo.CR_GravaTexto("Linha: " & lRegNroReg & " - Matrícula:" & F_REM.F_MOV.NroMat & " " & lsRetNom)
                    lRegTotExc = lRegTotExc + 1
                    fImportaMov = 1
                End If
                Exit Function
            End If
            TD_RegMov.TpPessoa.Value = oModObj.CR_fGetTipoPessoa(NroMatr)
        End If
        'FIM da Conferência de Código ===================================================
        'Verificando o Cód da Pessoa
        If Trim(TD_RegMov.TpPessoa.Value) = "" Then
            ' Single-grouping path: the person is resolved with lsCdAgrup, checked for situation
            ' and given its registered type. It then jumps straight to the competence checks,
            ' skipping the grouping lookup below.
            If lsCdAgrup <> "" Then 'TpPessoa não informado e existe somente um código de agrupam de matrículas
                ' The branch is passed only when P_InsNumMatr is not 1; otherwise 0 is passed.
                llCodPessoa = oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, If(P_InsNumMatr <> 1, F_REM.F_MOV.NroFilial, 0), lsCdAgrup, 0, F_REM.F_MOV.NroMat, 1, 2)
                If llCodPessoa < 0 Then
                    If chkInterrompe.Value = 0 Then
                        oErr.CR_Msg(128, 16, "Crítica - Linha: " & CStr(lRegNroReg))
                        fImportaMov = 2
                    Else
                        FlagErro = True
                        oResumo.CR_GravaTexto("Linha: " & lRegNroReg & " - Matrícula:" & F_REM.F_MOV.NroMat & " inexistente!")
                        lRegTotExc = lRegTotExc + 1
                        fImportaMov = 1
                    End If
                    Exit Function
                End If
                'Conferindo a SITUAÇÂO, se rescindido.
                If chkRescindidos.Value = 0 Then
                    lsCodSit = oModObj.CR_fGetUltSitPessoa(llCodPessoa)
                    If Trim(lsCodSit) = "03" Then
                        If chkInterrompe.Value = 0 Then
                            oErr.CR_Msg(564, 16, "Crítica - Linha: " & CStr(lRegNroReg))
                            fImportaMov = 2
                        Else
                            FlagErro = True
                            oResumo.CR_GravaTexto("Linha: " & lRegNroReg & " - Matrícula:" & F_REM.F_MOV.NroMat & " Colaborador rescindido!")
                            lRegTotExc = lRegTotExc + 1
                            fImportaMov = 1
                        End If
                        Exit Function
                    End If
                End If
                'Conferindo a SITUAÇÃO, se afastado.
                If chkAfastados.Value = 0 Then
                    lsCodSit = oModObj.CR_fGetUltSitPessoa(llCodPessoa)
                    If Trim(lsCodSit) <> "01" And Trim(lsCodSit) <> "02" And Trim(lsCodSit) <> "03" Then
                        If chkInterrompe.Value = 0 Then
                            oErr.CR_Msg(582, 16, "Crítica - Linha: " & CStr(lRegNroReg))
                            fImportaMov = 2
                        Else
                            FlagErro = True
                            oResumo.CR_GravaTexto("Linha: " & lRegNroReg & " - Matrícula:" & F_REM.F_MOV.NroMat & " Colaborador afastado!")
                            lRegTotExc = lRegTotExc + 1
                            fImportaMov = 1
                        End If
                        Exit Function
                    End If
                End If
                TD_RegMov.TpPessoa.Value = oModObj.CR_fGetTipoPessoa(llCodPessoa)
                GoTo CriticaCompetencia
            Else
                If chkInterrompe.Value = 0 Then
                    oErr.CR_Msg(455, 16, "Crítica - Linha: " & CStr(lRegNroReg))
                    fImportaMov = 2
                Else
                    FlagErro = True
                    oResumo.CR_GravaTexto("Linha: " & lRegNroReg & " - Matricula:" & F_REM.F_MOV.NroMat & " Falta o Tipo de Pessoa no Arquivo de Movimento")
                    lRegTotExc = lRegTotExc + 1
                    fImportaMov = 1
                End If
                Exit Function
            End If
        End If
        ' A failed lookup is detected by the empty grouping string rather than by the returned
        ' value.
        i = oFAD.CR_fGetAgrupMatricula(TD_RegMov.TpPessoa.Value, lsAgrupMatricula)
        If lsAgrupMatricula = "" Then
            If chkInterrompe.Value = 0 Then
                oErr.CR_Msg(355, 16, "Crítica - Linha: " & CStr(lRegNroReg))
                fImportaMov = 2
            Else
                FlagErro = True
                oResumo.CR_GravaTexto("Linha: " & lRegNroReg & " - Matricula:" & F_REM.F_MOV.NroMat & " Cod. Agrupam. de Matricula inexistente para o Tipo de Pessoa: " & TD_RegMov.TpPessoa.Value)
                lRegTotExc = lRegTotExc + 1
                fImportaMov = 1
            End If
            Exit Function
        End If

        ' Same lookup as the single-grouping path, but using the grouping tied to this line's
        ' person type.
        llCodPessoa = oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, If(P_InsNumMatr <> 1, F_REM.F_MOV.NroFilial, 0), lsAgrupMatricula, 0, F_REM.F_MOV.NroMat, 1, 2)
        If llCodPessoa < 0 Then
            If chkInterrompe.Value = 0 Then
                oErr.CR_Msg(128, 16, "Crítica - Linha: " & CStr(lRegNroReg))
                fImportaMov = 2
            Else
                FlagErro = True
                oResumo.CR_GravaTexto("Linha: " & lRegNroReg & " - Matrícula:" & F_REM.F_MOV.NroMat & " inexistente!")
                lRegTotExc = lRegTotExc + 1
                fImportaMov = 1
            End If
            Exit Function
        End If
        'Conferindo a SITUAÇÂO, se rescindido.
        If chkRescindidos.Value = 0 Then
            lsCodSit = oModObj.CR_fGetUltSitPessoa(llCodPessoa)
            If Trim(lsCodSit) = "03" Then
                If chkInterrompe.Value = 0 Then
                    oErr.CR_Msg(564, 16, "Crítica - Linha: " & CStr(lRegNroReg))
                    fImportaMov = 2
                Else
                    FlagErro = True
                    oResumo.CR_GravaTexto("Linha: " & lRegNroReg & " - Matrícula:" & F_REM.F_MOV.NroMat & " Colaborador rescindido!")
                    lRegTotExc = lRegTotExc + 1
                    fImportaMov = 1
                End If
                Exit Function
            End If
        End If
        'Conferindo a SITUAÇÃO, se afastado.
        If chkAfastados.Value = 0 Then
            lsCodSit = oModObj.CR_fGetUltSitPessoa(llCodPessoa)
            If Trim(lsCodSit) <> "01" And Trim(lsCodSit) <> "02" And Trim(lsCodSit) <> "03" Then
                If chkInterrompe.Value = 0 Then
                    oErr.CR_Msg(582, 16, "Crítica - Linha: " & CStr(lRegNroReg))
                    fImportaMov = 2
                Else
                    FlagErro = True
                    oResumo.CR_GravaTexto("Linha: " & lRegNroReg & " - Matrícula:" & F_REM.F_MOV.NroMat & " Colaborador afastado!")
                    lRegTotExc = lRegTotExc + 1
                    fImportaMov = 1
                End If
                Exit Function
            End If
        End If

' Every path that passed the person checks arrives here with the result reset to 0; pushing 1
' makes the competence section end at Saida.
CriticaCompetencia:
        fImportaMov = 0
        pilha.Push(1)
        GoTo Competencia

Saida:
        Exit Function

' Any runtime error in parsing or lookups ends here with 2, which stops the run in
' cmdProcessa_Click.
TrataErro:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Crítica")
        fImportaMov = 2
        Resume Saida

Competencia:
        '========================================================================================
        'Competência
        '----------------------------------------------------------------------------------------

        If F_REM.F_MOV.Compet <> PC_lCompetencia Then
            ' A mismatch stops the run unless log mode is on and chkCompet is unchecked, in which
            ' case it is logged and returns 1; log mode with chkCompet checked still returns 2.
            If chkInterrompe.Value = 0 Or (chkInterrompe.Value = 1 And chkCompet.Value = 1) Then
                oErr.CR_Msg(314, 16, "Competência: " & F_REM.F_MOV.Compet & " - Linha: " & CStr(lRegNroReg))
                fImportaMov = 2
            Else
                FlagErro = True
                oResumo.CR_GravaTexto("Linha: " & lRegNroReg & " - Matrícula:" & F_REM.F_MOV.NroMat & " Competência faltando ou incorreta: " & F_REM.F_MOV.Compet)
                lRegTotExc = lRegTotExc + 1
                fImportaMov = 1
            End If

            '========================================================================================
            'Código da folha
            '----------------------------------------------------------------------------------------

        ElseIf TD_RegMov.CodFolha.Value <> PC_sTpFolha Then
            ' Same rule as the competence check, controlled by chkCodFolha.
            If chkInterrompe.Value = 0 Or (chkInterrompe.Value = 1 And chkCodFolha.Value = 1) Then
                oErr.CR_Msg(314, 16, "Folha: " & TD_RegMov.CodFolha.Value & " - Linha: " & CStr(lRegNroReg))
                fImportaMov = 2
            Else
                FlagErro = True
                oResumo.CR_GravaTexto("Linha: " & lRegNroReg & " - Matrícula:" & F_REM.F_MOV.NroMat & " Codigo da Folha faltando ou incorreto: " & TD_RegMov.CodFolha.Value)
                lRegTotExc = lRegTotExc + 1
                fImportaMov = 1
            End If
        End If

        ' An empty stack raises an error, which TrataErro turns into 2.
        If pilha.Count = 0 Then
            Err.Raise(3)
        End If
        flg = pilha.Pop()

        ' The flag 1 pushed at CriticaCompetencia exits through Saida, keeping the 0, 1 or 2 set
        ' above.
        If flg = 1 Then
            GoTo Saida
        End If

        fImportaMov = 0

	End Function

	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		On Error Resume Next
		
		' Only the "SAI" button is handled; other keys do nothing.
		Select Case Button.Key
			Case "SAI"
				Unload6(Me)
		End Select
	End Sub
	
	Private Sub Form_Activate() Handles MyBase.Activate
		CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("0000000")
		
		' Without a current folha, the list button is disabled and the form's fields are not
		' refreshed on this activation.
		If Len6(PC_sTpFolha) = 0 Then
			oErr.CR_Msg(131, 16, "Importação")
			Me.cmdPList.Enabled = False
			Exit Sub
		Else
			Me.cmdPList.Enabled = True
		End If
		
		' Restores the last chkSomaMov choice from the registry, the value chkSomaMov_Click
		' writes.
		Me.chkSomaMov.Value = F_REM.F_fSetModoMovimento(crEnumOpRegistry.cr0LeRegistry, 0)
		txeCompet.Text = CStr(PC_lCompetencia)
		txDtIniVig.Text = PC_dDtIniVig
		txDtFimVig.Text = PC_dDtFimVig
		txeTpFol.Text = PC_sTpFolha
		F_Main.oREMObj.REM_CodEmpTabela = P_EmpRubrica
		txNomeFol.Text = F_Main.oREMObj.REM_fGetNomeTpFolha(txeTpFol.Text)
		Call F_REM.F_sMontaVetorRubHora()
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        Me.Top = 45
        Me.Left = 45

        ' Paired with the decrement in Form_Unload.
        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo + 1
		
		txArqMov.Text = ""
        optRefHr(0).Value = True
        With oMovim
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With
	
        ' A non-empty result means a single matrícula grouping exists; fImportaMov then accepts
        ' lines without a person type, while an empty result requires the type in every line.
        lsCdAgrup = oModObj.CR_fUnicoAgrupMatr()

        If lsCdAgrup <> "" Then 'Há um só código de agrupamento de matrículas no sistema. O tipo de pessoa não informado é assumido pelo sistema
            lblAgrupMatr.Caption = "ÚNICO"
            Label10.Caption = "Se não informado no arquivo, assume o Tipo de Pessoa do Colaborador."
            lblMensTpPess.Visible = False
            ' Moves the labels down into the space left by the hidden lblMensTpPess.
            Label6.Top = Label6.Top + 100
            lblAgrupMatr.Top = lblAgrupMatr.Top + 100
            Label10.Top = Label10.Top + 200
         Else
            lblAgrupMatr.Caption = "MÚLTIPLO"
            Label10.Caption = "O Tipo de Pessoa deve ser informado no arquivo de Importação."
            lblMensTpPess.Visible = True
            End If

        SSTab1.Tab = 1
        ' Log mode is the default, so rejections go to the summary unless the user unchecks it.
        chkInterrompe.Value = 1 'quando for Lantalia80 coloco valor 1 aqui, e gero erro para o usuário olhar.

    End Sub
	
	
	'Desalocando variaveis
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        ' Balances the increment made in Form_Load.
        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo - 1

    End Sub
	
	''' <summary>
	''' Index 0 imports values unchanged and index 1 converts hour references to hundredths in
	''' fImportaMov; the control array order puts optRefHr_001 at index 0 and optRefHr_000 at index
	''' 1.
	''' </summary>
	Private Sub optRefHr_Click(ByRef Index As Short)
        If optRefHr(0).Value Then
            Label9.Caption = "Assume os valores importados diretamente"
        Else
            Label9.Caption = "Converte para Centesimos durante importação"
        End If
    End Sub

    Private Sub txArqMov_Change() Handles txArqMov.Change
		
		' Only disables the button; cmdProcessa is re-enabled only by a completed selection in
		' cmdAbre_Click.
		If txArqMov.Text = "" Then
			cmdProcessa.Enabled = False
		End If
		
	End Sub
    ' Grava no registry a escolha "Substitui lançamento", lida de volta ao abrir o movimento.
    Private Sub chkSomaMov_Click()
        F_REM.F_fSetModoMovimento(crEnumOpRegistry.cr1GravaRegistry, chkSomaMov.Value)
    End Sub

End Class
