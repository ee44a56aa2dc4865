' Generates the FGTS rescission collection guide report for rescinded employees, scoped by filial,
' by filial plus lotação, or by a single person. The user sets the scope, date range, optional
' selection id and rubric group through the combo, the CRMATR1 person selector and the PL1
' picklist; those handlers leave their choices in the form fields iNroFilial, lCodPessoa, txLotac,
' txIdProc and wgCodGrupo. sImprime first validates the dates and converts the edit masks. It then
' rebuilds the company's GRFP_FGTSANT rows, calling fGetVlrGfipFicha for each matching person, and
' that call fills RemSem13, Rem13Sal and RecFgts just before each INSERT reads them. Finally it
' reads the company and filial parameters, builds a record-selection formula that mirrors the SQL
' filter, and runs one of two report files.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Class f77GuiaRescFgtsCSImprime
    Inherits VB6Form

    ''' <summary>
    ''' Replaced with a fresh instance in Form_Load, which also sets its preview. sImprime then logs
    ''' it on, sets its selection formula, its numbered formulas 0 to 12 and its report file, and
    ''' runs it.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Shared only inside sImprime: it holds the COUNT first and then the list of persons. It is
    ''' released at L4 and cleared on unload.
    ''' </summary>
    Dim dsettrb As ADODB.Recordset

    ''' <summary>
    ''' Person chosen through CRMATR1, or -1 when none is chosen. Read only for the individual
    ''' scope, optOpc(2).
    ''' </summary>
    Dim lCodPessoa As Integer
    ''' <summary>
    ''' ItemData of the selected filial, or -1 when the combo has no selection. It stays 0 until the
    ''' combo is first clicked.
    ''' </summary>
    Dim iNroFilial As Short

    ''' <summary>
    ''' Filial parameters with sequence numbers 1 and 3. They are filled by fPesqPrRmgFil or by the
    ''' filial parameter reads in sImprime; cod_ativ goes into the CodAtivEcon formula.
    ''' </summary>
    Dim cod_empcef As String = ""
    Dim cod_ativ As String = ""
    Dim semdCodRelat As String = ""

    ''' <summary>
    ''' Company parameters with sequence numbers 5, 6 and 11, passed to the report as the contact,
    ''' phone and Simples formulas.
    ''' </summary>
    Dim contato As String = ""
    Dim Telefone As String = ""
    Dim simples As String = ""

    ''' <summary>
    ''' Outputs of fGetVlrGfipFicha for the person being processed, read by the INSERT right after
    ''' the call. Each call resets them to 0 first, so a person with no matching rubrics is inserted
    ''' with zeros.
    ''' </summary>
    Dim RemSem13 As Double
    Dim Rem13Sal As Double
    Dim RecFgts As Double
    ''' <summary>
    ''' Group picked in the picklist at Index 4. It is used in both the SQL and the report formula
    ''' only while opGrupo(1) is selected; otherwise group 12 is used.
    ''' </summary>
    Dim wgCodGrupo As Short

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_000, cmdPLst_004, cmdPLst_001})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_002, optOpc_001, optOpc_000})
        opGrupo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opGrupo_000, opGrupo_001})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Sums the person's financial values for competência pCompAnt, with each value weighted by
    ''' grrFatorMultipl / grrFatorDivisao and grouped by rubric subgroup. Subgroups 3, 4 and 8 go
    ''' into the three shared fields. Returns -1 after reporting an error; otherwise it keeps the
    ''' default result of 0.
    ''' </summary>
    Private Function fGetVlrGfipFicha(ByVal pCodPessoa As Object, ByVal pCompAnt As Integer) As Short
        Dim wSql As String = ""

        On Error GoTo L1
        RemSem13 = 0
        Rem13Sal = 0
        RecFgts = 0

        wSql = "SELECT grrCodSubGrupo, "
        ' For BDClasse 4 the value is cast to double before the weighting; other database classes
        ' multiply the column directly.
        If CR77LibLogin.HSIS.BDClasse = 4 Then
            wSql = wSql & "sum(Cast(finValorMonetario as double) * " & "grrFatorMultipl / grrFatorDivisao)  AS VLR"
        Else
            wSql = wSql & "sum(finValorMonetario * " & "grrFatorMultipl / grrFatorDivisao)  AS VLR"
        End If
        wSql = wSql & " FROM FICHAFINANC_DETALHE,GRUPAMENTO_RUBRICA"
        wSql = wSql & " WHERE finCodPessoa=" & pCodPessoa
        wSql = wSql & " AND finDataCompet=" & CStr(pCompAnt)
        wSql = wSql & " AND grrCodEmpresa = '" & CR77Lib.P_EmpRubrica & "'"
        ' This group filter must match the one sImprime adds to the report selection formula, or
        ' the table and the report would use different rubrics.
        If opGrupo(1).Value Then
            wSql = wSql & " AND grrCodGrupo = " & wgCodGrupo
        Else
            wSql = wSql & " AND grrCodGrupo = " & 12
        End If
        wSql = wSql & " AND grrCodigoRubrica = finCodigoRubrica"
        wSql = wSql & " GROUP BY grrCodSubGrupo"
        wSql = wSql & " ORDER BY grrCodSubGrupo"
        Dim Rst As ADODB.Recordset
        Rst = CR77LibLogin.HSIS.BDConexao.Execute(wSql, , 0)
        Dim valor As Double
        While Not Rst.EOF
            valor = 0
            ' A null sum becomes 0; any other sum goes through CR_fFormataValor before it is
            ' assigned.
            valor = If(IsDBNull(Rst.Fields("Vlr").Value), 0, CR77Lib.oLib.CR_fFormataValor(Rst.Fields("Vlr").Value))
            ' Only subgroups 3, 4 and 8 are kept and any other subgroup is ignored. GROUP BY gives
            ' at most one row per subgroup.
            Select Case Rst.Fields("grrcodsubgrupo").Value
                Case 3
                    RemSem13 = valor
                Case 4
                    Rem13Sal = valor
                Case 8
                    RecFgts = valor
            End Select
            Rst.MoveNext()
            DoEvents6()

        End While
        ' The 13th-salary amount is taken out of the base only when the base is at least as large.
        ' For example, 3000 and 500 leave 2500, while 400 and 500 leave 400 unchanged.
        If RemSem13 >= Rem13Sal Then RemSem13 = RemSem13 - Rem13Sal
L0:
        If Not Rst Is Nothing Then Rst.Close()
        Rst = Nothing
        Exit Function
L1:
        ' Reports the error, marks the result -1 and resumes at L0 so the recordset is still
        ' closed; the Nothing check covers a failure before Rst was assigned.
        CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Busca GRFC")
        fGetVlrGfipFicha = -1
        Resume L0
    End Function

    ''' <summary>
    ''' Loads cod_empcef and cod_ativ from PARAMETRO_FILIAL for the given filial. Returns -1 when
    ''' either one is blank or a query error is not retried, and 0 otherwise.
    ''' </summary>
    Private Function fPesqPrRmgFil(ByRef PNroFilial As Object) As Short
        Dim wSql As String = ""

        On Error GoTo L1
        'Parâmetro de Recolhimento de Rescisões de Grupo de Rubricas

        cod_empcef = ""
        cod_ativ = ""

        wSql = "SELECT * FROM PARAMETRO_FILIAL" & " WHERE parFilCodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
        wSql = wSql & " AND parFilNroFilial = " & PNroFilial
        ' The query takes sequences 1 to 5, but only sequences 1 and 3 are read; the rest are
        ' skipped by the Select.
        wSql = wSql & " AND parFilNroSequencial > 0 AND parFilNroSequencial < 6"
        Dim Rst As ADODB.Recordset
        Rst = CR77LibLogin.HSIS.BDConexao.Execute(wSql, , 0)

        While Not Rst.EOF
            Select Case Rst.Fields("parFilNroSequencial").Value
                Case 1
                    cod_empcef = Trim(Rst.Fields("parFilConteudoParam").Value)
                Case 3
                    cod_ativ = Trim(Rst.Fields("parFilConteudoParam").Value)

            End Select
            Rst.MoveNext()
        End While

        ' Both values are required. If either is blank, message 261 is shown and the recordset is
        ' closed before returning -1.
        If cod_empcef = "" Or cod_ativ = "" Then
            CR77Lib.oErr.CR_Msg(261, 16, "Guia Rec. Rescisório")
            fPesqPrRmgFil = -1
            If Not Rst Is Nothing Then Rst.Close()
            Rst = Nothing
            wSql = ""
            Exit Function
        End If

        fPesqPrRmgFil = 0
L0:
        If Not Rst Is Nothing Then Rst.Close()
        Rst = Nothing
        wSql = ""
        Exit Function
L1:
        ' A handler result of 4 retries the failing statement and 5 continues after it. Any other
        ' result returns -1 through the cleanup at L0.
        Select Case CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Guia de Rec. Rescisório")
            Case 4
                Resume
            Case 5
                Resume Next
        End Select

        fPesqPrRmgFil = -1
        Resume L0
    End Function
    ''' <summary>
    ''' Same pattern as fPesqPrRmgFil, applied to PARAMETRO_EMPRESA: it loads contato, Telefone and
    ''' simples, and returns -1 if any one of them is blank or the query fails.
    ''' </summary>
    Private Function fPesqPrRmgEmp() As Short
        Dim wSql As String = ""

        On Error GoTo L1
        'Parâmetro de Recolhimento de Rescisões de Grupo de Rubricas

        contato = ""
        Telefone = ""
        simples = ""

        wSql = "SELECT * FROM PARAMETRO_EMPRESA" & " WHERE parEmpCodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'"

        ' Sequences 5 to 11 cover the three values read (5, 6 and 11); the ones in between are
        ' ignored.
        wSql = wSql & " AND parEmpNroSequencial > 4 AND parEmpNroSequencial < 12"
        Dim Rst As ADODB.Recordset
        Rst = CR77LibLogin.HSIS.BDConexao.Execute(wSql, , 0)
        While Not Rst.EOF
            Select Case Rst.Fields("parEmpNroSequencial").Value
                Case 5
                    contato = Trim(Rst.Fields("parEmpConteudoParam").Value)
                Case 6
                    Telefone = Trim(Rst.Fields("parEmpConteudoParam").Value)
                Case 11
                    simples = Trim(Rst.Fields("parEmpConteudoParam").Value)
            End Select
            Rst.MoveNext()
        End While

        ' All three values must be present; otherwise message 262 is shown.
        If contato = "" Or Telefone = "" Or simples = "" Then
            CR77Lib.oErr.CR_Msg(262, 16, "Guia de Recolh. Rescisório")
            fPesqPrRmgEmp = -1
            If Not Rst Is Nothing Then Rst.Close()
            Rst = Nothing
            wSql = ""
            Exit Function
        End If

        fPesqPrRmgEmp = 0
L0:
        If Not Rst Is Nothing Then Rst.Close()
        Rst = Nothing
        wSql = ""
        Exit Function
L1:
        Select Case CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Guia de Rec. Rescisório")
            Case 4
                Resume
            Case 5
                Resume Next
        End Select

        fPesqPrRmgEmp = -1
        Resume L0
    End Function
    ''' <summary>
    ''' Keeps iNroFilial in step with the combo. The value is used by the SQL filter, the report
    ''' formula, the filial parameter reads and the lotação picklist.
    ''' </summary>
    Private Sub cbFilial_Click() Handles cbFilial.Click
        If cbFilial.ListIndex = -1 Then
            iNroFilial = -1
        Else
            iNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
        End If
    End Sub

    'TROCA OS RISCOS POR X NAS MÁSCARAS
    Private Sub sImprime(ByRef Index As Short)

        ' Runs the whole generation. It validates the dates, builds the masks, clears and refills
        ' GRFP_FGTSANT, reads the parameters, then sets up and runs the report. Index 0 comes from
        ' the toolbar and selects report rrgrfc; Index 1 comes from cmdImprime, selects rrgrcl,
        ' strips accents from the contact name and compacts the dissídio date.
        Dim i, mes, pMes As Short
        Dim pAno As Short
        Dim pDtIniRes As System.Object
        Dim pDtFimRes As System.Object
        Dim NomeMes As String = ""
        Dim msk_filial As String = ""
        Dim msk_CEI As String = ""
        Dim msk_PIS As String = ""
        Dim maxShow As String = ""
        Dim MascEMP As String = ""
        Dim MascCOD As String = ""
        Dim maxCEI As String = ""
        Dim MascARENA As String = ""
        Dim MascLocalPagto As String = ""
        Dim FP, MejPP As Short
        Dim lCompAnt As Integer
        Dim lCompNova As String
        Dim lCompAntGfip As String

        Dim wStr As String = ""
        Dim iVal As Single
        Dim iValTot As Integer
        Dim iAux As Integer

        On Error GoTo L5
        ' The start, end and document dates are required. The dissídio date is checked only when
        ' it is filled in.
        If IsDate6(txeDataInicio.FormattedText) = False Then
            '    Mensagem de senão, exibida quando a Data inicial do
            '    Período estiver vazia ou fora do Período atual
            CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
            txeDataInicio.SetFocus()
            Exit Sub
        End If

        If IsDate6(txeDataFinal.FormattedText) = False Then
            '    Mensagem de Data Inválida exibida quando Data informada estiver
            '    fora do Período atual ou quando o valor informado não for uma data.
            CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
            txeDataFinal.SetFocus()
            Exit Sub
        End If

        If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataDissidio) <> "" Then

            If IsDate6(txeDataDissidio.FormattedText) = False Then
                CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
                txeDataDissidio.SetFocus()
                Exit Sub
            End If


        End If

        If IsDate6(txeDtDoc.FormattedText) = False Then

            CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
            txeDtDoc.SetFocus()
            Exit Sub
        End If


        ' Kept as formatted text; CDate converts these later when the report date range is
        ' written.
        pDtIniRes = txeDataInicio.FormattedText
        pDtFimRes = txeDataFinal.FormattedText

        'verifica as mascaras  ***********************************************************
        If (CR77Lib.oModObj.CR_fGetMascEdicao(4, "global", MascEMP, maxShow) > 0) Then
            CR77Lib.oErr.CR_Msg(30, 16, "Crítica")
            Exit Sub
        End If
        '***********************************************************************************
        If (CR77Lib.oModObj.CR_fGetMascEdicao(5, "global", MascCOD, maxCEI) > 0) Then
            CR77Lib.oErr.CR_Msg(31, 16, "Crítica")
            Exit Sub
        End If
        '***********************************************************************************
        If (CR77Lib.oModObj.CR_fGetMascEdicao(14, "global", MascARENA, MascLocalPagto) > 0) Then
            CR77Lib.oErr.CR_Msg(34, 16, "Crítica")
            Exit Sub
        End If

        ' Each mask is scanned for at most 30 characters and stops at the first space. "@" becomes
        ' "X", "\" is dropped and any other character is copied, so "@@\.@@" becomes "XX.XX". Past
        ' the end of the string, Mid returns "" and nothing is added.
        For i = 1 To 30
            Select Case UCase(Mid(maxShow, i, 1))
                Case " "
                    Exit For
                Case "@"
                    msk_filial = msk_filial & "X"
                Case "\"
                Case Else
                    msk_filial = msk_filial & Mid(maxShow, i, 1)
            End Select
        Next i

        For i = 1 To 30
            Select Case UCase(Mid(maxCEI, i, 1))
                Case " "
                    Exit For
                Case "@"
                    msk_CEI = msk_CEI & "X"
                Case "\"
                Case Else
                    msk_CEI = msk_CEI & Mid(maxCEI, i, 1)
            End Select
        Next i

        For i = 1 To 30
            Select Case UCase(Mid(MascLocalPagto, i, 1))
                Case " "
                    Exit For
                Case "@"
                    msk_PIS = msk_PIS & "X"
                Case "\"
                Case Else
                    msk_PIS = msk_PIS & Mid(MascLocalPagto, i, 1)
            End Select
        Next i

        ' The month of the document date becomes the MesDoc name; its day and year go straight
        ' into the DiaDoc and AnoDoc formulas.
        mes = Month(txeDtDoc.FormattedText)
        NomeMes = CR77Lib.oLib.CR_fNomeDoMes(mes, False)

        ' The code assumes PC_lCompetencia reads as YYYYMM and steps back one month. Month 07
        ' gives month 06 of the same year, and month 01 wraps to month 12 of the previous year.
        FP = Val(VB.Left(CR77Lib.PC_lCompetencia, 4))
        MejPP = Val(VB.Right(CR77Lib.PC_lCompetencia, 2))
        pAno = FP
        pMes = MejPP - 1
        If pMes = 0 Then
            pAno = FP - 1
            pMes = 12
        End If
        ' The previous competência is built back as a number in YYYYMM form; each person's
        ' fGetVlrGfipFicha call uses it to match finDataCompet.
        lCompAnt = CInt(CStr(pAno) & Format6(pMes, "0#", 0, 0))
        lCompNova = Format6(MejPP, "00", 0, 0) & Format6(FP, "0000", 0, 0)
        lCompAntGfip = Format6(pMes, "00", 0, 0) & Format6(pAno, "0000", 0, 0)

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' All of the company's rows are deleted before regenerating. This runs even when no person
        ' matches afterward.
        wStr = "DELETE FROM GRFP_FGTSANT WHERE grfCodEmpresa = '" + CR77LibLogin.HSIS.CodEmpresa + "'"
        CR77LibLogin.HSIS.BDConexao.Execute(wStr, , ADODB.ExecuteOptionEnum.adOptionUnspecified)
        ' wStr holds the shared FROM/WHERE tail used by both the COUNT and the person list. It
        ' keeps only rescisions flagged rscIdRecMesAnt = 1 that have one of the seven listed FGTS
        ' cause codes.
        wStr = " FROM FICHAFINANC_HEADER, SELECAO_RESCISAO, PESSOA_FIS_FUNC"
        wStr = wStr & " WHERE fihCodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
        wStr = wStr & " AND fihCodPessoa = rscCodPessoa"
        wStr = wStr & " AND fihCodPessoa = pffCodPessoa"
        wStr = wStr & " AND rscIdRecMesAnt = 1"
        wStr = wStr & " AND (pffFGTSCausaResc = 'I1' OR pffFGTSCausaResc = 'I2' OR pffFGTSCausaResc = 'I3'"
        wStr = wStr & " OR pffFGTSCausaResc = 'I4' OR pffFGTSCausaResc = 'I5' OR pffFGTSCausaResc = 'L' OR pffFGTSCausaResc = 'U1')"

        ' Scope: optOpc(0) is the filial, optOpc(1) is the filial plus the typed lotação, and
        ' optOpc(2) is the single person. If none is selected, no scope filter is added here.
        If optOpc(0).Value = True Then
            wStr = wStr & " AND fihNroFilial = " & iNroFilial

        ElseIf optOpc(1).Value = True Then
            wStr = wStr & " AND fihNroFilial = " & iNroFilial

            wStr = wStr & " AND fihCodLotacao = '" & Replace(txLotac.Text, "'", "''") & "'"

        ElseIf optOpc(2).Value = True Then
            wStr = wStr & " AND fihCodPessoa = " & lCodPessoa
        End If
        ' Filters by rescission date only when a start date is present; both dates were already
        ' validated above.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataInicio) <> "" Then
            wStr = wStr & " AND  pffDtRescisao BETWEEN " & CR77Lib.oLib.CR_FormatData(txeDataInicio.FormattedText, CR77LibLogin.HSIS.BDClasse)
            wStr = wStr & " AND " & CR77Lib.oLib.CR_FormatData(txeDataFinal.FormattedText, CR77LibLogin.HSIS.BDClasse)
        End If
        ' Unless PC_iTipoFlCalc is 2, the header must also match the exact vigência start,
        ' vigência end and other header keys; for type 2 the vigência dates are not compared.
        If CR77Lib.PC_iTipoFlCalc <> 2 Then
            wStr = wStr & " AND fihTipoFolhaSecund = '" & CR77Lib.PC_sTpFolha & "'"
            wStr = wStr & " AND fihDataCompet = " & CR77Lib.PC_lCompetencia
            wStr = wStr & " AND fihDtInicVigencia = " & CR77Lib.oLib.CR_FormatData(CR77Lib.PC_dDtIniVig, CR77LibLogin.HSIS.BDClasse)
            wStr = wStr & " AND fihDtFimVigencia = " & CR77Lib.oLib.CR_FormatData(CR77Lib.PC_dDtFimVig, CR77LibLogin.HSIS.BDClasse)
            wStr = wStr & " AND fihCaracFolha = " & CR77Lib.PC_iFolhaComplem
        Else
            wStr = wStr & " AND fihTipoFolhaSecund = '" & CR77Lib.PC_sTpFolha & "'"
            wStr = wStr & " AND fihDataCompet = " & CR77Lib.PC_lCompetencia
            wStr = wStr & " AND fihCaracFolha = " & CR77Lib.PC_iFolhaComplem
        End If
        Dim SqlFiltroAcesso As String
        ' Adds the user's filial and lotação access restriction so that only permitted headers are
        ' processed.
        SqlFiltroAcesso = CR77Lib.CR_GetSqlAplRestricao(CR77LibLogin.HSIS.CodEmpresa, "fihNroFilial", "fihCodLotacao", CR77Lib.oModObj.CR_TipoRestricao)
        wStr = wStr & SqlFiltroAcesso
        If Trim(Me.txIdProc.Text) <> "" Then
            wStr = wStr & " AND rscIdSelecao = '" & Replace(Me.txIdProc.Text, "'", "''") & "'"
        End If
        dsettrb = CR77LibLogin.HSIS.BDConexao.Execute("SELECT  COUNT(fihCodPessoa) AS C " & wStr, , 0)
        If dsettrb.EOF Then
            GoTo L2
        End If
        iValTot = dsettrb.Fields("c").Value
        'Se não houver Nenhuma Seleção, sai
        If iValTot = 0 Then
            GoTo L2
        End If
        ' Progress step per person: 8 persons give 12.5 each, so the bar reaches 100 on the last
        ' one. iValTot is non-zero here because 0 jumps to L2.
        iVal = 100 / iValTot
        iAux = 0
        '' ABRE A PROGRESSBAR *******************************************************************
        With CR77Lib.oProgresso
            .CR_iPermiteInterromper = False      'False = Não permite Interrupção
            .CR_iTituloJanela = "Geração Guias Rescisórias de FGTS..."
            .CR_iTituloProcesso = "Inicializando... "
            .CR_SetProgresso("", 0)     'Atualiza o progresso e verifica se o usuário cancelou o processo
        End With

        dsettrb.Close()
        ' Runs again with the same filter tail, now listing persons to loop over.
        dsettrb = CR77LibLogin.HSIS.BDConexao.Execute("SELECT  FICHAFINANC_HEADER.fihCodPessoa " & wStr, , 0)
        If dsettrb.EOF Then
            GoTo L2
        End If
        Dim ivlrgfip As Short
        While Not dsettrb.EOF
            ' A -1 from the value lookup jumps to L4 and skips the report. Rows inserted before
            ' that point are not removed here.
            ivlrgfip = fGetVlrGfipFicha(dsettrb.Fields("fihCodPessoa").Value, lCompAnt)
            If ivlrgfip = -1 Then
                GoTo L4
            End If
            wStr = "INSERT INTO GRFP_FGTSANT (grfCodEmpresa,grfCodPessoa,grfRemSem13,"
            wStr = wStr & "grfRem13Sal,grfFGTS) VALUES ("
            wStr = wStr & "'" & CR77LibLogin.HSIS.CodEmpresa
            wStr = wStr & "'," & dsettrb.Fields("fihCodPessoa").Value
            ' The three shared values are converted by CR_fDesformatVlr to be written as SQL
            ' literals.
            wStr = wStr & "," & CR77Lib.oLib.CR_fDesformatVlr(RemSem13)
            wStr = wStr & "," & CR77Lib.oLib.CR_fDesformatVlr(Rem13Sal)
            wStr = wStr & "," & CR77Lib.oLib.CR_fDesformatVlr(RecFgts) & ")"

            CR77LibLogin.HSIS.BDConexao.Execute(wStr, , ADODB.ExecuteOptionEnum.adOptionUnspecified)
            iAux = iAux + 1
            With CR77Lib.oProgresso
                .CR_iTituloProcesso = "Processando..."
                .CR_SetProgresso("", (iAux * iVal))     'Atualiza o progresso e verifica se o usuário cancelou o processo
            End With
            dsettrb.MoveNext()
            DoEvents6()
        End While
        CR77Lib.oProgresso.CR_Termina()
        Refresh()

' Reached after the loop or directly when no one matches, so the report still runs. From here on,
' any failed parameter read shows the error and skips to L4. Type 1 reads company sequences 5, 6
' and 11, and type 2 reads filial sequences 1 and 3.
L2:
        'Parâmetro de Recolhimento de Rescisões de Grupo de Rubricas

        'Pega os paramentros de Rescisão

        If CR77Lib.oFAD.CR_fGetParamGEF(1, CR77LibLogin.HSIS.CodEmpresa, 0, 5, contato) = False Then
            CR77Lib.oErr.CR_ExibeErros(CR77Lib.oFAD.CR_CodErro, CR77Lib.oFAD.CR_MsgErro, 16, "Busca Parâmetros Empresa", CR77Lib.oFAD.CR_TipoErro)
            GoTo L4
        End If

        If CR77Lib.oFAD.CR_fGetParamGEF(1, CR77LibLogin.HSIS.CodEmpresa, 0, 6, Telefone) = False Then
            CR77Lib.oErr.CR_ExibeErros(CR77Lib.oFAD.CR_CodErro, CR77Lib.oFAD.CR_MsgErro, 16, "Busca Parâmetros Empresa", CR77Lib.oFAD.CR_TipoErro)
            GoTo L4
        End If

        If CR77Lib.oFAD.CR_fGetParamGEF(1, CR77LibLogin.HSIS.CodEmpresa, 0, 11, simples) = False Then
            CR77Lib.oErr.CR_ExibeErros(CR77Lib.oFAD.CR_CodErro, CR77Lib.oFAD.CR_MsgErro, 16, "Busca Parâmetros Empresa", CR77Lib.oFAD.CR_TipoErro)
            GoTo L4
        End If

        ' The filial parameters use iNroFilial even for the individual scope, so they come from
        ' whatever filial the combo last held.
        If CR77Lib.oFAD.CR_fGetParamGEF(2, CR77LibLogin.HSIS.CodEmpresa, iNroFilial, 1, cod_empcef) = False Then
            CR77Lib.oErr.CR_ExibeErros(CR77Lib.oFAD.CR_CodErro, CR77Lib.oFAD.CR_MsgErro, 16, "Busca Parâmetros Filial", CR77Lib.oFAD.CR_TipoErro)
            GoTo L4
        End If

        If CR77Lib.oFAD.CR_fGetParamGEF(2, CR77LibLogin.HSIS.CodEmpresa, iNroFilial, 3, cod_ativ) = False Then
            CR77Lib.oErr.CR_ExibeErros(CR77Lib.oFAD.CR_CodErro, CR77Lib.oFAD.CR_MsgErro, 16, "Busca Parâmetros Filial", CR77Lib.oFAD.CR_TipoErro)
            GoTo L4
        End If

        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        ' This selection formula mirrors the SQL filter in {TABLE.field} syntax with Date(y,m,d)
        ' literals. Here the vigência start is compared with >= and the vigência end with <= (the
        ' end only when PC_iTipoFlCalc is not 2).
        wStr = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
        wStr = wStr & " and {GPRS.grpCodEmpresa} ='" & CR77LibLogin.HSIS.CodEmpresa & "'"
        wStr = wStr & " and {FICHAFINANC_HEADER.fihDataCompet} =" & CR77Lib.PC_lCompetencia

        wStr = wStr & " and {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & CR77Lib.PC_sTpFolha & "'"
        wStr = wStr & " and {FICHAFINANC_HEADER.fihDtInicVigencia} >= Date(" & VB.Year(CDate(CR77Lib.PC_dDtIniVig)) & "," & VB.Month(CDate(CR77Lib.PC_dDtIniVig)) & "," & VB.Day(CDate(CR77Lib.PC_dDtIniVig)) & ")"
        wStr = wStr & " and {FICHAFINANC_HEADER.fihCaracFolha} = " & CR77Lib.PC_iFolhaComplem
        ' The rescission range "in Date(...) to Date(...)" is inclusive at both ends and uses the
        ' validated start and end dates.
        wStr = wStr & " AND {PESSOA_FIS_FUNC.pffDtRescisao} in Date(" & VB.Year(CDate(pDtIniRes)) & "," & VB.Month(CDate(pDtIniRes)) & "," & VB.Day(CDate(pDtIniRes)) & ")"
        wStr = wStr & " to  Date(" & VB.Year(CDate(pDtFimRes)) & "," & VB.Month(CDate(pDtFimRes)) & "," & VB.Day(CDate(pDtFimRes)) & ")"
        If opGrupo(1).Value = True Then
            wStr = wStr & " AND {GRUPAMENTO_RUBRICA.grrCodGrupo} = " & wgCodGrupo
        Else
            wStr = wStr & " AND {GRUPAMENTO_RUBRICA.grrCodGrupo} = 12"
        End If
        ' Unlike the SQL, the final Else also covers the case where no option is selected,
        ' filtering by lCodPessoa.
        If optOpc(0).Value = True Then
            wStr = wStr & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial

        ElseIf optOpc(1).Value = True Then
            wStr = wStr & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial & " and {FICHAFINANC_HEADER.fihCodLotacao} = '" & txLotac.Text & "'"

        Else
            wStr = wStr & " AND {FICHAFINANC_HEADER.fihCodPessoa} =" & lCodPessoa
        End If

        If CR77Lib.PC_iTipoFlCalc <> 2 Then
            wStr = wStr & " AND {FICHAFINANC_HEADER.fihDtFimVigencia} <= Date(" & VB.Year(CDate(CR77Lib.PC_dDtFimVig)) & "," & VB.Month(CDate(CR77Lib.PC_dDtFimVig)) & "," & VB.Day(CDate(CR77Lib.PC_dDtFimVig)) & ")"
        End If
        If Trim(Me.txIdProc.Text) <> "" Then
            wStr = wStr & " AND {SELECAO_RESCISAO.rscIdSelecao} = '" & Me.txIdProc.Text & "'"
        End If

        Dim wSqlFilial As String = ""
        ' Report-syntax counterpart of the access restriction added to the SQL.
        wSqlFilial = CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", CR77Lib.oModObj.CR_TipoRestricao)
        wStr = wStr & wSqlFilial

        Report1.SelectionFormula = wStr

        ' Formula slots 0 to 12 are filled in a fixed order; the second argument is the slot
        ' index.
        Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 0)
        Report1.SetFormula("maskImpFilial= '" & msk_filial & "'", 1)
        Report1.SetFormula("maskImpCEI= '" & msk_CEI & "'", 2)
        Report1.SetFormula("maskImpPIS= '" & msk_PIS & "'", 3) 'PIS
        Report1.SetFormula("CodAtivEcon= '" & cod_ativ & "'", 4)
        ' For Index 1, the contact name is passed without accents.
        If Index = 0 Then
            Report1.SetFormula("PessoaContato= '" & Trim(contato) & "'", 5)
        Else
            Report1.SetFormula("PessoaContato= '" & CR77Lib.oLib.CR_fEliminaAcentos(Trim(contato), False) & "'", 5)
        End If
        Report1.SetFormula("DiaDoc= " & DateAndTime.Day(txeDtDoc.FormattedText), 6)
        Report1.SetFormula("MesDoc= '" & NomeMes & "'", 7)
        Report1.SetFormula("AnoDoc= " & Year(txeDtDoc.FormattedText), 8)
        Report1.SetFormula("ImpCodTot= " & ckImpTotais.Value, 9)
        Report1.SetFormula("Simples= '" & simples & "'", 10)
        Report1.SetFormula("TelefoneContato= '" & Trim(Telefone) & "'", 11)
        ' An empty dissídio date is sent as ''. For Index 1, DD/MM/YYYY is reduced to DDMMYYYY by
        ' taking characters 1–2, 4–5 and 7–10.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataDissidio) <> "" Then
            If Index = 0 Then
                Report1.SetFormula("DtDissidio='" & txeDataDissidio.FormattedText & "'", 12)
            Else
                Report1.SetFormula("DtDissidio='" & Mid(txeDataDissidio.FormattedText, 1, 2) & Mid(txeDataDissidio.FormattedText, 4, 2) & Mid(txeDataDissidio.FormattedText, 7, 4) & "'", 12)
            End If
        Else
            Report1.SetFormula("DtDissidio=''", 12)
        End If

        If Index = 0 Then
            Report1.Destination = 0
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrgrfc", False, 0)
        Else
            Report1.Destination = 0
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrgrcl", False, 0)
        End If
        ' Action(1) runs the report, and a False return shows the manager's error code and
        ' message.
        If Report1.Action(1) = False Then
            CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

' Every path ends here, including errors and early parameter failures. CR_Termina also runs when
' the progress window was never opened, and the cursor is restored.
L4:
        CR77Lib.CR_ReleaseObject(dsettrb)
        CR77Lib.oProgresso.CR_Termina()
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
' Any runtime error is shown and control resumes at L4 for cleanup.
L5:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Refresh()

        Resume L4
        Resume
    End Sub

    ''' <summary>
    ''' The form button prints the rrgrcl variant, Index 1.
    ''' </summary>
    Private Sub cmdImprime_Click() Handles cmdImprime.Click
        Call sImprime(1)
    End Sub

    ''' <summary>
    ''' Opens the picklist for the given Index: 0 for lotação within the current filial and the
    ''' user's restrictions, 1 for selection ids, and 4 for rubric groups. The hourglass set here is
    ''' reset in PL1_Change or PL1_TrapError.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Dim wSql As String = ""
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)

        ' Indice is returned unchanged in PL1_Change, which uses it to route the result.
        PL1.Indice = Index
        Select Case Index
            Case 0
                PL1.Tipo = CRPLst80.crEnumTipoPickList.vbPlFilial
                PL1.Titulo = "Lotação"

                PL1.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                PL1.NroFilial = iNroFilial

                PL1.Restricao = CR77Lib.oModObj.CR_TipoRestricao
                PL1.UserGrupo = CR77LibLogin.HSIS.UsrNivel

                PL1.UserID = CR77LibLogin.HSIS.UsrNome
            Case 1
                PL1.Tipo = CRPLst80.crEnumTipoPickList.vbPlPadrao
                PL1.Titulo = "Identificação de Seleção"
                PL1.TituloCol2 = "Cód. Empresa"
                ' Lists distinct selection ids of non-candidate persons of the company whose
                ' rescission competência equals PC_lCompetOrig.
                PL1.Campo1 = "DISTINCT rscIdSelecao"
                PL1.Campo2 = "mteCodEmpresa"
                wSql = "SELECAO_RESCISAO, MATRICULA_EXTERNA "
                wSql = wSql & " WHERE mteCodEmpresa='" & CR77LibLogin.HSIS.CodEmpresa & "'"
                wSql = wSql & " AND mteCandidato=0"
                wSql = wSql & " AND mteCodPessoa=rscCodPessoa"
                wSql = wSql & " AND rscCompetRescisao=" & CR77Lib.PC_lCompetOrig

                PL1.Sql = wSql
                PL1.SqlOrdCod = "ORDER BY rscIdSelecao ASC"

            Case 4
                'Grupo de Rubricas
                PL1.Tipo = CRPLst80.crEnumTipoPickList.vbPlPadrao
                PL1.Titulo = "Grupos de Rubricas"

                PL1.Campo1 = "grpCodGrupo"
                PL1.Campo2 = "grpDenominacao"
                ' Groups are read from the rubric company P_EmpRubrica, the same one
                ' fGetVlrGfipFicha filters on.
                PL1.Sql = "GRUPO WHERE grpCodEmpresa='" & CR77Lib.P_EmpRubrica & "'"
                PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"

        End Select
        PL1.Ativa()
    End Sub

    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
    End Sub

    ''' <summary>
    ''' A successful selection stores the person and switches to the individual scope. A failed one
    ''' clears lCodPessoa, disables that option and falls back to option 0 if it was selected.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        DoEvents6()
        If Status = True Then
            lCodPessoa = CRMATR1.CR_oCodPessoa
            optOpc(2).Enabled = True
            optOpc(2).Value = True
        Else
            lCodPessoa = -1
            optOpc(2).Enabled = False
            If optOpc(2).Value Then optOpc(0).Value = True
        End If
    End Sub

    ''' <summary>
    ''' SAI closes the form; IMPRIME prints the rrgrfc variant, Index 0. Errors are shown, and the
    ''' cursor is reset at L2.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo L3
        Select Case Button.Key
            Case "SAI"
                Unload6(Me)
                Exit Sub
            Case "IMPRIME"
                Call sImprime(0)
        End Select

L2:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L3:
        CR77Lib.CR_sExibeMsg(Err.Number, "Operação")
        Resume L2
    End Sub

    Private Sub Form_Activate() Handles MyBase.Activate
        ' Without a payroll type the filters cannot be built, so the form closes right away.
        If Len6(CR77Lib.PC_sTpFolha) = 0 Then
            CR77Lib.oErr.CR_Msg(131, 16, "Guia de Recolhimento Rescisório")
            Unload6(Me)
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Prepares the report manager, toolbar, filial combo and person selector. The form closes if
    ''' the selector fails to start.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID((Me))
        Icon = CR77LibView.FMDI.Icon

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
        ' This counter increment is paired with the decrement in Form_Unload.
        CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo + 1

        With CRTBAR1
            .CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
            .CR_SetBarra("0000001")
        End With

        CR77Lib.oModObj.CR_sCarregaFiliais(cbFilial, 2)

        ' FrameGRFC is shown only for CustomID "CST0001".
        If CR77LibLogin.HSIS.CustomID = "CST0001" Then
            FrameGRFC.Visible = True
        Else
            FrameGRFC.Visible = False
        End If
        ' The rescission date range defaults to the current vigência period.
        txeDataInicio.Text = CR77Lib.PC_dDtIniVig
        txeDataFinal.Text = CR77Lib.PC_dDtFimVig
        lblLotacao.Caption = ""
        lCodPessoa = -1
        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.vbPessoa
            .Pessoa = CRSelMat80.crEnumTipoPessoa.vbFisJur
            .Situacao = CRSelMat80.crEnumUltimaSituacao.vbTodas
            .PermiteSelecao = True
            .TituloQuadro = "Emissão Individual"
        End With

        If CRLibMatric.CR_fStartMATRIC(CRMATR1) = False Then
            Call Unload6(Me)
            Exit Sub
        End If

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        'Pula o erro para o caso do desenvolvedor de programação alterar
        'a posição de chamada e não colocar esse objeto como NOTHING.
        'Somente isso não representa nennhum problema no restante do
        'programa. Nosso objetivo maior é garantir que no final da aplicação
        'não fique nenhum objeto sujo na memória.
        On Error Resume Next

        ' The recordset is cleared and the generation counter raised in Form_Load is taken back
        ' down.
        dsettrb = Nothing
        CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo - 1

    End Sub

    Private Sub optOpc_Click(ByRef Index As Short)

        ' Changing the scope clears any chosen lotação. The lotação picker is re-enabled only when
        ' option 1 is selected.
        cmdPLst(0).Enabled = False
        txLotac.Text = ""
        lblLotacao.Caption = ""

        If optOpc(1).Value Then
            cmdPLst(0).Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Applies the picklist result only when Status is True, by Indice. 0 fills the lotação code
    ''' and name, 1 fills the selection id, and 4 stores the group and selects opGrupo(1) so the
    ''' group takes effect.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status = True Then
            Select Case Indice
                Case 0
                    Me.txLotac.Text = PL1.Retorno1
                    Me.lblLotacao.Caption = PL1.Retorno2
                Case 1
                    Me.txIdProc.Text = PL1.Retorno1
                Case 4
                    wgCodGrupo = Val(PL1.Retorno1)

                    txDenomGrupo.Text = PL1.Retorno2
                    opGrupo(1).Value = True
            End Select

        End If
        ' Restores the cursor set in cmdPLst_Click, whether or not a value was chosen.
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Shows the picklist error and restores the cursor, since PL1_Change may not run in that case.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub
End Class
