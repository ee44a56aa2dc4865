' Lists, filters and approves the 13º advance requests for the logged-in company, and can also act
' as a picker that hands a chosen request back to its caller. Exibe builds the grid and combos,
' then sCarregaGrade fills one grid row per request returned by oCadSolic.Carrega, using the
' filter combo and date range. Clicking a row copies its code from the hidden last column into
' txCodSolicitacao, and that text box drives sCarregaObjeto, cmdEfetiva and the SELECT toolbar
' action. The three CRMATR person controls report the chosen requester, collaborator and approver
' codes into the lCodPessoa fields. The fLoading flag is raised while controls are being filled
' programmatically.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VBLibrary
Imports CRLib80.CRBiblioteca

Partial Friend Class f77CadSolicAdto13
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Raised only from the SELECT toolbar button, just before the form unloads, carrying the
    ''' current oSolic.
    ''' </summary>
    Public Event Selecao(ByVal oSolic As o77SolicAdto13)
    ''' <summary>
    ''' Single data object shared by the grid load, the detail load and the approval; each Carrega
    ''' replaces its contents and the first item is read as oCadSolic(1).
    ''' </summary>
    Private oCadSolic As New o77CadSolicAdto13
    ''' <summary>
    ''' Holds whichever request was assigned last: the last one iterated by sCarregaGrade, or the
    ''' one loaded by sCarregaObjeto or cmdEfetiva_Click.
    ''' </summary>
    Private oSolic As New o77SolicAdto13
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' True while sCarregaObjeto, sCarregaGrade or sLimpaTela set controls, so that change handlers
    ''' such as cbSituacao_Click can ignore those changes.
    ''' </summary>
    Private fLoading As Boolean
    Private fInclusao As Boolean
    ''' <summary>
    ''' One-shot flag: set by Exibe in selection mode and cleared by sCarregaGrade after it has
    ''' opened the preselected request once.
    ''' </summary>
    Private fModoExibe As Boolean
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Person codes reported by CRMATR1, CRMATR2 and CRMATR3, or taken from a loaded request; a
    ''' code of 0 means no person.
    ''' </summary>
    Private lCodPessoaRequisitante As Integer
    Private lCodPessoaAdto13 As Integer
    Private lCodPessoaAprovador As Integer
    Private fModoSelecao As Boolean

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub
    ''' <summary>
    ''' Entry point that prepares and shows the form modelessly (Show with 0). sMontaTela must run
    ''' before the ListIndex assignment, because the combos have no items until then. In selection
    ''' mode the filter starts at index 1 ("Aprovada"), otherwise at index 0 ("Aberta"). pCodigo is
    ''' written to txCodSolicitacao first, so that sCarregaGrade can find and open that request.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)
        CRTBAR1.CR_MostraTitulo((CR77LibLogin.HSIS.MostraTituloTBar))
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        fModoSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("0000000")
        fModoExibe = ModoSelecao
        txCodSolicitacao.Text = pCodigo

        sUsrPrivInd = F_REM.F_Priv.RscSelec

        Call sMontaTela()
        If ModoSelecao Then
            cbSelSituacao.ListIndex = 1
        Else
            cbSelSituacao.ListIndex = 0
        End If
        Call sCarregaGrade()


        Me.Show(0, Nothing)
    End Sub
    Private Sub sMontaTela()
        With grGrid
            .Cols = 10
            .Row = 0
            .Col = 0
            .FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(0) = 1200
            .Text = "Solicitação"
            .Col = 1
            .FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(1) = 1200
            .Text = "Data Inclusão"
            .Col = 2
            .FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(2) = 3700
            .Text = "Colaborador"
            .Col = 3
            .FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(3) = 1200
            .Text = "Situação"
            .Col = 4
            .FixedAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(4) = 1100
            .Text = "Percentual"
            .Col = 5
            .FixedAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(5) = 2500
            .Text = "Data Adiantamento de 13º"
            .Col = 6
            .FixedAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(6) = 1500
            .Text = "Origem Solicitação"
            .Col = 7
            .FixedAlignment(7) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(7) = 3700
            .Text = "Aprovador"
            .Col = 8
            .FixedAlignment(8) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(8) = 1690
            .Text = "Data Ação Aprovador"
            .Col = 9
            .FixedAlignment(9) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(9) = 0
            .Text = " "
        End With

        cbSituacao.AddItem("Aberta", -1)
        cbSituacao.AddItem("Aprovada", -1)
        cbSituacao.AddItem("Não Aprovada", -1)

        cbSelSituacao.AddItem("Aberta", -1)
        cbSelSituacao.AddItem("Aprovada", -1)
        cbSelSituacao.AddItem("Não Aprovada", -1)
        cbSelSituacao.AddItem("Todos", -1)

    End Sub

    Private Sub cbSituacao_Click() Handles cbSituacao.Click
        If fLoading Then Exit Sub
    End Sub

    ''' <summary>
    ''' Validates the optional date range before reloading the grid. Both boxes blank means no date
    ''' filter. A single filled box, or an unparsable date, gives message 22 and focuses the
    ''' offending box.
    ''' </summary>
    Public Sub cmdBusca_Click() Handles cmdBusca.Click
        ' Se o intervalo for preenchido, a Data Final não pode ser menor que a Data Inicial
        If GetTextBoxValue(mskDataIni(0)) <> "" Then
            If Not VB6Methods.IsDate6(mskDataIni(0).FormattedText) Then
                Call CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                mskDataIni(0).SetFocus()
                Exit Sub
            End If
        End If

        If GetTextBoxValue(mskDataFim(0)) <> "" Then
            If Not VB6Methods.IsDate6(mskDataFim(0).FormattedText) Then
                Call CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                mskDataFim(0).SetFocus()
                Exit Sub
            End If
        End If

        If (GetTextBoxValue(mskDataIni(0)) <> "") And (GetTextBoxValue(mskDataFim(0)) = "") Then
            Call CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
            mskDataFim(0).SetFocus()
            Exit Sub
        End If

        If (GetTextBoxValue(mskDataIni(0)) = "") And (GetTextBoxValue(mskDataFim(0)) <> "") Then
            Call CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
            mskDataIni(0).SetFocus()
            Exit Sub
        End If
        ' At this point both boxes are either filled or blank. DateDiff in days from start to end
        ' below zero means the end date is earlier: 10/05 to 01/05 gives -9, shows message 238 and
        ' stops.
        If (GetTextBoxValue(mskDataIni(0)) <> "") Or (GetTextBoxValue(mskDataFim(0)) <> "") Then
            If VB6VariantMethods.DateDiff6("d", mskDataIni(0).FormattedText, mskDataFim(0).FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                Call CR77Lib.oErr.CR_Msg(238, 16, "Crítica")
                mskDataIni(0).SetFocus()
                Exit Sub
            End If
        End If

        Call sCarregaGrade()
    End Sub
    ''' <summary>
    ''' Approves the request on the selected grid row. The number comes from hidden column 9. CShort
    ''' would fail on a blank cell, and grGrid_Click disables this button for blank rows.
    ''' </summary>
    Private Sub cmdEfetiva_Click() Handles cmdEfetiva.Click

        grGrid.Col = 9

        Call oCadSolic.Carrega(CR77LibLogin.HSIS.CodEmpresa, CShort(grGrid.Text))

        If Not oCadSolic.SolicAdto13s Is Nothing Then
            ' Situacao 1 corresponds to "Aprovada" in the cbSituacao order. The change stays in
            ' memory and is not saved unless every check below passes.
            oSolic = oCadSolic(1)
            oSolic.Situacao = 1
        End If

        If Not CR77Lib.oModObj.CR_f77VerifAtivExecutada(CR77LibLogin.HSIS.CodEmpresa, CR77Lib.PC_lCompetencia, 0, 4) Then
            VB6Methods.MsgBox6("Existem atividades previstas para dias anteriores não realizadas! Verifique.", MsgBoxStyle.Critical, "Controle de Atividades")
            Me.MousePointer = 0
            Exit Sub
        End If

        'filtros para execução da rotina
        CR77Lib.PC_iTipoFlCalc = CR77Lib.oModObj.CR_fGetTipoFolha(CR77Lib.P_EmpTpFolha, CR77Lib.PC_sTpFolha)
        ' Folha types 2 and 3 are refused with message 121. Only after the activity, folha type,
        ' user profile and closed folha checks pass does Edita persist the change and open the
        ' payroll options menu.
        If CR77Lib.PC_iTipoFlCalc > 1 And CR77Lib.PC_iTipoFlCalc < 4 Then
            Call CR77Lib.oErr.CR_Msg(121, 16, "Folhas Normais")
            Me.MousePointer = 0
            Exit Sub
        End If

        If (F_REM.F_Opcoes.VincEspFolhaUsr) Then
            If Not CR77Lib.oModObj.CR_f76VerifPerfilFolha(CR77Lib.PC_sTpFolha) Then
                VB6Methods.MsgBox6("Usuário sem acesso a este tipo de folha! Contate o administrador do sistema.", MsgBoxStyle.Critical, "Folhas Normais")
                Me.MousePointer = 0
                Exit Sub
            End If
        End If

        If CR77Lib.PC_fFolhaFechada Then
            Call CR77Lib.oErr.CR_Msg(462, 16, "Folhas Normais")
            Me.MousePointer = 0
            Exit Sub
        End If

        Call oCadSolic.Edita(oSolic)

        Call My.Forms.MDILantalia.PUB_mnuPagOpcFol_Click(0)
    End Sub
    ''' <summary>
    ''' Configures the PL1 pick list with the shared database connection in fixed help mode. Index 1
    ''' lists causes ("CAUSARES") and index 2 lists motives ("MOTVOSAI"). Any other index leaves the
    ''' title and SQL as they were before Ativa is called.
    ''' </summary>
    Private Sub cmdPlist_Click(ByRef Index As Short)
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse

        Dim oConn As ADODB.Connection
        With PL1
            oConn = .DBConexao
            CR77LibLogin.SetaConexao(oConn)
            .DBConexao = oConn
        End With

        PL1.Tipo = CRPLst80.crEnumTipoPickList.CRM_AJUDA_FIXAS

        PL1.Indice = Index

        Select Case Index
            Case 1
                PL1.Titulo = "Adiantamento de 13º : causas"
                PL1.Sql = "CAUSARES"


            Case 2
                PL1.Titulo = "Adiantamento de 13º : motivos"
                PL1.Sql = "MOTVOSAI"


        End Select

        PL1.Ativa()
    End Sub
    ''' <summary>
    ''' Forwards control errors to the common error display, using style 16 as the other messages in
    ''' this form do.
    ''' </summary>
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short)
        Dim CR_Status As Short = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
    End Sub
    ''' <summary>
    ''' On success, keeps the chosen requester code and updates the toolbar. On failure, clears the
    ''' code and Candidato and restarts the control through CR_fStartMATRIC, which reads the shared
    ''' MATRIC settings.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

        VB6Methods.DoEvents6()

        If Status Then
            lCodPessoaRequisitante = CRMATR1.CR_oCodPessoa

            CRTBAR1.CR_SetBarra("2221120")

        Else
            lCodPessoaRequisitante = 0
            CRLibMatric.MATRIC.Candidato = 0

            Dim CR_Status As Short = CRLibMatric.CR_fStartMATRIC(CRMATR1)

            Me.MousePointer = 0
        End If

    End Sub
    Private Sub CRMATR2_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short)
        Dim CR_Status As Short = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
    End Sub
    ''' <summary>
    ''' Same pattern as CRMATR1_Resposta, but for the collaborator code, and it shows the hourglass
    ''' while the control restarts.
    ''' </summary>
    Private Sub CRMATR2_Resposta(ByVal Status As Boolean) Handles CRMATR2.Resposta

        VB6Methods.DoEvents6()

        If Status Then
            lCodPessoaAdto13 = CRMATR2.CR_oCodPessoa

            CRTBAR1.CR_SetBarra("2221120")

        Else
            Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

            lCodPessoaAdto13 = 0
            CRLibMatric.MATRIC.Candidato = 0

            Dim CR_Status As Short = CRLibMatric.CR_fStartMATRIC(CRMATR2)

            Me.MousePointer = 0
        End If
    End Sub
    Private Sub CRMATR3_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short)
        Dim CR_Status As Short = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
    End Sub
    ''' <summary>
    ''' Same pattern as CRMATR1_Resposta, for the approver code.
    ''' </summary>
    Private Sub CRMATR3_Resposta(ByVal Status As Boolean) Handles CRMATR3.Resposta

        VB6Methods.DoEvents6()

        If Status Then
            lCodPessoaAprovador = CRMATR3.CR_oCodPessoa

            CRTBAR1.CR_SetBarra("2221120")

        Else
            lCodPessoaAprovador = 0

            CRLibMatric.MATRIC.Candidato = 0

            Dim CR_Status As Short = CRLibMatric.CR_fStartMATRIC(CRMATR3)

            Me.MousePointer = 0
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the toolbar button key. Any error is shown, and Trata_Saida restores the mouse
    ''' pointer.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo Trata_Erro
        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
            Case "SELECT"
                ' Only NroSolicitacao is refreshed from the text box. The other properties remain
                ' those of whichever request oSolic held last.
                oSolic.NroSolicitacao = txCodSolicitacao.Text
                RaiseEvent Selecao(oSolic)
                VB6Methods.Unload6(Me)
            Case "IMPRIME"
                ' Printing needs the print privilege taken from sUsrPrivInd in Exibe; without it
                ' the handler exits.
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CRM_IMPRESSAO, 0) Then
                    Exit Sub
                End If
                VB6Methods.DoEvents6()
        End Select
Trata_Saida:
        Me.MousePointer = 0
        Exit Sub
Trata_Erro:
        Call CR77Lib.CR_s77ExibeMsg(Err, "Operação")
        Resume Trata_Saida
    End Sub
    ''' <summary>
    ''' Fills the detail controls from the request whose number is in txCodSolicitacao. iIndice
    ''' records which section is being loaded (0 basic data, 1 people and justification, 2 approver)
    ''' and is set back to 0 at the end. On error, SSTab2 opens on the section that failed: a
    ''' failure while reading the approver leaves iIndice at 2 and shows that tab.
    ''' </summary>
    Private Sub sCarregaObjeto()
        Dim lIdx, iIndice As Short

        On Error GoTo Trata_Erro

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        fLoading = True

        If txCodSolicitacao.Text = "" Then
            Exit Sub
        End If

        With oCadSolic
            Call .Carrega(CR77LibLogin.HSIS.CodEmpresa, txCodSolicitacao.Text)

            If Not .SolicAdto13s Is Nothing Then
                oSolic = oCadSolic(1)

                With oSolic

                    iIndice = 0

                    txCodSolicitacao.Text = .NroSolicitacao
                    txeDataInclusao.Text = .DataInclusao
                    txeDataAdto13.Text = .DataAdto13

                    If (.PercentualAdto13 <> 0) Then
                    End If

                    ' Origin 0 is shown as "RH" in the grid and keeps the inclusion date and the
                    ' general frame editable. Any other origin ("Portal") locks them.
                    If (.OrigemSolicitacao = 0) Then
                        opOrigem(0).Value = True
                        txeDataInclusao.Enabled = True
                        frmGeral.Enabled = True
                    Else
                        opOrigem(1).Value = True
                        txeDataInclusao.Enabled = False
                        frmGeral.Enabled = False
                    End If

                    cbSituacao.ListIndex = .Situacao

                    iIndice = 1

                    lCodPessoaRequisitante = .CodSolicitante
                    CRMATR1.CR_SetPessoa(lCodPessoaRequisitante)

                    lCodPessoaAdto13 = .CodPessoaAdto13
                    CRMATR2.CR_SetPessoa(lCodPessoaAdto13)

                    ' The justification is stored in four parts and is joined here into one text
                    ' box.
                    txJustificativa1.Text = .Justificativa1 & .Justificativa2 & .Justificativa3 & .Justificativa4

                    iIndice = 2

                    lCodPessoaAprovador = .CodAprovador
                    CRMATR3.CR_SetPessoa(lCodPessoaAprovador)

                    txeDataAcaoAprovador.Text = .DataAprovacao

                    iIndice = 0

                End With
            End If
        End With

Trata_Saida:
        fLoading = False

        SSTab2.Tab = iIndice

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        Call CR77Lib.CR_s77ExibeMsg(Err, "Busca Dados")
        Resume Trata_Saida

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from scratch with the current filters. Rows is reset to the header alone,
    ''' then padded with blank rows to fill the visible height: a Height of 4600 gives 20 rows, the
    ''' header plus 19 blanks.
    ''' </summary>
    Private Sub sCarregaGrade()

        Dim i As Short
        Dim fEncontrou As Short
        Dim lRowEncontrada As Short

        On Error GoTo Trata_Erro

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        fLoading = True

        With grGrid
            .Rows = 1
            .Rows = ((.Height) / 230)
        End With

        i = 0

        With oCadSolic
            .SelSituacao = cbSelSituacao.ListIndex
            ' Blank or invalid dates are passed as empty strings, which Carrega receives as no
            ' bound. Code 0 asks for the list rather than one request.
            If VB6Methods.IsDate6(mskDataIni(0).FormattedText) Then
                .DataIni = mskDataIni(0).FormattedText
            Else
                .DataIni = ""
            End If

            If VB6Methods.IsDate6(mskDataFim(0).FormattedText) Then
                .DataFim = mskDataFim(0).FormattedText
            Else
                .DataFim = ""
            End If

            Call .Carrega(CR77LibLogin.HSIS.CodEmpresa, 0)
            ' oSolic is the loop variable, so after the loop it refers to the last request listed.
            For Each oSolic In .SolicAdto13s

                i = i + 1

                With grGrid

                    ' When there are more requests than padded rows, the grid grows one row at a
                    ' time.
                    If i > .Rows - 1 Then
                        .Rows = i + 1
                    End If

                    .Row = i

                    'Solicitação
                    .Col = 0
                    .CellAlignment = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .Text = oSolic.NroSolicitacao

                    ' Remembers the row of the request preselected through Exibe. If none matches,
                    ' it stays 0, the header row.
                    If Val(txCodSolicitacao.Text) = oSolic.NroSolicitacao Then lRowEncontrada = i

                    'Data de Inclusão
                    .Col = 1
                    .CellAlignment = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .Text = VB6Methods.Format6(oSolic.DataInclusao, "dd/mm/yyyy", 0, 0)

                    'Colaborador
                    .Col = 2
                    .CellAlignment = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .Text = ""

                    If oSolic.CodPessoaAdto13 <> 0 Then
                        ' CR_fGetNomePessoa leaves the result in CR_retMatricula and
                        ' CR_retNomePessoa on the shared oModObj, so both must be read right after
                        ' the call and before the next lookup.
                        Call CR77Lib.oModObj.CR_fGetNomePessoa(oSolic.CodPessoaAdto13)

                        If Trim(CR77Lib.oModObj.CR_retNomePessoa) <> "" Then
                            .Text = CR77Lib.oModObj.CR_retMatricula & "-" & CR77Lib.oModObj.CR_retNomePessoa
                        End If

                    End If

                    'Situação
                    .Col = 3
                    .CellAlignment = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    ' Relies on the cbSituacao item order set in sMontaTela.
                    .Text = cbSituacao.List(oSolic.Situacao)

                    'Percentual
                    .Col = 4
                    .CellAlignment = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .Text = oSolic.PercentualAdto13 & " %"

                    'Data de Adtº 13
                    .Col = 5
                    .CellAlignment = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .Text = ""
                    If (VB6Methods.IsDate6(oSolic.DataAdto13)) Then
                        .Text = VB6Methods.Format6(oSolic.DataAdto13, "dd/mm/yyyy", 0, 0)
                    End If

                    'Origem da Solicitação
                    .Col = 6
                    .CellAlignment = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

                    If oSolic.OrigemSolicitacao = 0 Then
                        .Text = "RH"
                    Else
                        .Text = "Portal"
                    End If

                    'Aprovador
                    .Col = 7
                    .CellAlignment = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                    .Text = ""

                    If oSolic.CodAprovador <> 0 Then
                        Call CR77Lib.oModObj.CR_fGetNomePessoa(oSolic.CodAprovador)

                        If Trim(CR77Lib.oModObj.CR_retNomePessoa) <> "" Then
                            .Text = CR77Lib.oModObj.CR_retMatricula & "-" & CR77Lib.oModObj.CR_retNomePessoa
                        End If

                    End If

                    'Data da Ação do Aprovador
                    .Col = 8
                    .CellAlignment = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .Text = ""
                    If VB6Methods.IsDate6(oSolic.DataAprovacao) Then
                        .Text = VB6Methods.Format6(oSolic.DataAprovacao, "dd/mm/yyyy", 0, 0)
                    End If

                    .Col = 9
                    .CellAlignment = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    ' The hidden key column; grGrid_Click, grGrid_DblClick and cmdEfetiva read the
                    ' request number from here.
                    .Text = oSolic.NroSolicitacao & ""
                End With

                VB6Methods.DoEvents6()

            Next
        End With

        ' With rows present in selection mode and a code given, the request is opened once: its
        ' details are loaded, its row is selected across all columns and toolbar button 4 is
        ' clicked. Then fModoExibe is cleared, so later reloads only reset the toolbar.
        If i > 0 Then
            SSTab1.Enabled = True
            If fModoExibe And (Val(txCodSolicitacao.Text) > 0) Then
                sCarregaObjeto()
                grGrid.Row = lRowEncontrada
                grGrid.Col = 0
                grGrid.ColSel = grGrid.Cols - 1
                CRTBAR1.CR_ClicaBotao(4)
                fModoExibe = False
            Else
                CRTBAR1.CR_SetBarra("2222220")
            End If
        Else
            CRTBAR1.CR_SetBarra("2222220")
        End If

Trata_Saida:
        fLoading = False

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        Call CR77Lib.CR_s77ExibeMsg(Err, "Carga da Tela")
        Resume Trata_Saida
    End Sub
    ''' <summary>
    ''' Resets the detail controls to an empty request, with fLoading raised. Only the approver code
    ''' field is zeroed here; the CRMATR controls are reset through CR_Reset.
    ''' </summary>
    Private Sub sLimpaTela()
        On Error GoTo Trata_Erro

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        fLoading = True

        ' Dados Básicos
        txeDataInclusao.Text = ""

        opTipoAvisoPrevio(0).Value = True
        opTipoAvisoPrevio(1).Value = False

        opOrigem(0).Value = True
        opOrigem(1).Value = False

        cbSituacao.ListIndex = -1

        CRMATR1.CR_Reset()

        CRMATR2.CR_Reset()
        CRMATR3.CR_Reset()

        txJustificativa1.Text = ""                               ' Justificativas
        txObservacaoSolic1.Text = ""                          ' Observações

        txeDataAcaoAprovador.Text = ""
        lCodPessoaAprovador = 0
        txObservacaoAprov1.Text = ""

        txCausaResc.Text = ""
        lblCausaResc.Caption = ""

        txMotSaida.Text = ""
        lblMotivoSaida.Caption = ""

        txeDataInicioAviso.Text = ""
        txeDataAdto13.Text = ""
        txeDataPagamento.Text = ""

Trata_Saida:
        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        Call CR77Lib.CR_s77ExibeMsg(Err, "Limpeza da Tela")
        Resume Trata_Saida
    End Sub

    ''' <summary>
    ''' Sets up the form before the first load, then starts the three person controls.
    ''' CR_fStartMATRIC takes its options from the shared CRLibMatric.MATRIC settings, so those
    ''' settings are written again just before each start; CRMATR2 differs only in Cadastro = 1.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Call CR77Lib.setaHelpContextID(Me)

        Me.Icon = CR77LibView.FMDI.Icon

        Call CR77Lib.CR_s77SetLeftPos(Me, 0)

        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.lblTitulo.Caption)

        SSTab1.Tab = 0
        SSTab1.TabCaption(1) = "..."
        SSTab1.TabEnabled(1) = False

        ' oCadSolic gets the login database class, and its connection is passed through
        ' SetaConexao before any Carrega call.
        With oCadSolic
            .BDClasse = CR77LibLogin.HSIS.BDClasse

            Dim oConn As ADODB.Connection
            oConn = .BDConexao
            CR77LibLogin.SetaConexao(oConn)
            .BDConexao = oConn
        End With

        CRLibMatric.MATRIC.Cadastro = 0
        CRLibMatric.MATRIC.Pessoa = 0
        CRLibMatric.MATRIC.Situacao = 0
        CRLibMatric.MATRIC.PermiteSelecao = True
        CRLibMatric.MATRIC.Candidato = 0

        Call CRLibMatric.CR_fStartMATRIC(CRMATR1)

        CRLibMatric.MATRIC.Cadastro = 1
        CRLibMatric.MATRIC.Pessoa = 0
        CRLibMatric.MATRIC.Situacao = 0
        CRLibMatric.MATRIC.PermiteSelecao = True
        CRLibMatric.MATRIC.Candidato = 0

        Call CRLibMatric.CR_fStartMATRIC(CRMATR2)

        CRLibMatric.MATRIC.Cadastro = 0
        CRLibMatric.MATRIC.Pessoa = 0
        CRLibMatric.MATRIC.Situacao = 0
        CRLibMatric.MATRIC.PermiteSelecao = True
        CRLibMatric.MATRIC.Candidato = 0

        Call CRLibMatric.CR_fStartMATRIC(CRMATR3)

    End Sub

    ''' <summary>
    ''' Saves the form position (mode 1) and releases the data objects. On Error Resume Next lets
    ''' the unload continue even if either step fails.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next

        Call CR77Lib.CR_s77SetLeftPos(Me, 1)

        oCadSolic = Nothing
        oSolic = Nothing

    End Sub
    ''' <summary>
    ''' Reads the clicked row's key from hidden column 9. A blank filler row clears the code and
    ''' disables approval. A row with a code puts that number in txCodSolicitacao and sets the
    ''' toolbar for selection or normal mode; cmdEfetiva is enabled only in normal mode.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid
            .Col = 9

            If .Text = "" Then
                txCodSolicitacao.Text = ""
                CRTBAR1.CR_SetBarra("1222220")
                cmdEfetiva.Enabled = False
            Else
                txCodSolicitacao.Text = CShort(.Text)

                If fModoSelecao Then
                    CRTBAR1.CR_SetBarra("2222210")
                    .ColSel = 0
                Else
                    CRTBAR1.CR_SetBarra("2112120")
                    .ColSel = 0
                    cmdEfetiva.Enabled = True
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' On a row with a code, extends the selection across all columns.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        With grGrid
            .Col = 9
            If .Text <> "" Then
                .ColSel = .Cols - 1
            End If
        End With
    End Sub
End Class
