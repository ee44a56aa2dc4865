''' <summary>
''' Collects print filters on a form and produces a report over the FICHAFINANC_HEADER payroll rows,
''' either through the report manager's print action or as one PDF file per GRPS code and company
''' pair. The pick-list buttons all drive the single PL1 control through cmdPLst_Click, and its
''' Change event writes the chosen codes back into text boxes and into the shared fields sLotac,
''' nroPrm and semdCodRelat, then selects the matching scope option. CRMATR1's Resposta event fills
''' lCodPessoa and, in multi-person mode, sListaCodPes. sImprime runs from the toolbar IMPRIME key
''' and reads those fields together with values defined outside this class (the PC_ and P_Emp
''' prefixes, HSIS) to build the selection formula. Form_Load must run before printing, because it
''' creates Report1, fills the branch and sheet-type lists and lays out the optional team controls.
''' </summary>
Class f76ReciboPagtoImp1

    ''' <summary>
    ''' Person code from the CRMATR1 selector. It is set to -1 when a selection fails, and the
    ''' individual tab rejects both 0 and -1.
    ''' </summary>
    Dim lCodPessoa As Integer
    ''' <summary>
    ''' Branch number taken from cbFilial's ItemData, or -1 when no item is selected. It feeds the
    ''' branch, lotation and GRPS filters in both the scan query and the report formula.
    ''' </summary>
    Dim iNroFilial As Short
    ''' <summary>
    ''' Code returned by pick list 1. CR_f76GetNomeExtRel turns it into the report file that
    ''' sImprime loads.
    ''' </summary>
    Dim semdCodRelat As String = ""
    ''' <summary>
    ''' Lotation code from pick list 0. In structure mode only its first NroPosLot characters are
    ''' used, as a startswith prefix.
    ''' </summary>
    Dim sLotac As String = ""
    ''' <summary>
    ''' Value returned by pick list 5. It is passed to CR_f76LotacaoNroPosicoes to get the prefix
    ''' length, and a cancelled pick resets it to 0.
    ''' </summary>
    Dim nroPrm As Short
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Shared recordset reused in turn for the row count, the detail scan and the GRPS list;
    ''' Form_Unload closes it.
    ''' </summary>
    Dim dsettrb As ADODB.Recordset
    ''' <summary>
    ''' Comma-separated person codes collected while optOpc(6) is on, for example "12,45". They are
    ''' placed inside [ ] in the report formula, and any option click or cmdLimpaColab clears them.
    ''' </summary>
    Dim sListaCodPes As String = ""
    ''' <summary>
    ''' Set in Form_Load to 0, 1 or 2 from a module option; only a non-zero value shows the team
    ''' filter controls.
    ''' </summary>
    Dim A_TipoRateioProjeto As String = ""
    Public optOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public txeCompet As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public opEstrLot As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    ''' <summary>
    ''' The constructor builds the control arrays after InitializeComponent, so the designer
    ''' controls already exist when they are grouped. ObjectIsInitializing brackets the setup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optOrdem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOrdem_001, optOrdem_000})
        txeCompet = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {txeCompet_000, txeCompet_001})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_006, optOpc_000, optOpc_001, optOpc_003, optOpc_004, optOpc_002, optOpc_005, optOpc_006, optOpc_007})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_001, cmdPLst_000, cmdPLst_005, cmdPLst_003})
        opEstrLot = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opEstrLot_000, opEstrLot_001})
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' ListIndex -1 means no branch is chosen. That -1 is then carried into the branch filters and
    ''' the lotation pick list.
    ''' </summary>
    Private Sub cbFilial_Click() Handles cbFilial.Click
        If Me.cbFilial.ListIndex = -1 Then
            iNroFilial = -1
        Else
            iNroFilial = Me.cbFilial.ItemData(cbFilial.ListIndex)
        End If
    End Sub

    ''' <summary>
    ''' Produces the report in one of two ways, depending on the active tab. Tab 0 validates the
    ''' batch filters, can run a zero-net scan, builds a selection formula, and then prints or
    ''' exports one PDF per GRPS. Any other tab jumps to Funcionario and prints one person's report
    ''' across a range of competences. Control moves between labels with GoTo: Imp can be re-entered
    ''' for a retry, Fim is the common exit, ErrLbl handles runtime errors, and Err_Label dispatches
    ''' retries.
    ''' </summary>
    Private Sub sImprime()
        ' Stack of resume targets for Err_Label. The only value pushed is 1, which sends control
        ' back to Imp.
        Dim sTa As New Stack(Of Integer)
        Dim i As Short
        ' Starts at 0, so the first pass through Imp sends every formula. The retry sets it to 1,
        ' which skips the formula block and turns a repeated 20510 into message 217 instead of
        ' another retry.
        Dim iVez As Short
        Dim dpTmp As String = ""
        Dim sNomExtRel As String = ""
        Dim sParam As String = ""
        Dim SqlStr As String = ""
        Dim SqlOrderBy As String = ""
        Dim sPrmEstrut As String = ""
        Dim NroPosLot As Short
        Dim x As Short, sSubRel As String = ""
        Dim SqlCount As String = ""
        Dim iQtsReg As Integer
        Dim objSQL As CRSql80.CRSql  'Instancia do objeto Gerador de SQL
        Dim lProgres As Single
        Dim iProgres As Integer
        ' Zero-net mode from CR_fGetLiqZeroFolha. With 0 no scan runs. With 1 a person is excluded
        ' when rubric 999 is zero. With any other non-zero value a person is excluded only when
        ' every other scanned rubric is also zero.
        Dim liquidoZerado As Short, lContaPess As Integer, bRubEspTdZerada As Boolean
        Dim bTodasRubricasZero As Boolean
        Dim sPessoasLiqZerado As String = ""
        Dim bTodosTipos As Boolean
        Dim sTpFolha As String = ""
        Dim sListaTpFol As String = ""


        ' Every check between here and Funcionario applies only to the batch tab.
        If Me.SSTab.Tab <> 0 Then GoTo Funcionario

        ' Multi-person mode needs at least one person already picked through CRMATR1.
        If Me.optOpc(6).Value And Me.sListaCodPes = "" Then
            oErr.CR_Msg(190, vbInformation, "Crítica")
            Exit Sub
        End If
        ' A report layout must first be chosen through pick list 1; otherwise focus goes to that
        ' button.
        If Me.txNmRel.Text = "" Then
            oErr.CR_Msg(24, vbInformation, "Crítica")
            Me.cmdPLst(1).SetFocus()
            Exit Sub
        End If
        ' Lotation scope needs a lotation code, and focus is sent to its pick-list button.
        If Me.optOpc(2).Value Then
            If Me.txLotac.Text = "" Then
                oErr.CR_Msg(24, vbInformation, "Crítica")
                Me.cmdPLst(0).SetFocus()
                Exit Sub
            End If
        End If
        ' GRPS scope needs a GRPS code, and focus is sent to its pick-list button.
        If Me.optOpc(5).Value Then
            If Me.txCodGRPS.Text = "" Then
                oErr.CR_Msg(24, vbInformation, "Crítica")
                Me.cmdPLst(3).SetFocus()
                Exit Sub
            End If
        End If
        ' Structure mode needs a subdivision from pick list 5. NroPosLot computed here becomes the
        ' prefix length used for sLotac when the formula is built.
        If Me.opEstrLot(1).Value Then
            If Me.txSubDvLot.Text = "" Then
                oErr.CR_Msg(449, vbInformation, "Crítica")
                Me.cmdPLst(5).SetFocus()
                Exit Sub
            Else
                NroPosLot = oModObj.CR_f76LotacaoNroPosicoes(nroPrm)
            End If
        End If
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' From here, runtime errors go to ErrLbl, which reports them and restores the cursor and
        ' progress display. Earlier exits happen before the hourglass is shown.
        On Error GoTo ErrLbl

        ' The zero-net scan is skipped in single-person and multi-person modes.
        If Not (Me.optOpc(3).Value Or Me.optOpc(6).Value) Then

            '-------------------------------------------------------
            '---------------<CST-0189>------------------------------
            'Rotina de verifica se funcionário possui apenas rubrica
            'liquida zerada
            '//////////////////////////////////////////////////////
            liquidoZerado = oModObj.CR_fGetLiqZeroFolha(P_EmpTpFolha, PC_sTpFolha)
            ' The FROM/WHERE text is built once and reused for the COUNT query and the detail
            ' query. The $[..], % and @ markers are left for CR_Traduz, which turns them into the
            ' SQL exposed as CR_SQLGerado.
            If liquidoZerado Then
                SqlStr = " FROM ((FICHAFINANC_HEADER H INNER JOIN FICHAFINANC_DETALHE D"
                SqlStr &= " ON H.fihCodPessoa=D.finCodPessoa AND H.fihDataCompet=D.finDataCompet"
                SqlStr &= "  AND H.fihTipoFolha=D.finTipoFolha AND H.fihTipoFolhaSecund=D.finTipoFolhaSecund"
                SqlStr &= "  AND H.fihDtInicVigencia=D.finDtInicVigencia "
                SqlStr &= "  AND H.fihCaracFolha=D.finCaracFolha)"
                SqlStr &= " INNER JOIN RUBRICA R"
                SqlStr &= "  ON D.finCodigoRubrica=R.rubCodigoRubrica)"
                SqlStr &= " WHERE "
                ' optOpc(4) leaves out the company condition, so rows of every company are
                ' scanned.
                If Not Me.optOpc(4).Value Then '<> Geral
                    SqlStr &= "H.fihCodEmpresa =$[" & HSIS.CodEmpresa & "] AND"
                End If
                ' Rows kept are rubric 999 plus every rubric typed P or D. The loop below tests
                ' rubric 999 separately from all the others.
                SqlStr &= " (D.finCodigoRubrica = %" & 999
                SqlStr &= " OR (R.rubTipo = $[P] OR R.rubTipo = $[D]))"
                ' When PC_iTipoFlCalc is 2, the validity-date bounds are left out, so every
                ' validity period of the competence and sheet type is scanned.
                If PC_iTipoFlCalc <> 2 Then 'Se não for para tipo de Cálculo == 2 ([Ambas=>Normal E Complementar)
                    SqlStr &= " AND H.fihTipoFolhaSecund = $[" & PC_sTpFolha
                    SqlStr &= "] AND H.fihDataCompet = %" & PC_lCompetencia
                    SqlStr &= " AND H.fihDtInicVigencia = @" & PC_dDtIniVig
                    SqlStr &= " AND H.fihDtFimVigencia = @" & PC_dDtFimVig
                    SqlStr &= " AND H.fihCaracFolha = %" & PC_iFolhaComplem
                Else 'Acrescentado para verificação <CST-0890>
                    '------------------------------------------------------------
                    SqlStr &= " AND H.fihTipoFolhaSecund = $[" & PC_sTpFolha
                    SqlStr &= "] AND H.fihDataCompet = %" & PC_lCompetencia
                    SqlStr &= " AND H.fihCaracFolha = %" & PC_iFolhaComplem
                End If
                CR77Lib.CR_GetSqlAplRestricao(CR77LibLogin.HSIS.CodEmpresa, "fihNroFilial", "fihCodLotacao", oModObj.CR_TipoRestricao())
                ' The scope conditions follow those of the report formula built under Imp, so the
                ' scan looks at the same branch, lotation and GRPS rows the report will show.
                If Me.optOpc(1).Value Then 'Filial
                    SqlStr &= " AND H.fihNroFilial = %" & iNroFilial
                ElseIf Me.optOpc(2).Value Then
                    SqlStr &= " AND H.fihNroFilial = %" & iNroFilial
                    If Me.opEstrLot(0).Value Then
                        SqlStr &= " AND H.fihCodLotacao = $[" & txLotac.Text & "]"
                    End If
                Else
                    If Me.optOpc(3).Value Then
                        SqlStr &= " AND H.fihCodPessoa = %" & lCodPessoa
                    End If
                    If Me.optOpc(5).Value And Trim(Me.txCodGRPS.Text) <> "" Then
                        SqlStr &= " AND H.fihNroFilial = %" & iNroFilial & " AND H.fihCodGRPS = %" & Me.txCodGRPS.Text
                    End If
                End If

                SqlOrderBy = " ORDER BY H.fihCodPessoa ASC"
                ' Counting first gives the progress step, and it stops the run with message 289
                ' when no rows match.
                SqlCount = "SELECT COUNT(*) AS C "

                objSQL = oSQL
                If Not objSQL.CR_Traduz(SqlCount & SqlStr, False) Then
                    CR77Lib.oErr.CR_ExibeErros(1019, objSQL.CR_MsgErro & vbNewLine & objSQL.CR_SQLGerado, 16, "Verificação Líquidos Zerados", 0)
                    GoTo Fim
                Else
                    dsettrb = HSIS.BDConexao.Execute(objSQL.CR_SQLGerado, , 0)
                End If
                objSQL = Nothing


                ' Progress step example: 400 rows give lProgres = 0.25, so each processed row
                ' advances the bar by a quarter of a percent.
                iQtsReg = dsettrb.Fields("c").Value
                If iQtsReg = 0 Then
                    oErr.CR_ExibeErros(289, "", 16, "Crítica", 1)
                    GoTo Fim
                End If
                'Acerta parametros de progresso
                lProgres = 100 / iQtsReg
                iProgres = 0
                If CR77LibView.CR_fSetProgresso("Verificação Líquidos Zerados...", 2, "Inicializando... ", "", 0) Then
                End If

                ' The detail query sorts by person, so each person's rows arrive together. The
                ' inner loop depends on this to group them.
                SqlCount = "SELECT  D.*"
                'Inicia varredura
                objSQL = oSQL
                If Not objSQL.CR_Traduz(SqlCount & SqlStr & SqlOrderBy, False) Then
                    CR77Lib.oErr.CR_ExibeErros(1019, objSQL.CR_MsgErro & vbNewLine & objSQL.CR_SQLGerado, 16, "Verificação Líquidos Zerados", 0)
                    GoTo Fim
                Else
                    dsettrb = HSIS.BDConexao.Execute(objSQL.CR_SQLGerado, , 0)
                End If
                objSQL = Nothing
                sPessoasLiqZerado = ""
                ' Each pass of the outer loop handles one person. The two flags start in their
                ' neutral state for every person.
                Do While Not dsettrb.EOF
                    lContaPess = dsettrb.Fields("finCodPessoa").Value
                    bRubEspTdZerada = False
                    bTodasRubricasZero = True
                    ' The inner loop consumes rows while the person code stays the same. It leaves
                    ' on EOF before reading the next code, and the outer condition then ends the
                    ' scan.
                    Do While lContaPess = dsettrb.Fields("finCodPessoa").Value
                        If dsettrb.Fields("finCodigoRubrica").Value = 999 Then
                            ' Values are passed through CR_fFormataValor before being compared
                            ' with zero, both for rubric 999 here and for the other rubrics below.
                            If oLib.CR_fFormataValor(Me.dsettrb.Fields("finValorMonetario").Value) = 0 Then
                                bRubEspTdZerada = True
                            End If
                        Else
                            If oLib.CR_fFormataValor(Me.dsettrb.Fields("finValorMonetario").Value) <> 0 Then
                                bTodasRubricasZero = False
                            End If
                        End If
                        iProgres = iProgres + 1
                        If CR77LibView.CR_fSetProgresso("Verificação Líquidos Zerados...", 1, "Processando...", "", iProgres * lProgres) Then
                        End If
                        dsettrb.MoveNext()
                        If dsettrb.EOF Then
                            Exit Do
                        End If
                        VBLibrary.VB6Methods.DoEvents6()
                    Loop
                    ' Example: person 12 has rubric 999 at zero and a P rubric at 150. In mode 1
                    ' that person is excluded; in any other mode they stay, because not every
                    ' rubric is zero.
                    If liquidoZerado = 1 Then
                        If bRubEspTdZerada Then
                            ' Builds a comma list without a leading comma, for example "12" and
                            ' then "12,45". The list is later wrapped in IN [..].
                            If Trim(sPessoasLiqZerado) = "" Then
                                sPessoasLiqZerado = lContaPess
                            Else
                                sPessoasLiqZerado = sPessoasLiqZerado & "," & lContaPess
                            End If
                        End If
                    Else
                        If bRubEspTdZerada And bTodasRubricasZero Then
                            If Trim(sPessoasLiqZerado) = "" Then
                                sPessoasLiqZerado = lContaPess
                            Else
                                sPessoasLiqZerado = sPessoasLiqZerado & "," & lContaPess
                            End If
                        End If
                    End If
                Loop
                Call CR77Lib.CR_sResetProgresso()
                Me.Refresh()
            End If
        End If

' Retry entry point. The preview settings and server logon are applied again on every pass.
Imp:
        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
        ' An empty SubreportToChange makes the following logon and formulas target the main report
        ' rather than a subreport.
        Me.Report1.SubreportToChange = ""

        Me.Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD())

        sNomExtRel = oModObj.CR_f76GetNomeExtRel("RECPAGTO", Me.semdCodRelat)
        sParam = ""
        ' Holds the same filter as sParam, except that its dates are formatted for the database
        ' instead of as report Date() calls. The PDF path turns it into plain SQL.
        Dim SqlStrQrd As String = ""
        ' optOpc(4) omits the company condition, so the report covers every company.
        If Not Me.optOpc(4).Value Then
            sParam = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & HSIS.CodEmpresa & "' AND "
        End If
        sParam = sParam & "{FICHAFINANC_HEADER.fihDataCompet} =" & PC_lCompetencia
        sParam = sParam & " and {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & PC_sTpFolha & "' "
        sParam = sParam & " and {FICHAFINANC_HEADER.fihCaracFolha} = " & PC_iFolhaComplem
        If Me.optOpc(1).Value Then 'Filial
            sParam = sParam & " and {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial
        ElseIf Me.optOpc(2).Value Then
            sParam = sParam & " and {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial
            If Me.opEstrLot(0).Value Then
                ' Single quotes are doubled so a code containing a quote does not end the literal
                ' early.
                sParam = sParam & " and {FICHAFINANC_HEADER.fihCodLotacao} = '" & Replace(txLotac.Text, "'", "''") & "'"
            Else
                ' Prefix example: sLotac "010203" with NroPosLot 4 gives startswith '0102', which
                ' matches every lotation under that level.
                sParam = sParam & " and {FICHAFINANC_HEADER.fihCodLotacao} startswith '" & Replace(Microsoft.VisualBasic.Left(sLotac, NroPosLot), "'", "''") & "'"
            End If

        ElseIf Me.optOpc(7).Value Then
            sParam = sParam & " and {FICHAFINANC_HEADER.fihCodTime} ='" & Replace(txTime.Text, "'", "''") & "'"
        Else
            If Me.optOpc(3).Value Then
                sParam = sParam & " and {FICHAFINANC_HEADER.fihCodPessoa} =" & lCodPessoa
            End If
            If Me.optOpc(5).Value And Trim(Me.txCodGRPS.Text) <> "" Then
                sParam = sParam & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial & " and {FICHAFINANC_HEADER.fihCodGRPS} = " & Me.txCodGRPS.Text
            End If
            If Me.optOpc(6).Value Then
                sParam = sParam & " AND {FICHAFINANC_HEADER.fihCodPessoa} in [" & Me.sListaCodPes & "]"
            End If
        End If
        ' From here the two strings differ only in date syntax. The report formula gets
        ' Date(year,month,day); SqlStrQrd gets CR_FormatData output for the database class in
        ' HSIS.BDClasse.
        SqlStrQrd = sParam
        sParam = sParam & " and {FICHAFINANC_HEADER.fihDtInicVigencia} >= " & "Date(" & Year(CDate(PC_dDtIniVig)) & "," & Month(CDate(PC_dDtIniVig)) & "," & DateAndTime.Day(CDate(PC_dDtIniVig)) & ") "
        SqlStrQrd = SqlStrQrd & " and FICHAFINANC_HEADER.fihDtInicVigencia >= " & CR77Lib.oLib.CR_FormatData(PC_dDtIniVig, HSIS.BDClasse)
        ' When PC_iTipoFlCalc is 2, only the lower validity bound is applied.
        If PC_iTipoFlCalc <> 2 Then 'Só verifica datas se não escolhido Ambas
            sParam = sParam & " and {FICHAFINANC_HEADER.fihDtFimVigencia} <= " & "Date(" & Year(CDate(PC_dDtFimVig)) & "," & Month(CDate(PC_dDtFimVig)) & "," & DateAndTime.Day(CDate(PC_dDtFimVig)) & ")"
            SqlStrQrd = SqlStrQrd & " and FICHAFINANC_HEADER.fihDtFimVigencia <= " & CR77Lib.oLib.CR_FormatData(PC_dDtFimVig, HSIS.BDClasse)
        End If
        ' defini se formata estrutura de lotação
        If P_EmpLotac = "000" Then
            sParam = sParam & " and {LOTACAO.lotCodEmpresa} in ['" & P_EmpLotac & "', ''] "
        Else
            sParam = sParam & " and {LOTACAO.lotCodEmpresa} = {FICHAFINANC_HEADER.fihCodEmpresa}"
        End If

        ' Filtro de restrição
        sPrmEstrut = CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", oModObj.CR_TipoRestricao())
        sParam = sParam & sPrmEstrut
        SqlStrQrd = SqlStrQrd & sPrmEstrut
        ' Adds the zero-net exclusion from the scan to both strings. Its brackets become
        ' parentheses when SqlStrQrd is turned into SQL.
        If liquidoZerado Then
            If Trim(sPessoasLiqZerado) <> "" Then
                sParam = sParam & " and Not ({FICHAFINANC_HEADER.fihCodPessoa} IN " _
                                & "[" & sPessoasLiqZerado & "])"
                SqlStrQrd = SqlStrQrd & " and Not ({FICHAFINANC_HEADER.fihCodPessoa} IN " _
                                & "[" & sPessoasLiqZerado & "])"
            End If
        End If
        ' In PDF mode the formula is set inside the export loop instead, once for each GRPS and
        ' company pair.
        If ChkExpPDF.Value = 0 Then
            Me.Report1.SelectionFormula = sParam
        End If
        ' Formula slots 0 to 17 are sent only on the first pass. Err_Label clears slots 0 to 13
        ' before retrying, so the retry runs without them.
        If iVez = 0 Then 'Na primeira vez manda todos os parametros
            Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)
            Report1.SetFormula("I_sCodEmp= '" & HSIS.CodEmpresa & "'", 1)
            Report1.SetFormula("P_EmpLotac= '" & P_EmpLotac & "'", 2)
            Report1.SetFormula("P_EmpCCusto= '" & P_EmpCCusto & "'", 3)
            Report1.SetFormula("P_EmpCargo= '" & P_EmpCargo & "'", 4)
            Report1.SetFormula("P_EmpTabSalar= '" & P_EmpTabSalar & "'", 5)
            Report1.SetFormula("P_EmpPrest= '" & P_EmpPrest & "'", 6)
            Report1.SetFormula("P_EmpPlnContbl= '" & P_EmpPlnContbl & "'", 7)
            Report1.SetFormula("P_EmpRubrica= '" & P_EmpRubrica & "'", 8)
            Report1.SetFormula("P_EmpTpFolha= '" & P_EmpTpFolha & "'", 9)
            Report1.SetFormula("P_EmpHorar= '" & P_EmpHorar & "'", 10)
            Report1.SetFormula("P_EmpBenef= '" & P_EmpBenef & "'", 11)
            Report1.SetFormula("P_EmpEquip= '" & P_EmpEquip & "'", 12)
            Report1.SetFormula("P_EmpExMed= '" & P_EmpExMed & "'", 13)
            Report1.SetFormula("DtCompetAux= '" & PC_lCompetencia & "'", 14)
            Report1.SetFormula("FMens1= '" & Trim(Me.txMens1.Text) & "'", 15)
            Report1.SetFormula("FMens2= '" & Trim(Me.txMens2.Text) & "'", 16)
            ' OptOrdem is 0 when the first ordering option is selected and 1 otherwise.
            Report1.SetFormula("OptOrdem = " & If(Me.optOrdem(0).Value, 0, 1), 17)
        End If
        ' Slot 18 is filled only for this CustomID.
        If CR77LibLogin.HSIS.CustomID = "CST0040" Then
            Report1.SetFormula("NroPosLot= " & NroPosLot, 18)
        End If
        Me.Report1.ReportFileName = sNomExtRel


        'necessario para carregar subrelatorios 
        For x = 0 To Me.Report1.GetNSubreports() - 1
            sSubRel = Me.Report1.GetNthSubreportName(x)
            Me.Report1.SubreportToChange = sSubRel
            Me.Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD())
        Next
        Me.Report1.SubreportToChange = ""

        If ChkExpPDF.Value = 1 Then
            With CR77LibConfig.oCmdDialog
                .DialogTitle = "Salva arquivo como"
                .Filter = "(*.pdf)|*.pdf"
                ' Suggested file name example: competence 202403 gives REC_032024_Empresa_GPS.pdf,
                ' month first and then year.
                .FileName = "REC_" & Microsoft.VisualBasic.Right(PC_lCompetencia, 2) & Microsoft.VisualBasic.Left(PC_lCompetencia, 4) & "_Empresa_GPS.pdf"
                .InitDir = HSIS.DiretorioTemp
                .CancelError = True
                ' Action 2 opens the save dialog. Only the folder the user chooses is kept; each
                ' exported file gets its own name below.
                .Action = 2
                ' Folder example: FileName C:\out\x.pdf minus FileTitle x.pdf leaves C:\out\ in
                ' dpTmp.
                dpTmp = Microsoft.VisualBasic.Left(.FileName, VBLibrary.VB6Methods.Len6(.FileName) - VBLibrary.VB6Methods.Len6(.FileTitle))
                If .FileName = "" Then
                    GoTo Fim
                End If
            End With
            ' Converts the report filter syntax to SQL. For example,
            ' {FICHAFINANC_HEADER.fihCodPessoa} in [12,45] becomes FICHAFINANC_HEADER.fihCodPessoa
            ' in (12,45).
            SqlStrQrd = Replace(SqlStrQrd, "{", "")
            SqlStrQrd = Replace(SqlStrQrd, "}", "")
            SqlStrQrd = Replace(SqlStrQrd, "[", "(")
            SqlStrQrd = Replace(SqlStrQrd, "]", ")")

            ' Every distinct GRPS and company pair in scope produces one PDF.
            SqlStr = "SELECT distinct(fihCodGRPS), fihCodEmpresa from FICHAFINANC_HEADER Where "
            SqlStr &= SqlStrQrd
            SqlStr &= " Order by fihCodEmpresa, fihCodGRPS"

            dsettrb = HSIS.BDConexao.Execute(SqlStr, , 0)

            Do While Not dsettrb.EOF
                ' Narrows the full formula to the current pair before exporting.
                SqlStrQrd = " AND {FICHAFINANC_HEADER.fihCodGRPS} = " & dsettrb.Fields("fihCodGrps").Value
                SqlStrQrd = SqlStrQrd & " AND {FICHAFINANC_HEADER.fihCodEmpresa} = '" & dsettrb.Fields("fihCodEmpresa").Value & "'"
                Me.Report1.SelectionFormula = sParam & SqlStrQrd
                Me.Report1.Destination = CRRelMgr80.crExpDestinationType.edtFile
                ' File name example: folder, then REC_032024_, the company code, the GRPS padded
                ' to four digits such as 0007, and the name returned by CR_fGetNomeGPS.
                Me.Report1.PrintFileName = dpTmp & "REC_" & Microsoft.VisualBasic.Right(PC_lCompetencia, 2) & Microsoft.VisualBasic.Left(PC_lCompetencia, 4) _
                                           & "_" & dsettrb.Fields("fihCodEmpresa").Value & "_" _
                                           & VBLibrary.VB6Methods.Format6(dsettrb.Fields("fihCodGrps").Value, "0000", 0, 0) & "_" _
                                           & oModObj.CR_fGetNomeGPS(dsettrb.Fields("fihCodEmpresa").Value, CLng(dsettrb.Fields("fihCodGrps").Value)) & ".pdf"
                Me.Report1.PrintFormatType = CRRelMgr80.crExpFormatType.efPortableDocFormat
                ' A failed export is reported and the loop moves on to the next pair.
                If Not Me.Report1.Exporta(False) Then
                    oErr.CR_ExibeErros(Me.Report1.CodErro, Me.Report1.MsgErro, 16, "sImprime", 0)
                End If
                dsettrb.MoveNext()
            Loop

            VBLibrary.VB6Methods.MsgBox6("Processo de Exportação Concluído", MsgBoxStyle.Information, "AVISO")
        Else
            ' Action(1) runs the report. On failure the error code chooses the message, and code
            ' 20510 on the first pass starts one retry through Err_Label.
            If Not Me.Report1.Action(1) Then
                Select Case Me.Report1.CodErro
                    Case 20504 'cancelado
                        oErr.CR_Msg(218, vbCritical, "Impressão")
                    Case 20506 'abortado
                        oErr.CR_Msg(216, vbCritical, "Impressão")
                    Case 20510
                        If iVez = 0 Then
                            sTa.Push(1)
                            GoTo Err_Label
                        Else
                            oErr.CR_Msg(217, vbInformation, "Impressão")
                        End If
                    Case Else
                        oErr.CR_ExibeErros(Me.Report1.CodErro, Me.Report1.MsgErro, 16, "Impressão", 0)
                End Select
            End If
        End If
' Common exit for both tabs and for a cancelled save dialog. It resets progress, refreshes the
' form and restores the cursor.
Fim:
        CR77Lib.CR_sResetProgresso()
        Me.Refresh()
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

' Individual path: one person's report over a range of competences and the selected sheet types.
Funcionario:
        'Funcionario
        If lCodPessoa = 0 Or lCodPessoa = -1 Then
            oErr.CR_Msg(289, vbCritical, "Crítica")
            Exit Sub
        End If

        If Not (oLib.CR_fValidaCompetencia(Me.txeCompet(0).Text) = CRLib80.crEnumValCompetencia.crOK) Then
            oErr.CR_Msg(535, vbCritical, "Crítica")
            Me.txeCompet(0).SetFocus()
            Exit Sub
        End If

        If Not (oLib.CR_fValidaCompetencia(Me.txeCompet(1).Text) = CRLib80.crEnumValCompetencia.crOK) Then
            oErr.CR_Msg(535, vbCritical, "Crítica")
            Me.txeCompet(1).SetFocus()
            Exit Sub
        End If

        Dim iCompIni As Integer
        Dim iCompFim As Integer

        ' Competence text comes from the ####/## mask. For example, "2023/11" gives "2023" & "11",
        ' so 202311, matching the fihDataCompet format.
        iCompIni = Val(Mid(Me.txeCompet(0).Text, 1, 4) & Mid(Me.txeCompet(0).Text, 6, 2))
        iCompFim = Val(Mid(Me.txeCompet(1).Text, 1, 4) & Mid(Me.txeCompet(1).Text, 6, 2))

        ' A start competence after the end competence is rejected, for example 202312 to 202301.
        If iCompIni > iCompFim Then
            oErr.CR_Msg(283, vbCritical, "Crítica")
            Me.txeCompet(1).SetFocus()
            Exit Sub
        End If

        Dim iTipoFolhaAte As Short

        iTipoFolhaAte = 0
        sListaTpFol = ""

        ' List items look like "01.02 - Name", as written by sCarregaTpFol. Taking Left 2 and Mid
        ' 4,2 drops the dot and gives "0102", which is then quoted and followed by a comma.
        For i = 0 To Me.lstTpFol.ListCount - 1
            If Me.lstTpFol.Selected(i) Then
                sTpFolha = Me.lstTpFol.List(i)
                sTpFolha = Microsoft.VisualBasic.Left(sTpFolha, 2) & Mid(sTpFolha, 4, 2)
                iTipoFolhaAte = iTipoFolhaAte + 1
                sListaTpFol = sListaTpFol & "'" & sTpFolha & "',"
            End If
        Next i

        If iTipoFolhaAte = 0 Then
            oErr.CR_Msg(267, vbCritical, "Crítica")
            Exit Sub
        End If

        ' Removes the trailing comma, so "'0102','0301'," becomes "'0102','0301'".
        sListaTpFol = Microsoft.VisualBasic.Left(sListaTpFol, VBLibrary.VB6Methods.Len6(sListaTpFol) - 1)
        ' When every type is selected, the type condition is left out entirely rather than listing
        ' all codes.
        If iTipoFolhaAte = Me.lstTpFol.ListCount Then
            bTodosTipos = True
        Else
            bTodosTipos = False
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
        Me.Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD())

        sParam = "{FICHAFINANC_HEADER.fihDataCompet} >= " & iCompIni
        sParam = sParam & " AND {FICHAFINANC_HEADER.fihDataCompet} <= " & iCompFim
        If Not bTodosTipos Then
            sParam = sParam & " AND {FICHAFINANC_HEADER.fihTipoFolhaSecund} in [" & sListaTpFol & "]"
        End If
        sParam = sParam & " AND {FICHAFINANC_HEADER.fihCodPessoa} = " & lCodPessoa

        Me.Report1.SelectionFormula = sParam
        ' The individual report uses a fixed external name built by CR_f76MontaNomeExterno rather
        ' than the layout chosen on tab 0.
        Me.Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrcgr", False, 0)
        If Not Me.Report1.Action(1) Then
            oErr.CR_ExibeErros(Me.Report1.CodErro, Me.Report1.MsgErro, 16, "Impressão", 0)
        End If
        GoTo Fim

' Runtime errors from the batch path land here. Cleanup is repeated because Fim is skipped.
ErrLbl:
        CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Impressão")
        CR77Lib.CR_sResetProgresso()
        Me.Refresh()
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
' Retry dispatcher: clears formula slots 0 to 13 and pops the resume target. An empty stack raises
' error 3, which ErrLbl then handles.
Err_Label:
        For i = 0 To 13
            Report1.SetFormula("", i)
        Next
        If sTa.Count = 0 Then
            Err.Raise(3)
        End If
        Select Case sTa.Pop()
            Case 1
                iVez = 1
                GoTo Imp
        End Select
    End Sub


    '------------------------------------------------------------------------------------------
    Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click

        ' Clears every sheet-type selection. The individual path then refuses to print until at
        ' least one type is selected again.
        Dim i As Short

        With Me
            For i = 0 To .lstTpFol.ListCount - 1
                .lstTpFol.Selected(i) = False
            Next i
        End With

    End Sub

    ''' <summary>
    ''' Clears the visible registration list and the code list together so they stay in step.
    ''' </summary>
    Private Sub cmdLimpaColab_Click() Handles cmdLimpaColab.Click
        Me.txColabs.Text = ""
        Me.sListaCodPes = ""
    End Sub

    ''' <summary>
    ''' Configures the shared PL1 control for the button pressed. Indice carries the button index,
    ''' so PL1_Change knows which field to fill; for example, button 3 writes the GRPS code.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Me.PL1.DBClasse = HSIS.BDClasse
        CR77LibLogin.SetaConexao(Me.PL1.DBConexao)
        ' The type is reset to normal first, so only button 0 uses the lotation list type.
        Me.PL1.Tipo = CRPLst80.crEnumTipoPickList.crTipoNormal
        Me.PL1.Indice = Index

        Select Case Index

            Case 0 ' Código da Lotação
                Me.PL1.Tipo = CRPLst80.crEnumTipoPickList.crTipoLotacao
                Me.PL1.Titulo = "Lotação"
                Me.PL1.CodEmpresa = HSIS.CodEmpresa
                ' The lotation list is limited to the current branch, which is -1 when none is
                ' selected.
                Me.PL1.NroFilial = Me.iNroFilial
                Me.PL1.Restricao = oModObj.CR_TipoRestricao()
                Me.PL1.UserGrupo = HSIS.UsrNivel
                Me.PL1.UserID = HSIS.UsrNome

            Case 1 ' rrr - recibos de pagamento
                Me.PL1.Tipo = CRPLst80.crEnumTipoPickList.crTipoNormal
                Me.PL1.Titulo = "Recibos de Pagamento"
                Me.PL1.Campo1 = "rldCodDetal"
                Me.PL1.Campo2 = "rldDenominacao"
                Me.PL1.Sql = "RELDOC_DETAL " _
                             & "WHERE rldCodIdent='RECPAGTO'"
                Me.PL1.SqlOrdCod = "ORDER BY rldCodDetal ASC"
                Me.PL1.SqlOrdAlfa = "ORDER BY rldDenominacao ASC"

            Case 3
                Me.PL1.Tipo = CRPLst80.crEnumTipoPickList.crTipoNormal
                Me.PL1.Titulo = "Grps"
                Me.PL1.Campo1 = "grpCodGRPS"
                Me.PL1.Campo2 = "grpDenominacao"
                ' Only GRPS rows whose enabled flag is 0 or null are offered.
                Me.PL1.Sql = "GPRS WHERE grpCodEmpresa='" & HSIS.CodEmpresa & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                Me.PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                Me.PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"

            Case 5 ' Sub-divisão de Lotação
                Me.PL1.Titulo = "Estrutura Lotação"
                Me.PL1.Campo1 = "eslLotacaoNroSeql"
                Me.PL1.Campo2 = "eslLotacaoDenominacao"
                Me.PL1.Sql = "ESTRUTURA_LOTACAO"
                Me.PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
                Me.PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"

            Case 2
                Me.PL1.Tipo = CRPLst80.crEnumTipoPickList.crTipoNormal
                Me.PL1.Titulo = "Times"
                Me.PL1.Campo1 = "CodTime"
                Me.PL1.Campo2 = "Denominacao"
                Me.PL1.Sql = " PROJETO_TIME WHERE (Habilitado = 0 OR Habilitado Is Null)"
        End Select

        ' Opens the list. The hourglass set above is restored by PL1_Change or PL1_TrapError.
        Me.PL1.Ativa()

    End Sub

    Private Sub cmdTelaOK_Click()

        VBLibrary.VB6Methods.Unload6(Me)

    End Sub

    ''' <summary>
    ''' Selects every sheet type, which makes the individual path omit the type condition.
    ''' </summary>
    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click

        Dim i As Short

        With Me
            For i = 0 To .lstTpFol.ListCount - 1
                .lstTpFol.Selected(i) = True
            Next i
        End With

    End Sub

    ''' <summary>
    ''' Shows selector errors with the same message routine used elsewhere in the form.
    ''' </summary>
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        oErr.CR_ExibeErros(CodErro, Descricao, vbCritical, "Seleção de Matrícula", Tipo)
    End Sub

    ''' <summary>
    ''' On success, multi-person mode appends the code and the visible registration; otherwise the
    ''' single-person option is enabled and selected. On failure the code becomes -1 and the scope
    ''' falls back to option 0 if single-person was active.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

        VBLibrary.VB6Methods.DoEvents6()

        If Status Then
            With CRMATR1
                lCodPessoa = .CR_oCodPessoa()
            End With
            If Me.optOpc(6).Value Then
                If Me.sListaCodPes = "" Then
                    Me.sListaCodPes &= lCodPessoa
                Else
                    Me.sListaCodPes &= "," & lCodPessoa
                End If
                If Me.txColabs.Text = "" Then
                    Me.txColabs.AppendText(Me.CRMATR1.CR_oMatricula)
                Else
                    Me.txColabs.AppendText(", " & Me.CRMATR1.CR_oMatricula)
                End If
            Else
                Me.optOpc(3).Enabled = True
                Me.optOpc(3).Value = True
            End If
        Else
            lCodPessoa = -1
            Me.optOpc(3).Enabled = False
            If Me.optOpc(3).Value Then
                Me.optOpc(0).Value = True
            End If

        End If

    End Sub


    ''' <summary>
    ''' Toolbar dispatch: IMPRIME starts printing and SAI closes the form. Errors raised here are
    ''' shown with the operation caption.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo ErrLbl

        Select Case Button.Key

            Case "IMPRIME"
                Call sImprime()

            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)

        End Select

        Exit Sub

ErrLbl:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)

    End Sub

    ''' <summary>
    ''' Runs on every activation. With no sheet type in PC_sTpFolha the form shows message 131 and
    ''' closes.
    ''' </summary>
    Private Sub Form_Activate() Handles MyBase.Activate

        If VBLibrary.VB6Methods.Len6(PC_sTpFolha) = 0 Then
            oErr.CR_Msg(131, vbCritical, "Emissão Recibos de Pagamento")
            VBLibrary.VB6Methods.Unload6(Me)
        End If

    End Sub

    ''' <summary>
    ''' Prepares the form. The toolbar, the all-companies option, the report object, the branch and
    ''' sheet-type lists and the selector are set up before the layout depends on the module option.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        Dim sDesfilADP As String = ""

        Call CR77Lib.setaHelpContextID(Me)


        Me.Icon = CR77LibView.FMDI.Icon
        Me.Top = 45
        Me.Left = 45

        Me.CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        Me.CRTBAR1.CR_SetBarra("0000001")

        ' The all-companies option is offered only when the user has no branch or lotation
        ' restriction.
        If oSegMgr.CR_Restricao = 0 Then
            'Se não tem restrição por filial/lotação
            Me.optOpc(4).Enabled = True
        Else
            Me.optOpc(4).Enabled = False
        End If

        Me.Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        oModObj.CR_sCarregaFiliais(Me.cbFilial, 2)
        Call sCarregaTpFol(Me.lstTpFol)
        Me.lblLotacao.Caption = ""
        Me.lblGPS.Caption = ""

        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crColaborador
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crFisica
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crSemConsiderarUltimaSituacao
            .PermiteSelecao = True
            .TituloQuadro = "Emissão Individual"
        End With

        ' The form stays open only if the selector starts; otherwise it is unloaded.
        If CRLibMatric.CR_fStartMATRIC(CRMATR1) Then
            If HSIS.CustomID = "CST0155" Then
                Me.txMens1.Text = "Pagamento valor liquido efetivado no prazo legal através de depósito"
                Me.txMens2.Text = "bancário do colaborador conforme autorização em poder da empresa."
            End If

            ' Module option 6/13 is read into sDesfilADP. Only "1" or "2" turns on the team
            ' controls.
            oFAD.CR_fGetOpcaoModulo(6, 13, sDesfilADP)

            'CST-3578 - Diferenciação de opções de relatórios entre clientes
            If Trim(sDesfilADP) = "1" Then
                A_TipoRateioProjeto = 1
            ElseIf Trim(sDesfilADP) = "2" Then
                A_TipoRateioProjeto = 2
            Else
                A_TipoRateioProjeto = 0
            End If

            ' The two branches place the same controls at fixed positions. A control added to one
            ' layout needs matching positions in the other.
            If A_TipoRateioProjeto <> 0 Then
                'Se não for Vazio
                Me.optOpc(7).Enabled = True
                Me.optOpc(7).Visible = True
                Me.optOpc(7).Top = 1980
                Me.optOpc(6).Top = 2640
                Me.optOpc(3).Top = 2350


                Me.Frame2.Height = 3195
                Me.FramePDF.Top = 5370

                Me.fraOrdemEmissao.Top = 6100
                Me.SSTab.Height = 6820

                Me.Height = 9850

                Me.Label5.Visible = True
                Me.Label5.Enabled = True

                Me.txTime.Enabled = True
                Me.txTime.Visible = True


                Me.cmdPLst(2).Enabled = True
                Me.cmdPLst(2).Visible = True

                Me.lblTime.Enabled = True
                Me.lblTime.Visible = True

                Me.Label5.Top = 2160
                Me.txTime.Top = 2160
                Me.cmdPLst(2).Top = 2160
                Me.lblTime.Top = 2190

                Me.Frame7.Top = 2520
                Me.Frame1.Top = 3480
                Me.Frame3.Top = 4380
            Else
                Me.optOpc(7).Enabled = False
                Me.optOpc(7).Visible = False

                Me.optOpc(6).Top = 2300
                Me.optOpc(3).Top = 1980

                Me.Frame2.Height = 2835
                Me.FramePDF.Top = 5230

                Me.fraOrdemEmissao.Top = 5980
                Me.SSTab.Height = 6700

                Me.Height = 9705

                Me.Label5.Visible = False
                Me.Label5.Enabled = False

                Me.txTime.Enabled = False
                Me.txTime.Visible = False


                Me.cmdPLst(2).Enabled = False
                Me.cmdPLst(2).Visible = False

                Me.lblTime.Enabled = False
                Me.lblTime.Visible = False

                Me.Frame7.Top = 2160
                Me.Frame1.Top = 3120
                Me.Frame3.Top = 4035
            End If
        Else
            VBLibrary.VB6Methods.Unload6(Me)
        End If

    End Sub

    ''' <summary>
    ''' Errors are ignored here because the recordset may never have been opened if nothing was
    ''' printed.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        dsettrb.Close()
        dsettrb = Nothing
    End Sub

    ''' <summary>
    ''' Choosing either lotation mode also selects the lotation scope.
    ''' </summary>
    Private Sub opEstrLot_Click(ByRef Index As Short)

        Me.optOpc(2).Value = True

    End Sub

    ''' <summary>
    ''' Clears the inputs of scopes that are no longer selected. The multi-person list is cleared on
    ''' every click, so selecting that option always starts with an empty list.
    ''' </summary>
    Private Sub optOpc_Click(ByRef Index As Short)

        If Not Me.optOpc(2).Value Then
            Me.txLotac.Text = ""
            Me.lblLotacao.Caption = ""
            Me.txSubDvLot.Text = ""

            Me.txTime.Text = ""
            Me.lblTime.Caption = ""
        End If

        If Not Me.optOpc(5).Value Then
            Me.txCodGRPS.Text = ""
            Me.lblGPS.Caption = ""
            Me.txTime.Text = ""
            Me.lblTime.Caption = ""
        End If

        Me.txColabs.Text = ""
        Me.sListaCodPes = ""

    End Sub

    ''' <summary>
    ''' A cancelled pick clears the field for lists 0 and 5. For list 5 it also returns to exact
    ''' lotation and disables structure mode. A successful pick copies Retorno1 and Retorno2 and
    ''' selects the matching scope.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        If Not Status Then

            Select Case Indice

                Case 0
                    Me.txLotac.Text = ""
                    sLotac = ""
                    Me.lblLotacao.Caption = ""
                Case 5
                    nroPrm = 0
                    txSubDvLot.Text = ""
                    Me.opEstrLot(0).Value = True
                    Me.opEstrLot(1).Enabled = False
            End Select
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        End If

        Select Case Indice

            Case 0

                Me.txLotac.Text = Me.PL1.Retorno1
                sLotac = Me.PL1.Retorno1
                Me.lblLotacao.Caption = Me.PL1.Retorno2
                Me.optOpc(2).Value = True

            Case 1

                Me.semdCodRelat = Me.PL1.Retorno1
                Me.txNmRel.Text = Me.PL1.Retorno2

            Case 3

                Me.txCodGRPS.Text = Me.PL1.Retorno1
                Me.lblGPS.Caption = Me.PL1.Retorno2
                Me.optOpc(5).Value = True

            Case 5
                ' Structure mode can only be enabled once a subdivision has been returned.
                nroPrm = Me.PL1.Retorno1
                Me.txSubDvLot.Text = Me.PL1.Retorno2
                Me.opEstrLot(1).Enabled = True
                Me.opEstrLot(1).Value = True

            Case 2

                Me.txTime.Text = Me.PL1.Retorno1
                Me.lblTime.Caption = Me.PL1.Retorno2
                Me.optOpc(7).Value = True
        End Select

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Pick-list errors are reported and the cursor is restored, because PL1_Change is not raised
    ''' in that case.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Each item is the code formatted with 00\.00 and then the name. For example, code 102 becomes
    ''' "01.02 - Name", which the individual path relies on when slicing.
    ''' </summary>
    Private Sub sCarregaTpFol(ByRef pLstTpFol As VBLibrary.VB6ListBox)
        ' ---------------------------------------------------------------
        ' SISTEMA    : LANTALIA - Gerencial de Pessoal
        ' OBJETIVO   : Carrega a ListBox com os tipos de folha cadastrados
        '              na tabela TIPOFOLHA
        ' PARAMETROS : pLstTpFol - Lista a ser carregada
        ' ---------------------------------------------------------------
        On Error GoTo Err_Label
        Dim Sql As String = "SELECT tflCodFolha, tflDenominRotina" _
         & " FROM TIPOFOLHA" _
         & " WHERE tflCodEmpresa = '" & Replace(P_EmpTpFolha, "'", "''") & "'"
        Dim dsetTpFol As ADODB.Recordset
        Dim iPos As Short
        dsetTpFol = HSIS.BDConexao.Execute(Sql, , 0)
        ' The list is cleared only when rows exist, so an empty result leaves the previous items
        ' in place.
        If Not dsetTpFol.EOF Then
            iPos = 0
            pLstTpFol.Clear()
            Do While Not dsetTpFol.EOF
                pLstTpFol.AddItem(VBLibrary.VB6Methods.Format6(dsetTpFol.Fields("tflCodFolha").Value, "00\.00", 0, 0) _
                                  & " - " & dsetTpFol.Fields("tflDenominRotina").Value, -1)
                iPos = iPos + 1
                dsetTpFol.MoveNext()
            Loop
        End If
        ' For this CustomID, the types listed in system parameter 1501 are preselected. For
        ' example, "0102;0301" gives "01.02" and "03.01" in arr(1) and arr(2), and each is
        ' compared with the first five characters of each list item.
        If CR77LibLogin.HSIS.CustomID = "CST0041" Then
            Dim j As Short
            Dim sListaPrm As String = ""
            Dim arr() As Object
            Dim numElementos As Object
            Dim sValor As String = ""
            Call oFAD.CR_fGetParametrosSistema(CRLibFAD80.crEnumFAD_TipoGEF.crGEFModulos, "", 0, 1501, sListaPrm)
            If sListaPrm <> "" Then
                ReDim arr(0)
                numElementos = 0
                For j = 1 To VBLibrary.VB6Methods.Len6(sListaPrm)
                    If Mid(sListaPrm, j, 1) <> ";" Then
                        sValor = sValor & Mid(sListaPrm, j, 1)
                    Else
                        numElementos = numElementos + 1
                        ReDim Preserve arr(numElementos)
                        arr(numElementos) = VBLibrary.VB6Methods.Format6(sValor, "@@.@@", 0, 0)
                        sValor = ""
                    End If
                Next
                ' The text after the last semicolon, or the whole parameter when there is none, is
                ' stored as the final element. arr(0) is never used.
                numElementos = numElementos + 1
                ReDim Preserve arr(numElementos)
                arr(numElementos) = VBLibrary.VB6Methods.Format6(sValor, "@@.@@", 0, 0)
            End If
            For j = 1 To VBLibrary.VB6ArrayMethods.UBound6(arr, 1)
                For numElementos = 0 To Me.lstTpFol.ListCount - 1
                    If Microsoft.VisualBasic.Left(Me.lstTpFol.List(numElementos), 5) = arr(j) Then
                        Me.lstTpFol.Selected(numElementos) = True
                    End If
                Next
            Next
        End If
' Common exit. The error handler resumes here after reporting.
Fim:
        dsetTpFol = Nothing
        Exit Sub
Err_Label:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carga Cód. Folhas")
        Resume Fim
    End Sub

    ''' <summary>
    ''' With this mask the text reads YYYY/MM, and sImprime slices it at positions 1 to 4 and 6 to
    ''' 7.
    ''' </summary>
    Private Sub txeCompet_GotFocus(ByRef Index As Short)

        Me.txeCompet(Index).Mask = "####\/##"

    End Sub

End Class
