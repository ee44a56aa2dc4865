' Prints a financial statement report for a chosen range of years, filtered by company or branch
' grouping, or by a single person, and by payroll types. Form_Load fills the person-type, branch
' and payroll-type lists, then starts the registration selector whose Resposta event sets
' lCodPessoa. sCarregaTpFol sizes vtTpFol to the number of listed payroll types, and sImprime
' later refills it with the selected codes. sImprime checks the inputs and builds a Crystal-style
' selection formula from the form state. It then runs the report; the picklist callbacks supply
' the rubric group code used in that formula.
Imports ADODB
Imports VBLibrary

Partial Friend Class f76FichaFinanceiraImprime
    Inherits VBLibrary.VB6Form
    Dim lCodPessoa As Integer
    ''' <summary>
    ''' Branch number taken from cbFilial's ItemData, or -1 when nothing is selected.
    ''' </summary>
    Dim iNroFilial As Short
    Dim sCodAgrupMatr As String = ""
    ''' <summary>
    ''' One-based array of payroll codes; slot 0 is never used. Its upper bound equals the number of
    ''' items that sCarregaTpFol added to lstTpFol.
    ''' </summary>
    Dim vtTpFol() As Object
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Rubric group code used in the selection formula: set from the picklist, or forced to 3 when
    ''' opGrupo(0) is chosen.
    ''' </summary>
    Dim wgCodGrupo As Short

    Public opCritImpr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opResBase As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public opGrupo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        opCritImpr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opCritImpr_000, opCritImpr_001, opCritImpr_002})
        opResBase = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opResBase_000, opResBase_001})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_000})
        opGrupo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opGrupo_001, opGrupo_000})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_000, optOpc_001, optOpc_002})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Lists every payroll type of the payroll company, formatted as code and name. When
    ''' VincEspFolhaUsr is on, it lists only those that pass the profile check.
    ''' </summary>
    Private Sub sCarregaTpFol(ByRef pLstTpFol As VBLibrary.VB6ListBox)

        Dim Var_SQL As String
        Dim Rst_sql2 As Recordset
        Dim xTipo As Short
        Dim xIndice As Short

        On Error GoTo trataErro
        Var_SQL = "SELECT tflCodFolha,tflDenominRotina "
        Var_SQL = Var_SQL & " FROM TIPOFOLHA WHERE tflCodEmpresa = '" & Replace(CR77Lib.P_EmpTpFolha, "'", "''") & "'"
        'uqAcerto: jun/2011 trocado para CodFolha conforme indicação de alterar no futuro pois a mesma será mais abrangente que o int2(m)
        Rst_sql2 = CR77LibLogin.HSIS.BDConexao.Execute(Var_SQL)
        If Not Rst_sql2.EOF Then
            xIndice = 0
            While Not Rst_sql2.EOF
                ' The same add-and-grow step runs in both branches, so vtTpFol stays in step with
                ' the list count, whichever filter applies.
                If F_REM.F_Opcoes.VincEspFolhaUsr Then
                    If oModObj.CR_f76VerifPerfilFolha(Rst_sql2.Fields("tflCodFolha").Value) Then
                        ' The "00\.00" mask turns code 102 into "01.02", giving an item such as
                        ' "01.02 - Name"; sImprime relies on this exact layout.
                        pLstTpFol.AddItem(VB6Methods.Format6(Rst_sql2.Fields("tflCodFolha").Value, "00\.00", 0, 0) & " - " & Rst_sql2.Fields("tflDenominRotina").Value, -1)
                        xIndice = xIndice + 1
                        ' ReDim Preserve grows the array by one per listed item, leaving slot 0
                        ' empty so that sImprime can fill it from index 1.
                        ReDim Preserve vtTpFol(xIndice)
                    End If
                Else
                    pLstTpFol.AddItem(VB6Methods.Format6(Rst_sql2.Fields("tflCodFolha").Value, "00\.00", 0, 0) & " - " & Rst_sql2.Fields("tflDenominRotina").Value, -1)
                    xIndice = xIndice + 1
                    ReDim Preserve vtTpFol(xIndice)
                End If
                Rst_sql2.MoveNext()
                VB6Methods.DoEvents6()
            End While
        End If

trata:
        Rst_sql2 = Nothing
        Exit Sub
trataErro:
        xTipo = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carga Cód. Folhas")
        ' The handler's result chooses the recovery: 4 retries the failing statement, 5 skips it,
        ' and anything else exits through trata.
        Select Case xTipo
            Case 4
                Resume
            Case 5
                Resume Next
        End Select
        Resume trata
    End Sub

    Private Sub cbFilial_Click() Handles cbFilial.Click
        'Nro da filial selecionada   
        If cbFilial.ListIndex = -1 Then
            Me.iNroFilial = -1
        Else
            Me.iNroFilial = cbFilial.get_ItemData(cbFilial.ListIndex)
        End If
    End Sub

    Private Sub cbTpPess_Click() Handles cbTpPess.Click
        Dim sTpPess As String
        Dim iPos As Short

        sTpPess = cbTpPess.Text

        ' Keeps only the text before the first hyphen, which is the person-type code shown in the
        ' combo.
        iPos = InStr(sTpPess, "-")
        sTpPess = Microsoft.VisualBasic.Left(sTpPess, iPos - 1)

        'Busca código principal do agrupamento
        iPos = oFAD.CR_fGetAgrupMatricula(sTpPess, sCodAgrupMatr)
    End Sub

    Private Sub ckDeslg_Click() Handles ckDeslg.Click

        ' Unchecked limits the registration selector to people who have not been dismissed;
        ' checked lets it list everyone.
        If ckDeslg.Value = 0 Then CRMATR1.CR_iModoSituacao = CRSelMat80.crEnumUltimaSituacao.crSituacaoNaoDeslig Else CRMATR1.CR_iModoSituacao = CRSelMat80.crEnumUltimaSituacao.crSituacaoTodos

    End Sub

    Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click
        Dim i As Short
        For i = 0 To lstTpFol.ListCount - 1
            lstTpFol.set_Selected(i, False)
        Next i
    End Sub

    ''' <summary>
    ''' Validates the year range, payroll types and rubric group, then builds the selection formula
    ''' from the form options and runs the report.
    ''' </summary>
    Private Sub sImprime()
        Dim iAuxI As Short
        Dim sSql, sTpFol As String
        Dim iTpFol, iFiltroTpFol As Short
        Dim sWhereRest, sChav As String

        On Error GoTo trataErro
        ' A year that is filled in must be numeric, must not be "0" and must have at least four
        ' characters.
        If Microsoft.VisualBasic.Trim(txAnoInicial.Text) <> "" AndAlso (Not VB6Methods.IsNumeric6(txAnoInicial.Text) Or Microsoft.VisualBasic.Trim(txAnoInicial.Text) = "0" Or VB6Methods.Len6(txAnoInicial.Text) < 4) Then
            oErr.CR_Msg(24, 64, "Crítica")
            txAnoInicial.SetFocus()
            Exit Sub
        End If
        If Microsoft.VisualBasic.Trim(txAnoInicial.Text) <> "" AndAlso Microsoft.VisualBasic.Trim(txAnoFinal.Text) = "" Then
            'Carga caso ano final venha em branco.
            txAnoFinal.Text = txAnoInicial.Text
        End If

        If Microsoft.VisualBasic.Trim(txAnoFinal.Text) <> "" AndAlso (Not VB6Methods.IsNumeric6(txAnoFinal.Text) Or Microsoft.VisualBasic.Trim(txAnoFinal.Text) = "0" Or VB6Methods.Len6(txAnoFinal.Text) < 4) Then
            oErr.CR_Msg(24, 64, "Crítica")
            txAnoFinal.SetFocus()
            Exit Sub
        End If
        ' A final year with no initial year is rejected, because the initial year is what gives
        ' the range its start.
        If Microsoft.VisualBasic.Trim(txAnoFinal.Text) <> "" AndAlso Microsoft.VisualBasic.Trim(txAnoInicial.Text) = "" Then
            oErr.CR_Msg(24, 64, "Crítica")
            txAnoInicial.SetFocus()
            Exit Sub
        End If
        ' Val of blank text is 0, so this check only bites when both years are filled in.
        If Val(txAnoFinal.Text) < Val(txAnoInicial.Text) Then
            oErr.CR_Msg(238, 16, "Crítica")
            txAnoFinal.SetFocus()
            Exit Sub
        End If

        'Varre selecionados
        iTpFol = 0
        For iAuxI = 0 To lstTpFol.ListCount - 1
            If lstTpFol.get_Selected(iAuxI) Then
                sTpFol = lstTpFol.get_List(iAuxI)
                ' Rebuilds the stored code from the list text: "01.02 - Name" becomes "0102",
                ' dropping the dot.
                sTpFol = Microsoft.VisualBasic.Left(sTpFol, 2) & Mid(sTpFol, 4, 2)
                iTpFol = iTpFol + 1
                ' Filled from index 1 upward. The array was sized by sCarregaTpFol, so the list
                ' must have been loaded before printing.
                vtTpFol((iTpFol)) = sTpFol
            End If
        Next

        If iTpFol = 0 Then
            oErr.CR_Msg(267, 16, "Crítica")
            Exit Sub
        Else
            'Copiando todos
            If iTpFol = lstTpFol.ListCount Then
                iFiltroTpFol = 0
            Else
                iFiltroTpFol = -1
            End If
        End If

        'Verifica consistencia de grupo de critérios
        If opGrupo(1).Value Then
            ' txDenomGrupo is filled only by PL1_Change, so an empty box means no group was picked
            ' in the picklist.
            If Microsoft.VisualBasic.Trim(txDenomGrupo.Text) = "" Then
                oErr.CR_Msg(24, 16, "Crítica")
                cmdPLst(0).SetFocus()
                Exit Sub
            End If
        ElseIf opGrupo(0).Value Then
            wgCodGrupo = 3
        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
        'Buscando critérios de seleção
        Report1.LogOnServer((CR77Lib.CR_oRegConexao.FonteDados), (CR77Lib.CR_oRegConexao.UserID), (CR77Lib.CR_oRegConexao.UserPWD))
        sWhereRest = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"

        ' The grouping and dismissal filters apply only to company or branch mode; colaborador
        ' mode filters by person instead.
        If Me.optOpc(0).Value Or Me.optOpc(1).Value Then 'Empresa ou filial
            sWhereRest = sWhereRest & " AND {MATRICULA_EXTERNA.mteCodAgrupMatr} = '" & sCodAgrupMatr & "'"

            'Não incluindo desligados
            If ckDeslg.Value = 0 Then
                sWhereRest = sWhereRest & " AND {MATRICULA_EXTERNA.mteUltSituacao}<>'3'"
            End If

        End If

        If txAnoInicial.Text <> "" Then
            ' The competence date is compared as a number in yyyymm form: initial year 2010
            ' becomes >= 201001, and final year 2011 becomes <= 201112.
            sWhereRest = sWhereRest & " AND {FICHAFINANC_HEADER.fihDataCompet} >= " & Val(txAnoInicial.Text) & "01"
        End If

        If txAnoFinal.Text <> "" Then
            sWhereRest = sWhereRest & " AND {FICHAFINANC_HEADER.fihDataCompet} <= " & Val(txAnoFinal.Text) & "12"
        End If

        If Me.optOpc(1).Value Then      'Filial
            sWhereRest = sWhereRest & " AND {MATRICULA_EXTERNA.mteNroFilial} = " & Me.iNroFilial
        ElseIf Me.optOpc(2).Value Then  'Colaborador
            sWhereRest = sWhereRest & " AND {FICHAFINANC_HEADER.fihCodPessoa} = " & Me.lCodPessoa
        End If

        'uQAcerto: jun/2011 trocado Dim para Short(m) e caracter para alfa(m)
        If iFiltroTpFol = -1 Then
            For iAuxI = 1 To iTpFol
                If iAuxI = 1 Then
                    sWhereRest = sWhereRest & " AND ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtTpFol(iAuxI) & "'"
                Else
                    sWhereRest = sWhereRest & " OR {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtTpFol(iAuxI) & "'"
                End If
            Next
            sWhereRest = sWhereRest & ")"
        End If

        ' Summary by rubric subgroups always filters on the group; opResBase_Click also forces
        ' opCritImpr(2) in this mode.
        If Me.opResBase(0).Value Then   'subgrupos de rubricas
            sWhereRest = sWhereRest & " AND {GRUPAMENTO_RUBRICA.grrCodGrupo} = " & wgCodGrupo
            'Incluido para não considerar demais itens de rubrica do agrupamento de subgrupos - mai/08
        Else 'diretamente nas rubricas
            If opCritImpr(0).Value Then
                ' Filters on the print-indicator values {4,5,6,7}; the next branch uses {2,3,6,7},
                ' so 6 and 7 fall into both sets.
                sWhereRest = sWhereRest & " and {RUBRICA.RUBINDIMPRESSAO} in [4,5,6,7]"
            ElseIf opCritImpr(1).Value Then
                sWhereRest = sWhereRest & " and {RUBRICA.RUBINDIMPRESSAO} in [2,3,6,7]"
            Else
                sWhereRest = sWhereRest & " and {GRUPAMENTO_RUBRICA.grrCodGrupo} = " & wgCodGrupo
            End If
        End If

        '----- Restricao de acesso -----
        sSql = CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", CR77Lib.oModObj.CR_TipoRestricao)
        ' The access-restriction text is appended to the formula exactly as returned, with no
        ' connector added here.
        sWhereRest = sWhereRest & sSql
        Report1.SelectionFormula = sWhereRest
        ' Formula slots 0 to 3 receive the company name and the lotação, cargo and rubric company
        ' codes shown on the report.
        Report1.SetFormula(("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'"), 0)
        Report1.SetFormula(("P_EmpLotac= '" & CR77Lib.P_EmpLotac & "'"), 1)
        Report1.SetFormula(("P_EmpCargo= '" & CR77Lib.P_EmpCargo & "'"), 2)
        Report1.SetFormula(("P_EmpRubrica= '" & CR77Lib.P_EmpRubrica & "'"), 3)

        ' The report layout follows the same summary choice as the filter: "rrffip" for subgroups
        ' and "rrffrp" for rubrics.
        If Me.opResBase(0).Value Then
            sChav = "rrffip" 'Matricula
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno(sChav, False, 0)
        Else
            sChav = "rrffrp" 'rubricas
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno(sChav, False, 0)
        End If

        ' A false result from Action(1) means the report failed, and the report manager's own code
        ' and message are shown.
        If Not Report1.Action(1) Then
            iAuxI = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

trata:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
trataErro:
        iAuxI = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume trata

    End Sub

    ''' <summary>
    ''' Sets up the picklist for rubric groups of the rubric company. The hourglass set here is
    ''' cleared by PL1_Change or PL1_TrapError.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        With PL1
            CR77LibLogin.SetaConexao(.DBConexao)
            .Tipo = 0
            ' Indice is echoed back in PL1_Change, which only handles index 0.
            .Indice = Index
        End With
        Select Case Index
            Case 0
                With PL1
                    .Tipo = 0
                    .Titulo = "Grupos de Rubricas"
                    .Campo1 = "grpCodGrupo"
                    .Campo2 = "grpDenominacao"
                    .Sql = "GRUPO" & " " & "WHERE grpCodEmpresa='" & Replace(CR77Lib.P_EmpRubrica, "'", "''") & "'"
                    .SqlOrdCod = "ORDER BY grpCodGrupo ASC"
                End With
        End Select
        PL1.Ativa()
    End Sub

    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
        Dim i As Short

        For i = 0 To lstTpFol.ListCount - 1
            lstTpFol.set_Selected(i, True)
        Next i
    End Sub

    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Dim iAuxI As Short

        iAuxI = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)

    End Sub

    ''' <summary>
    ''' Reacts to the registration selector's answer by enabling or disabling the single-person
    ''' option.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

        'Get Retorno
        VB6Methods.DoEvents6()
        With CRMATR1
            If Status = True Then 'Retornou matric
                lCodPessoa = .CR_oCodPessoa
                optOpc(2).Enabled = True
                ' A returned registration automatically switches printing to colaborador mode,
                ' which filters on lCodPessoa.
                optOpc(2).Value = True
            Else
                lCodPessoa = -1
                optOpc(2).Enabled = False
                ' Without a person, colaborador mode cannot be kept, so the form falls back to
                ' optOpc(0).
                If optOpc(2).Value = True Then
                    optOpc(0).Value = True
                End If
            End If
        End With

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        ' Any error raised while unloading or printing is ignored here; sImprime reports its own
        ' errors.
        On Error Resume Next

        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
            Case "IMPRIME"
                Call sImprime()
        End Select

    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        'Passando a latencia inicial do form
        CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon

        Top = 50
        Left = 50

        'Ativando barra de ferramentas
        CRTBAR1.CR_MostraTitulo((CR77LibLogin.HSIS.MostraTituloTBar))
        CRTBAR1.CR_SetBarra("0000001")

        ' Replaces the instance created in the field initialiser before the preview size is set.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios

        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        'Carregando tipos de pessoa
        oModObj.CR_sCarregaTpPess(cbTpPess, 2)

        'Carregando filiais
        oModObj.CR_sCarregaFiliais(cbFilial, 2)

        'Carregando lista de tipos de folha
        sCarregaTpFol(lstTpFol)

        ' -1 marks that no person has been chosen until CRMATR1_Resposta supplies one.
        lCodPessoa = -1

        cbFilial.ListIndex = -1

        'Carga do quadro de seleção de matrículas
        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crCadastroGeral
            .Pessoa = 0
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crSituacaoNaoDeslig
            .PermiteSelecao = True
            .TituloQuadro = "Emissão Individual"
        End With

        ' If the selector cannot start, the form closes at once.
        If CRLibMatric.CR_fStartMATRIC(CRMATR1) = False Then
            VB6Methods.Unload6(Me)
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    End Sub

    Private Sub opResBase_Click(ByRef Index As Short)
        Select Case Index
            Case 0
                ' Selecting subgroup summary forces the group criterion and locks the criteria
                ' frame, so the rubric indicator filters cannot apply.
                opCritImpr(2).Value = True
                frCritImpr.Enabled = False
            Case Else
                frCritImpr.Enabled = True
        End Select
    End Sub

    Private Sub optOpc_Click(ByRef Index As Short)
        ' Each option change clears the branch. Only filial mode enables the combo and selects its
        ' first entry, which fires cbFilial_Click to set iNroFilial.
        cbFilial.ListIndex = -1
        cbFilial.Enabled = False

        If Me.optOpc(1).Value Then
            cbFilial.Enabled = True
            cbFilial.ListIndex = 0
        End If

        If Index = 2 Then

            ' Colaborador mode unticks and locks the dismissed option, because sImprime ignores it
            ' in that mode.
            ckDeslg.Value = VBRUN.CheckBoxConstants.vbUnchecked
            ckDeslg.Enabled = False
        Else

            ckDeslg.Enabled = True

        End If
    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        'Grupo de critérios
        If Status Then
            If Indice = 0 Then
                ' Retorno1 holds the group code and Retorno2 its name. Filling the name and
                ' selecting opGrupo(1) lets sImprime's group check pass.
                wgCodGrupo = Val(PL1.Retorno1)
                txDenomGrupo.Text = PL1.Retorno2
                opGrupo(1).Value = True
            End If
        End If
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        ' The picklist error goes to the common handler, and the hourglass set in cmdPLst_Click is
        ' reset.
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub
End Class
