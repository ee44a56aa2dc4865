' Maintains requests stored in REM_SOLICITACAO_RESCISAO. A grid lists the requests, filtered by
' situation and by a range of inclusion dates, and a second tab creates or edits one request; a
' toolbar handler drives include, edit, save, delete and cancel. Exibe prepares the grid and shows
' the form, and grid clicks put the chosen number in txCodSolicitacao, which sCarregaObjeto, the
' toolbar and cmdEfetiva all read. fLoading is raised while code fills controls, so the Change
' handlers and the option and combo Click handlers leave the toolbar alone. cmdEfetiva prefills
' two other forms and sets a flag; the Activated handler consumes that flag to move the request's
' Situacao to index 1 once SELECAO_RESCISAO has a row for its person.
#Region "Import(s)"

Imports ADODB
Imports ConsigaLinx.API
Imports VBLibrary

#End Region

Partial Friend Class f77CadSolicRescisao
    Inherits VBLibrary.VB6Form

#Region "Declaration(s)"

    ''' <summary>
    ''' Raised only by the SELECT toolbar button, just before the form unloads. The argument is the
    ''' form's shared oSolic instance, with only NroSolicitacao refreshed from txCodSolicitacao.
    ''' </summary>
    Public Event Selecao(oSolic As o77SolicRescisao)

    ''' <summary>
    ''' Loads, lists, numbers, inserts, updates and deletes requests. Form_Load gives it the
    ''' database class and connection, and sCarregaGrade sets its filter properties (SelSituacao,
    ''' DataIni, DataFim) before calling Carrega.
    ''' </summary>
    Private oCadSolic As New o77CadSolicRescisao
    ''' <summary>
    ''' Current request object, shared by several methods. sCarregaObjeto and cmdEfetiva assign the
    ''' first loaded item to it, sCarregaGrade also uses it as its loop variable, and SALVA
    ''' overwrites its fields before Inclui or Edita, so its contents depend on which of these ran
    ''' last.
    ''' </summary>
    Private oSolic As New o77SolicRescisao
    ''' <summary>
    ''' Privilege key taken from F_REM.F_Priv.RscSelec in Exibe. Every toolbar action that changes
    ''' or prints data checks it, and it stays empty if Exibe was not called.
    ''' </summary>
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' True while code fills or clears controls. The Change handlers and the option and combo Click
    ''' handlers test it, so a programmatic fill does not switch the toolbar into its edited state.
    ''' </summary>
    Private fLoading As Boolean
    ''' <summary>
    ''' Chooses Inclui over Edita on save. INCLUI sets it, and EDITA and CANCELA clear it.
    ''' </summary>
    Private fInclusao As Boolean
    ''' <summary>
    ''' Set from ModoSelecao in Exibe. sCarregaGrade clears it after its one-time auto-selection of
    ''' the row whose number was passed in.
    ''' </summary>
    Private fModoExibe As Boolean
    ''' <summary>
    ''' Only used in Form_Load, where CR_s77SetRPreviewDim receives it together with the title
    ''' caption.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Person codes picked in CRMATR1, CRMATR2 and CRMATR3, where 0 means none. SALVA copies them
    ''' into CodSolicitante, CodPessoaRescisao and CodAprovador, and sCarregaObjeto sets them back
    ''' from the loaded request.
    ''' </summary>
    Private lCodPessoaRequisitante As Integer
    Private lCodPessoaRescisao As Integer
    Private lCodPessoaAprovador As Integer
    ''' <summary>
    ''' Selection mode from Exibe. Grid clicks then offer the select button instead of edit, and
    ''' EDITA returns without opening the edit tab.
    ''' </summary>
    Private fModoSelecao As Boolean
    ''' <summary>
    ''' Set by cmdEfetiva, then consumed and reset by the Activated handler.
    ''' </summary>
    Private EfetivaSolicitacao As Boolean

#End Region

#Region "Constructor(s)"

    ''' <summary>
    ''' Constructing the form runs InitializeComponents, which wraps the designer controls into
    ''' VB6-style control arrays. The array order fixes the indexes used elsewhere:
    ''' opTipoAvisoPrevio(0), (1) and (2) map to crSemAvisoPrevio, crIndenizado and crTrabalhado,
    ''' and opOrigem(0) and (1) map to the two origins, as read by SALVA and sCarregaObjeto.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        fraIntervaloDatas = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Frame)(New VBLibrary.VB6Frame() {fraIntervaloDatas_000})
        mskDataFim = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {mskDataFim_000})
        mskDataIni = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {mskDataIni_000})
        lblDataFim = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {lblDataFim_000})
        lblDataIni = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {lblDataIni_000})
        opTipoAvisoPrevio = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTipoAvisoPrevio_000, opTipoAvisoPrevio_001, opTipoAvisoPrevio_002})
        cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlist_002, cmdPlist_001})
        opOrigem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opOrigem_000, opOrigem_001})
        Me.ObjectIsInitializing = False
    End Sub

#End Region

#Region "Public Method(s) "

    ''' <summary>
    ''' Forwards the flag to the toolbar title. Exibe does the same with HSIS.MostraTituloTBar.
    ''' </summary>
    Public Sub MostraTituloTBar(Mostra As Boolean)
        ' ** Mostra ou Esconde o Titulo da Tool Bar
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    ''' <summary>
    ''' Entry point for callers: pCodigo preselects a request and ModoSelecao turns the form into a
    ''' picker. sMontaTela must run before the ListIndex assignments because it adds the combo
    ''' items. The grid load reads both the situation filter and txCodSolicitacao, so both are set
    ''' before it. Show(0) opens the form modeless.
    ''' </summary>
    Public Sub Exibe(ModoSelecao As Boolean, pCodigo As Short)
        ' ** Formulário
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        fModoSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("1222220")

        ' sCarregaGrade reads this flag to auto-load and select the request given in pCodigo. That
        ' happens only in selection mode and only when pCodigo is above 0.
        fModoExibe = ModoSelecao
        txCodSolicitacao.Text = pCodigo
        sUsrPrivInd = F_REM.F_Priv.RscSelec
        sMontaTela()
        ' Selection mode starts filtered on index 1 ("Aprovada"); the normal mode starts on index
        ' 0 ("Aberta").
        If ModoSelecao Then
            cbSelSituacao.ListIndex = 1
        Else
            cbSelSituacao.ListIndex = 0
        End If
        sCarregaGrade()
        Me.Show(0, Nothing)
    End Sub

#End Region

#Region "Sub/Procedure(s)"

    ''' <summary>
    ''' Sets the 14 header cells one column at a time, because the grid writes .Text into the
    ''' current Row and Col cell. Row 0 is the header row.
    ''' </summary>
    Private Sub sMontaTela()
        ' ** Formata Grade
        With grGrid
            .Cols = 14
            .Row = 0

            .Col = 0
            .FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(0) = 1200
            .Text = "Solicitação"

            .Col = 1
            .FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(1) = 1200
            .Text = "Data Inclusão"

            .Col = 2
            .FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(2) = 1800
            .Text = "Aviso Prévio"

            .Col = 3
            .FixedAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(3) = 1200
            .Text = "Situação"

            .Col = 4
            .FixedAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(4) = 3700
            .Text = "Causa Rescisão"

            .Col = 5
            .FixedAlignment(5) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(5) = 3700
            .Text = "Motivo Saída"

            .Col = 6
            .FixedAlignment(6) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(6) = 1200
            .Text = "Data Ini. Aviso"

            .Col = 7
            .FixedAlignment(7) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(7) = 1200
            .Text = "Data Rescisão"

            .Col = 8
            .FixedAlignment(8) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(8) = 1400
            .Text = "Data Pagamento"

            .Col = 9
            .FixedAlignment(9) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(9) = 1500
            .Text = "Origem Solicitação"

            .Col = 10
            .FixedAlignment(10) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(10) = 3700
            .Text = "Requisitante"

            .Col = 11
            .FixedAlignment(11) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(11) = 3700
            .Text = "Colaborador"

            .Col = 12
            .FixedAlignment(12) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(12) = 1800
            .Text = "Data Ação Aprovador"

            ' Column 13 has width 0 and keeps the request number, which grGrid_Click and
            ' grGrid_DblClick read back regardless of how column 0 is displayed.
            .Col = 13
            .ColWidth(13) = 0
            .Text = ""

        End With

        ' The item order defines the stored Situacao value. SALVA saves cbSituacao.ListIndex and
        ' the grid shows cbSituacao.List(Situacao), so 0, 1 and 2 map to these three texts, and
        ' reordering them changes the meaning of saved data.
        cbSituacao.AddItem("Aberta")
        cbSituacao.AddItem("Aprovada")
        cbSituacao.AddItem("Não Aprovada")

        cbSelSituacao.AddItem("Aberta")
        cbSelSituacao.AddItem("Aprovada")
        cbSelSituacao.AddItem("Não Aprovada")
        cbSelSituacao.AddItem("Todos")

    End Sub


    Private Sub cbSituacao_Click() Handles cbSituacao.Click
        ' ** Alteraçao Ativa Botão 'Grava'
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If

    End Sub

    ''' <summary>
    ''' Validates the date filter before reloading the grid. Each field, when filled, must hold a
    ''' valid date; having exactly one field filled is rejected; and when both are filled, the start
    ''' may not be after the end. Every failure shows a message, focuses the offending field and
    ''' leaves the grid untouched.
    ''' </summary>
    Private Sub cmdBusca_Click() Handles cmdBusca.Click
        ' ** Inicia Grade Apos Reeinformar a Data de Inclusao
        Dim _ValInt As Short


        If CRLib80.CRBiblioteca.GetTextBoxValue(mskDataIni_000) <> "" Then
            If Not VB6Methods.IsDate6(mskDataIni_000.FormattedText) Then
                _ValInt = CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                mskDataIni_000.SetFocus()
                Exit Sub
            End If
        End If

        If CRLib80.CRBiblioteca.GetTextBoxValue(mskDataFim_000) <> "" Then
            If Not VB6Methods.IsDate6(mskDataFim_000.FormattedText) Then
                _ValInt = CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                mskDataFim_000.SetFocus()
                Exit Sub
            End If
        End If

        ' Having only one of the two limits filled is rejected, so past these two checks both
        ' fields are empty or both are filled.
        If CRLib80.CRBiblioteca.GetTextBoxValue(mskDataIni_000) <> "" And _
           CRLib80.CRBiblioteca.GetTextBoxValue(mskDataFim_000) = "" Then
            _ValInt = CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
            mskDataFim_000.SetFocus()
            Exit Sub
        End If

        If CRLib80.CRBiblioteca.GetTextBoxValue(mskDataIni_000) = "" And _
           CRLib80.CRBiblioteca.GetTextBoxValue(mskDataFim_000) <> "" Then
            _ValInt = CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
            mskDataIni_000.SetFocus()
            Exit Sub
        End If

        ' Given the checks above, this branch runs only with both dates filled. DateDiff counts
        ' days from start to end: a start on day 10 and an end on day 5 of the same month gives -5
        ' and is rejected, while equal dates give 0 and pass.
        If (CRLib80.CRBiblioteca.GetTextBoxValue(mskDataIni_000) <> "" Or _
            CRLib80.CRBiblioteca.GetTextBoxValue(mskDataFim_000) <> "") Then

            If VB6VariantMethods.DateDiff6("d", mskDataIni_000.FormattedText, mskDataFim_000.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                _ValInt = CR77Lib.oErr.CR_Msg(238, 16, "Crítica")
                mskDataIni_000.SetFocus()
                Exit Sub
            End If
        End If

        ' sCarregaGrade reads the masked fields again itself and sends only valid dates as
        ' filters.
        sCarregaGrade()
    End Sub

    ''' <summary>
    ''' Trata o click do botão para efetivar a solicitação gerando a rescisão diretamente sem passar pelos
    ''' passos iniciais já pré-selecionando as informações já cadastradas.
    ''' </summary>
    Private Sub cmdEfetiva_Click() Handles cmdEfetiva.Click
        ' Reloads the request by the number in txCodSolicitacao rather than relying on oSolic. It
        ' then fills the guide form (competence and person), then the edit form (causes, notice
        ' and dates), and finally clicks INCLUI on the guide form's toolbar. The flag set first
        ' lets the Activated handler update Situacao when focus returns here.
        Dim sDataRescisao As String = ""
        ' A local variable that hides the form field of the same name, so the person picked in
        ' CRMATR2 is not changed by this method.
        Dim lCodPessoaRescisao As Integer

        ' ** Marca Flag para Efetivar a solicitaçao
        EfetivaSolicitacao = True

        ' ** Carrega Rescisão
        With oCadSolic
            ' Item(1) is taken as the match for this company and number.
            .Carrega(HSIS.CodEmpresa, txCodSolicitacao.Text)
            oSolic = .Item(1)
            lCodPessoaRescisao = oSolic.CodPessoaRescisao
        End With

        ' ** Carrega Tela ABA: Pagto/Guia/Motivo
        VB6Methods.Load6(My.Forms.f76SelRescisaoGuia)

        ' Converts the stored date to year and month: Mid(7,4) takes the year and Mid(4,2) the
        ' month, so "dd/mm/yyyy" becomes "yyyy/mm". An empty date gives "/", which the next check
        ' turns into an empty string.
        sDataRescisao = oSolic.DataRescisao
        sDataRescisao = Mid(sDataRescisao, 7, 4) + "/" + Mid(sDataRescisao, 4, 2)

        If sDataRescisao.Trim() = "/" Then
            sDataRescisao = ""
        End If

        ' ** Coloca valores Iniciais antes de Clicar em Busca
        f76SelRescisaoGuia.txeDataCompet.Mask = ""
        ' With the mask cleared just before, the year/month text is assigned as built. buscaclick
        ' then runs before the person is set on the guide form's CRMATR1.
        f76SelRescisaoGuia.txeDataCompet.Text = sDataRescisao
        f76SelRescisaoGuia.buscaclick()
        f76SelRescisaoGuia.CRMATR1.CR_SetPessoa(lCodPessoaRescisao)

        ''*Parâmetros de Demissão*
        F_REM.F_rscModoAbre = crEnumModoAbreTelas.CrModoInclui
        ' F_rscModoAbre is assigned just before Load6 of the edit form, so the value is in place
        ' when that form loads.
        VB6Methods.Load6(My.Forms.f76SelRescisaoEditaNew)
        My.Forms.f76SelRescisaoEditaNew.CRMATR1.CR_SetPessoa(lCodPessoaRescisao)
        My.Forms.f76SelRescisaoEditaNew.txCausaResc.Text = CStr(oSolic.CodCausaRescisao)
        My.Forms.f76SelRescisaoEditaNew.txMotSaida.Text = CStr(oSolic.CodMotivoSaida)

        ' Only two notice types are mapped. No notice clears chkAvisoPrevio, and indemnified
        ' checks both boxes. crTrabalhado leaves both boxes as the newly loaded form has them.
        Select Case oSolic.TipoAvisoPrevio
            Case crTipoAvisoPrevio.crSemAvisoPrevio
                CType(My.Forms.f76SelRescisaoEditaNew.chkAvisoPrevio, System.Windows.Forms.CheckBox).Checked = False
            Case crTipoAvisoPrevio.crIndenizado
                CType(My.Forms.f76SelRescisaoEditaNew.chkAvisoPrevio, System.Windows.Forms.CheckBox).Checked = True
                CType(My.Forms.f76SelRescisaoEditaNew.chkAvisoInd, System.Windows.Forms.CheckBox).Checked = True
        End Select

        ' Dates are copied only when present, so an empty value leaves the matching field on the
        ' edit form untouched.
        If oSolic.DataInicioAviso <> "" Then
            My.Forms.f76SelRescisaoEditaNew.txDtIniAvi.Text = CStr(oSolic.DataInicioAviso)
        End If
        If oSolic.DataRescisao <> "" Then
            My.Forms.f76SelRescisaoEditaNew.txDtResc.Text = CStr(oSolic.DataRescisao)
        End If
        If oSolic.DataPagamento <> "" Then
            My.Forms.f76SelRescisaoEditaNew.txDtPagto.Text = CStr(oSolic.DataPagamento)
        End If

        Dim sFGCodCausaRes, sRacCodCausaRes, sCCodCausaRes As String
        Dim sCodCausaHomologNet, sDescCausaHomologNet As String

        sFGCodCausaRes = ""
        sRacCodCausaRes = ""
        sCCodCausaRes = ""
        sCodCausaHomologNet = ""
        sDescCausaHomologNet = ""

        ' Description captions come from CR_fGetDescrCarac with the CAUSARES and MOTVOSAI keys,
        ' the same keys used by cmdPlist_Click and the grid.
        CType(My.Forms.f76SelRescisaoEditaNew.Label15, System.Windows.Forms.Label).Text = CR77Lib.oModObj.CR_fGetDescrCarac("CAUSARES", oSolic.CodCausaRescisao)
        CType(My.Forms.f76SelRescisaoEditaNew.Label21, System.Windows.Forms.Label).Text = CR77Lib.oModObj.CR_fGetDescrCarac("MOTVOSAI", oSolic.CodMotivoSaida)

        ' ** Garante que os cods legais estejam preenchidos
        CR77Lib.oModObj.CR_fGetCodLegalResc(oSolic.CodCausaRescisao, sFGCodCausaRes, sRacCodCausaRes, sCCodCausaRes)

        ''*Parte de baixo do TAB*
        My.Forms.f76SelRescisaoEditaNew.txCausaFGTS.Text = sFGCodCausaRes

        ' CR_fGetCodLegalResc fills three ByRef strings from the cause code. Each string is shown
        ' in its own text box, and its caption is looked up with its own key.
        My.Forms.f76SelRescisaoEditaNew.Label22.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("FGCAURES", My.Forms.f76SelRescisaoEditaNew.txCausaFGTS.Text)
        My.Forms.f76SelRescisaoEditaNew.txCausaRAIS.Text = sRacCodCausaRes
        My.Forms.f76SelRescisaoEditaNew.Label23.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("RACAURES", My.Forms.f76SelRescisaoEditaNew.txCausaRAIS.Text)
        My.Forms.f76SelRescisaoEditaNew.txCausaCAGED.Text = sCCodCausaRes
        My.Forms.f76SelRescisaoEditaNew.Label25.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("CAGEDRES", My.Forms.f76SelRescisaoEditaNew.txCausaCAGED.Text)

        ' The extra checkbox is enabled only for cause codes "03" and "04". The comparison is on
        ' text, so "3" would not match.
        If My.Forms.f76SelRescisaoEditaNew.txCausaResc.Text = "03" Or _
           My.Forms.f76SelRescisaoEditaNew.txCausaResc.Text = "04" Then
            My.Forms.f76SelRescisaoEditaNew.chkAvisoIndDesc.Enabled = True
        Else
            My.Forms.f76SelRescisaoEditaNew.chkAvisoIndDesc.Enabled = False
        End If

        ''**Codigo de causa Homolognet**
        CR77Lib.oModObj.CR_fGetCausaHomologNet(My.Forms.f76SelRescisaoEditaNew.txCausaResc.Text, sCodCausaHomologNet, sDescCausaHomologNet)
        ' The same two output variables are reused for the E-Social lookup below, so their values
        ' must be copied into the form here first.
        My.Forms.f76SelRescisaoEditaNew.txCausaHomologNet.Text = sCodCausaHomologNet
        My.Forms.f76SelRescisaoEditaNew.Label43.Caption = sDescCausaHomologNet

        ''**Codigo de causa E-Social**
        CR77Lib.oModObj.CR_fGetCausaESocial(My.Forms.f76SelRescisaoEditaNew.txCausaResc.Text, sCodCausaHomologNet, sDescCausaHomologNet)
        My.Forms.f76SelRescisaoEditaNew.txESCausaESocial.Text = sCodCausaHomologNet
        My.Forms.f76SelRescisaoEditaNew.lblCausaESocial.Caption = sDescCausaHomologNet


        ' Triggers the guide form's INCLUI button with all the values above already filled in.
        ' When focus later returns to this form, the Activated handler continues the flow.
        My.Forms.f76SelRescisaoGuia.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crBtnINCLUI)
    End Sub

    ''' <summary>
    ''' Gives PL1 the database class, connection and an index, then calls Ativa. Index 1 uses the
    ''' CAUSARES key and index 2 the MOTVOSAI key; PL1_Change branches on the same values to fill
    ''' either the cause or the exit reason. The hourglass set here is reset in PL1_Change or
    ''' PL1_TrapError.
    ''' </summary>
    Private Sub cmdPlist_Click(ByRef Index As Short)
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        PL1.DBClasse = HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickListAuxiliar
        PL1.Indice = Index
        Select Case Index
            Case 1
                PL1.Titulo = "Rescisão: causas"
                PL1.Sql = "CAUSARES"
            Case 2
                PL1.Titulo = "Rescisão: motivos"
                PL1.Sql = "MOTVOSAI"
        End Select
        PL1.Ativa()
    End Sub


    ''' <summary>
    ''' All three person selectors report errors through the same call, and the returned value is
    ''' not used.
    ''' </summary>
    Private Sub CRMATR1_Erro(CodErro As Integer, Descricao As String, Onde As String, Tipo As Short) Handles CRMATR1.Erro
        ' ** Tratamento dos erros ocorridos no CRData
        Dim _ValInt As Short = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
    End Sub

    ''' <summary>
    ''' Person selector for the requester. A confirmed choice stores its person code and marks the
    ''' form edited. A cancelled choice zeroes the code and restarts the selector with Candidato
    ''' reset to 0; the other MATRIC settings are not reassigned here, unlike in Form_Load.
    ''' </summary>
    Private Sub CRMATR1_Resposta(Status As Boolean) Handles CRMATR1.Resposta
        ' ** Selecao/Nao Selecao do Candidato/Funcionario
        VB6Methods.DoEvents6()
        If Status Then
            lCodPessoaRequisitante = CRMATR1.CR_oCodPessoa
            CRTBAR1.CR_SetBarra("2221120")
        Else
            lCodPessoaRequisitante = 0
            CRLibMatric.MATRIC.Candidato = 0
            Dim _ValInt As Short = CRLibMatric.CR_fStartMATRIC(CRMATR1)
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        End If
    End Sub


    Private Sub CRMATR2_Erro(CodErro As Integer, Descricao As String, Onde As String, Tipo As Short) Handles CRMATR2.Erro
        ' ** Tratamento dos erros ocorridos no CRData
        Dim _ValInt As Short = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
    End Sub

    ''' <summary>
    ''' Same pattern for the person named in the request; SALVA writes lCodPessoaRescisao into
    ''' CodPessoaRescisao.
    ''' </summary>
    Private Sub CRMATR2_Resposta(Status As Boolean) Handles CRMATR2.Resposta
        ' ** Selecao/Nao Selecao do Candidato/Funcionario
        VB6Methods.DoEvents6()
        If Status Then
            lCodPessoaRescisao = CRMATR2.CR_oCodPessoa
            CRTBAR1.CR_SetBarra("2221120")
        Else
            Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
            lCodPessoaRescisao = 0
            CRLibMatric.MATRIC.Candidato = 0
            Dim _ValInt As Short = CRLibMatric.CR_fStartMATRIC(CRMATR2)
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        End If
    End Sub

    Private Sub CRMATR3_Erro(CodErro As Integer, Descricao As String, Onde As String, Tipo As Short) Handles CRMATR3.Erro
        ' ** Tratamento dos erros ocorridos no CRData
        Dim _ValInt As Short = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
    End Sub

    ''' <summary>
    ''' Same pattern for the approver, whose code ends up in CodAprovador on save.
    ''' </summary>
    Private Sub CRMATR3_Resposta(Status As Boolean) Handles CRMATR3.Resposta
        ' ** Selecao/Nao Selecao do Candidato/Funcionario
        VB6Methods.DoEvents6()
        If Status Then
            lCodPessoaAprovador = CRMATR3.CR_oCodPessoa
            CRTBAR1.CR_SetBarra("2221120")
        Else
            lCodPessoaAprovador = 0
            CRLibMatric.MATRIC.Candidato = 0
            Dim _ValInt As Short = CRLibMatric.CR_fStartMATRIC(CRMATR3)
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        End If
    End Sub

    ''' <summary>
    ''' Single dispatcher for the toolbar buttons, chosen by key. Changing actions first check
    ''' sUsrPrivInd for the needed privilege and return silently when it is missing. EXCLUI and a
    ''' completed SALVA end by clicking CANCELA, so the edit tab closes, the fields clear and the
    ''' grid reloads. Errors go to Trata_Erro, which reports them and resumes at Trata_Sai to
    ''' restore the mouse pointer.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        Dim _ValInt As Short
        On Error GoTo Trata_Erro

        Select Case Button.Key
            Case "SAI"
                ' ** Botao	Sair
                VB6Methods.Unload6(Me)
                Exit Sub
            ' oSolic is whatever instance was last assigned, by sCarregaObjeto, by cmdEfetiva or
            ' as the loop variable in sCarregaGrade. Only its NroSolicitacao is refreshed before
            ' the event hands it to the caller.
            Case "SELECT"
                ' ** Botao	Select
                oSolic.NroSolicitacao = txCodSolicitacao.Text
                RaiseEvent Selecao(oSolic)
                VB6Methods.Unload6(Me)
                Exit Sub
            Case "EDITA"
                ' ** Botao	Editar
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAlterar) Then
                    Exit Sub
                Else
                    ' In selection mode, editing is refused even when the user has the privilege.
                    If fModoSelecao Then
                        Exit Sub
                    Else
                        fInclusao = False
                        SSTab1.Tab = 1
                        SSTab1.TabCaption(1) = "Edição"
                        SSTab1.TabEnabled(1) = True
                        ' Fills the tab from the database using txCodSolicitacao, so a grid click
                        ' must already have set the number.
                        sCarregaObjeto()
                        CRTBAR1.CR_SetBarra("2212110")
                    End If
                End If
            Case "INCLUI"
                ' ** Botao	Incluir
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAlterar) Then
                    Exit Sub
                Else
                    ' ** Abre a Aba para Inclusão de Solicitação de Rescisao
                    sLimpaTela()
                    ' The next number comes from oCadSolic.Proximo for the company and goes
                    ' through CShort; a value beyond the Short range raises an error that
                    ' Trata_Erro reports. The situation starts at index 0.
                    fInclusao = True
                    frmGeral.Enabled = True
                    frmTipoAvisoPrevio.Enabled = True
                    txeDataInclusao.Enabled = True
                    ' The inclusion date defaults to the current date and time.
                    txeDataInclusao.Text = CStr(Now)
                    txCodSolicitacao.Text = CShort(oCadSolic.Proximo(HSIS.CodEmpresa))
                    cbSituacao.ListIndex = 0
                    CRTBAR1.CR_SetBarra("2222120")
                    SSTab1.Enabled = True
                    SSTab1.Tab = 1
                    SSTab2.Tab = 0
                    SSTab1.TabEnabled(1) = True
                    SSTab1.TabCaption(1) = "Inclusão"
                End If
            Case "EXCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExcluir) Then
                    Exit Sub
                Else
                    ' Deletion proceeds only when CR_Msg returns 6. Any other answer skips to the
                    ' cancel click below, which still reloads the grid.
                    If CR77Lib.oErr.CR_Msg(12, 292, "Confirmação") = 6 Then
                        ' ** Resposta Positiva a Exclusão
                        oSolic.CodEmpresa = HSIS.CodEmpresa
                        oSolic.NroSolicitacao = txCodSolicitacao.Text
                        oCadSolic.Exclui(oSolic)
                        ' The audit entry is written after Exclui returns; an error in Exclui
                        ' jumps to Trata_Erro before the entry is written.
                        CR77Lib.oAudit.CR_Registra("Cad. Solicitação de Rescisão/Exclui/Código: " & txCodSolicitacao.Text & " - Usuário: " & HSIS.UsrNome)
                    End If
                End If
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crBtnCANCELA)
            Case "SALVA"
                ' ** Botao	Gravar
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAlterar) Then
                    Exit Sub
                Else
                    ' ** Consistência dos Dados Digitados
                    If txCodSolicitacao.Text = "" Then
                        _ValInt = CR77Lib.oErr.CR_Msg(13, 16, "Crítica")
                        txCodSolicitacao.SetFocus()
                        Exit Sub
                    End If
                    If Not VB6Methods.IsDate6(txeDataInclusao.FormattedText) Then
                        _ValInt = CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                        txeDataInclusao.SetFocus()
                        Exit Sub
                    End If

                    ' Optional dates are rejected only when something was typed that does not
                    ' parse. Empty ones pass and are stored as empty strings below.
                    If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataInicioAviso) <> "" And _
                        Not VB6Methods.IsDate6(txeDataInicioAviso.FormattedText) Then
                        _ValInt = CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                        txeDataInicioAviso.SetFocus()
                        Exit Sub
                    End If

                    If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataPagamento) <> "" And _
                        Not VB6Methods.IsDate6(txeDataPagamento.FormattedText) Then
                        _ValInt = CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                        txeDataPagamento.SetFocus()
                        Exit Sub
                    End If

                    If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataRescisao) <> "" And _
                        Not VB6Methods.IsDate6(txeDataRescisao.FormattedText) Then
                        _ValInt = CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                        txeDataRescisao.SetFocus()
                        Exit Sub
                    End If

                    ' The approver date sits on SSTab2 page 1, so that page is brought to the
                    ' front before focus is set.
                    If Trim(CRLib80.CRBiblioteca.GetTextBoxValue(txeDataAcaoAprovador)) <> "" Then

                        If Not VB6Methods.IsDate6(txeDataAcaoAprovador.FormattedText) Then
                            _ValInt = CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                            SSTab2.Tab = 1
                            txeDataAcaoAprovador.SetFocus()
                            Exit Sub
                        End If

                    End If

                    ' The hourglass is set only after validation, so every early Exit Sub above
                    ' leaves before it.
                    Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

                    ' ** Move Dados p/Classe de Negocio
                    With oSolic
                        .CodEmpresa = HSIS.CodEmpresa
                        .NroSolicitacao = txCodSolicitacao.Text
                        If VB6Methods.IsDate6(txeDataInclusao.FormattedText) Then
                            .DataInclusao = txeDataInclusao.FormattedText
                        Else
                            .DataInclusao = ""
                        End If

                        If opTipoAvisoPrevio(0).Value Then
                            .TipoAvisoPrevio = crTipoAvisoPrevio.crSemAvisoPrevio
                        Else
                            If opTipoAvisoPrevio(1).Value Then
                                .TipoAvisoPrevio = crTipoAvisoPrevio.crIndenizado
                            Else
                                .TipoAvisoPrevio = crTipoAvisoPrevio.crTrabalhado
                            End If
                        End If

                        .CodPessoaRescisao = lCodPessoaRescisao
                        ' Long texts are split into four chunks of 250 characters: a 600-character
                        ' justification gives 250, 250, 100 and an empty fourth part. Text past
                        ' 1000 characters is not stored, and sCarregaObjeto joins the four parts
                        ' back together.
                        .Justificativa1 = Strings.Left(txJustificativa1.Text, 250)
                        .Justificativa2 = Mid(txJustificativa1.Text, 251, 250)
                        .Justificativa3 = Mid(txJustificativa1.Text, 501, 250)
                        .Justificativa4 = Mid(txJustificativa1.Text, 751, 250)

                        ' When neither origin option is set, OrigemSolicitacao keeps the value
                        ' already in oSolic.
                        If opOrigem(0).Value Then
                            .OrigemSolicitacao = crOrigemSolicitacao.crDeptoRecursosHumanos
                        Else
                            If opOrigem(1).Value Then
                                .OrigemSolicitacao = crOrigemSolicitacao.crGestorViaPortal
                            End If
                        End If

                        .CodSolicitante = lCodPessoaRequisitante
                        .ObservacaoSolic1 = Strings.Left(txObservacaoSolic1.Text, 250)
                        .ObservacaoSolic2 = Mid(txObservacaoSolic1.Text, 251, 250)
                        .ObservacaoSolic3 = Mid(txObservacaoSolic1.Text, 501, 250)
                        .ObservacaoSolic4 = Mid(txObservacaoSolic1.Text, 751, 250)
                        .CodAprovador = lCodPessoaAprovador

                        If VB6Methods.IsDate6(txeDataAcaoAprovador.FormattedText) Then
                            .DataAprovacao = txeDataAcaoAprovador.FormattedText
                        Else
                            .DataAprovacao = ""
                        End If

                        .ObservacaoAprov1 = Strings.Left(txObservacaoAprov1.Text, 250)
                        .ObservacaoAprov2 = Mid(txObservacaoAprov1.Text, 251, 250)
                        .ObservacaoAprov3 = Mid(txObservacaoAprov1.Text, 501, 250)
                        .ObservacaoAprov4 = Mid(txObservacaoAprov1.Text, 751, 250)

                        ' The combo index is stored directly as the situation value; with nothing
                        ' selected it is -1.
                        .Situacao = cbSituacao.ListIndex

                        If VB6Methods.IsDate6(txeDataInicioAviso.FormattedText) Then
                            .DataInicioAviso = txeDataInicioAviso.FormattedText
                        Else
                            .DataInicioAviso = ""
                        End If

                        If VB6Methods.IsDate6(txeDataPagamento.FormattedText) Then
                            .DataPagamento = txeDataPagamento.FormattedText
                        Else
                            .DataPagamento = ""
                        End If

                        If VB6Methods.IsDate6(txeDataRescisao.FormattedText) Then
                            .DataRescisao = txeDataRescisao.FormattedText
                        Else
                            .DataRescisao = ""
                        End If

                        ' Cause and reason codes are stored as typed, with no format check here.
                        .CodCausaRescisao = txCausaResc.Text
                        .CodMotivoSaida = txMotSaida.Text

                    End With

                    ' fInclusao, set by INCLUI or cleared by EDITA, decides between insert and
                    ' update.
                    If fInclusao = True Then
                        oCadSolic.Inclui(oSolic)
                    Else
                        oCadSolic.Edita(oSolic)
                    End If

                    ' The audit text records the operation, the number and the user name after the
                    ' save call returns.
                    CR77Lib.oAudit.CR_Registra("Cad. Solicitação de Rescisão/" & IIf(fInclusao, "Inclui/", "Edita/") & "Código: " & txCodSolicitacao.Text & " - Usuário: " & CR77LibLogin.HSIS.UsrNome)

                End If
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crBtnCANCELA)
            Case "CANCELA"
                ' ** Botao	Cancelar
                CRTBAR1.CR_SetBarra("1222220")
                ' Returns to the list page, disables the edit tab and clears fInclusao, then
                ' empties the fields and reloads the grid with the current filters.
                SSTab1.Tab = 0
                SSTab1.TabCaption(1) = "..."
                SSTab1.TabEnabled(1) = False
                fInclusao = False
                sLimpaTela()
                sCarregaGrade()
            Case "IMPRIME"
                ' ** Botao	Imprimir
                If Not CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivImprimir) Then
                    Exit Sub
                End If

                ' The print branch only checks the privilege and processes pending messages.
                System.Windows.Forms.Application.DoEvents()

        End Select
' Reached after each branch that does not Exit Sub, and after any error, to restore the mouse
' pointer.
Trata_Sai:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        CR77Lib.CR_s77ExibeMsg(Err, "Operação")
        Resume Trata_Sai
    End Sub

    ''' <summary>
    ''' Loads the request numbered in txCodSolicitacao and moves its fields into the edit tab, with
    ''' fLoading raised so the Change handlers stay quiet. intAba moves through 0, 1 and 2 as each
    ''' SSTab2 page is filled and returns to 0 at the end. If an error stops the fill, Trata_Sai
    ''' shows the page that was being filled.
    ''' </summary>
    Private Sub sCarregaObjeto()
        Dim intAba As Short = 0
        ' ** Carrega Objeto com Solicitação (Formulario)
        On Error GoTo Trata_Erro
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        If txCodSolicitacao.Text = "" Then
            Exit Sub
        Else
            With oCadSolic
                .Carrega(HSIS.CodEmpresa, txCodSolicitacao.Text)
                ' When Carrega finds nothing, SolicRescisoes is Nothing and the controls keep
                ' their current contents.
                If Not .SolicRescisoes Is Nothing Then
                    ' ** Coloca os valores da Classe das Aberturas nas Dim da Classe
                    oSolic = .Item(1)
                    ' ** Move Conteudo Classe p/Formulario Solicitação
                    With oSolic
                        intAba = 0
                        txCodSolicitacao.Text = .NroSolicitacao
                        txeDataInclusao.Text = .DataInclusao
                        txeDataInicioAviso.Text = .DataInicioAviso
                        txeDataRescisao.Text = .DataRescisao
                        txeDataPagamento.Text = .DataPagamento
                        txCausaResc.Text = .CodCausaRescisao
                        ' Descriptions are looked up for the codes. An empty exit reason clears
                        ' the box and leaves the caption as it was.
                        lblCausaResc.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("CAUSARES", txCausaResc.Text)
                        If .CodMotivoSaida <> "" Then
                            txMotSaida.Text = .CodMotivoSaida
                            lblMotivoSaida.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("MOTVOSAI", txMotSaida.Text)
                        Else
                            txMotSaida.Text = ""
                        End If
                        ' The notice type sets both the option buttons and the start-of-notice
                        ' field. That field is enabled only for crTrabalhado, the same rule
                        ' opTipoAvisoPrevio_Click applies.
                        Select Case .TipoAvisoPrevio
                            Case crTipoAvisoPrevio.crSemAvisoPrevio
                                opTipoAvisoPrevio(0).Value = True
                                opTipoAvisoPrevio(1).Value = False
                                opTipoAvisoPrevio(2).Value = False
                                txeDataInicioAviso.Text = ""
                                txeDataInicioAviso.Enabled = False
                            Case crTipoAvisoPrevio.crIndenizado
                                opTipoAvisoPrevio(0).Value = False
                                opTipoAvisoPrevio(1).Value = True
                                opTipoAvisoPrevio(2).Value = False
                                txeDataInicioAviso.Text = ""
                                txeDataInicioAviso.Enabled = False
                            Case Else
                                opTipoAvisoPrevio(0).Value = False
                                opTipoAvisoPrevio(1).Value = False
                                opTipoAvisoPrevio(2).Value = True
                                txeDataInicioAviso.Enabled = True
                        End Select

                        ' crDeptoRecursosHumanos keeps the general fields editable. Any other
                        ' origin locks the general frame, the notice frame and the inclusion date.
                        Select Case .OrigemSolicitacao
                            Case crOrigemSolicitacao.crDeptoRecursosHumanos
                                opOrigem(0).Value = True
                                frmTipoAvisoPrevio.Enabled = True
                                txeDataInclusao.Enabled = True
                                frmGeral.Enabled = True
                            Case Else
                                opOrigem(1).Value = True
                                frmTipoAvisoPrevio.Enabled = False
                                txeDataInclusao.Enabled = False
                                frmGeral.Enabled = False
                        End Select

                        ' Situacao is used directly as the combo index, the reverse of what SALVA
                        ' does.
                        cbSituacao.ListIndex = .Situacao
                        intAba = 1
                        lCodPessoaRequisitante = .CodSolicitante
                        CRMATR1.CR_SetPessoa(lCodPessoaRequisitante)
                        lCodPessoaRescisao = .CodPessoaRescisao
                        CRMATR2.CR_SetPessoa(lCodPessoaRescisao)
                        ' The four stored parts are joined back into one text box, undoing the
                        ' 250-character split in SALVA.
                        txJustificativa1.Text = .Justificativa1 & .Justificativa2 & .Justificativa3 & .Justificativa4
                        txObservacaoSolic1.Text = .ObservacaoSolic1 & .ObservacaoSolic2 & .ObservacaoSolic3 & .ObservacaoSolic4
                        intAba = 2
                        lCodPessoaAprovador = .CodAprovador
                        CRMATR3.CR_SetPessoa(lCodPessoaAprovador)
                        txeDataAcaoAprovador.Text = .DataAprovacao
                        txObservacaoAprov1.Text = .ObservacaoAprov1 & .ObservacaoAprov2 & .ObservacaoAprov3 & .ObservacaoAprov4
                        intAba = 0
                    End With
                End If
            End With
        End If
' Runs on success and after errors, so fLoading is cleared here and SSTab2 shows page intAba.
Trata_Sai:
        fLoading = False
        SSTab2.Tab = intAba
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        ' ** Tratamento dos erros ocorridos no CRData
        CR77Lib.CR_s77ExibeMsg(Err, "Busca Dados")
        Resume Trata_Sai
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from oCadSolic using the situation index and the valid filter dates, one
    ''' row per request starting at row 1. Person names and cause descriptions are fetched for each
    ''' row. After filling, in display mode with a number passed in, the matching row is loaded and
    ''' selected and EDITA is clicked once.
    ''' </summary>
    Private Sub sCarregaGrade()
        Dim intLinha As Short, intLinhaCentral As Short
        ' ** Carrega grade com solicitações
        On Error GoTo ERRO
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        ' Rows = 1 drops all old data rows. The grid is then sized to about one row per 230 units
        ' of height (2300 high gives 10 rows) and grows inside the loop when more requests arrive.
        With grGrid
            .Rows = 1
            .Rows = .Height / 230
        End With
        intLinha = 0

        With oCadSolic
            ' Invalid or empty dates leave the filters empty.
            .SelSituacao = cbSelSituacao.ListIndex

            .DataIni = ""
            .DataFim = ""

            If VB6Methods.IsDate6(mskDataIni_000.FormattedText) Then
                .DataIni = mskDataIni_000.FormattedText
            End If

            If VB6Methods.IsDate6(mskDataFim_000.FormattedText) Then
                .DataFim = mskDataFim_000.FormattedText
            End If

            ' Carrega is called with 0 instead of a request number, and SolicRescisoes is then
            ' iterated.
            .Carrega(HSIS.CodEmpresa, 0)
            ' The loop variable is the form field oSolic, so after the loop it refers to the last
            ' listed request, or is unchanged if none was listed.
            For Each oSolic In .SolicRescisoes
                intLinha = intLinha + 1
                With grGrid
                    If intLinha > .Rows - 1 Then
                        .Rows = intLinha + 1
                    End If
                    .Row = intLinha

                    .Col = 0
                    .CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .Text = oSolic.NroSolicitacao

                    ' Remembers the row holding the number in txCodSolicitacao for the
                    ' auto-selection below. If no row matches, it stays 0, which is the header
                    ' row.
                    If Val(txCodSolicitacao.Text) = oSolic.NroSolicitacao Then
                        intLinhaCentral = intLinha
                    End If

                    .Col = 1
                    .CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .Text = VB6Methods.Format6(oSolic.DataInclusao, "dd/mm/yyyy", 0, 0)

                    .Col = 2
                    .CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    If oSolic.TipoAvisoPrevio = crTipoAvisoPrevio.crSemAvisoPrevio Then
                        .Text = "Sem aviso"
                    ElseIf oSolic.TipoAvisoPrevio = crTipoAvisoPrevio.crIndenizado Then
                        .Text = "Indenizado"
                    Else
                        .Text = "Trabalhado"
                    End If

                    .Col = 3
                    .CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    ' The situation text comes from cbSituacao, so sMontaTela must have filled the
                    ' combo before the first load.
                    .Text = cbSituacao.List(oSolic.Situacao)

                    .Col = 4
                    .CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    If Trim(oSolic.CodCausaRescisao) <> "" Then
                        .Text = oSolic.CodCausaRescisao & " - " & CR77Lib.oModObj.CR_fGetDescrCarac("CAUSARES", VB6SpecialMethods.ByVal6(oSolic.CodCausaRescisao))
                    Else
                        .Text = ""
                    End If

                    .Col = 5
                    .CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .Text = ""
                    If Trim(oSolic.CodMotivoSaida) <> "" Then
                        .Text = oSolic.CodMotivoSaida & " - " & CR77Lib.oModObj.CR_fGetDescrCarac("MOTVOSAI", VB6SpecialMethods.ByVal6(oSolic.CodMotivoSaida))
                    End If


                    .Col = 6
                    .CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .Text = ""
                    If VB6Methods.IsDate6(oSolic.DataInicioAviso) Then
                        .Text = VB6Methods.Format6(oSolic.DataInicioAviso, "dd/mm/yyyy", 0, 0)
                    End If

                    .Col = 7
                    .CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .Text = ""
                    If VB6Methods.IsDate6(oSolic.DataRescisao) Then
                        .Text = VB6Methods.Format6(oSolic.DataRescisao, "dd/mm/yyyy", 0, 0)
                    End If

                    .Col = 8
                    .CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .Text = ""
                    If VB6Methods.IsDate6(oSolic.DataPagamento) Then
                        .Text = VB6Methods.Format6(oSolic.DataPagamento, "dd/mm/yyyy", 0, 0)
                    End If

                    .Col = 9
                    .CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    If oSolic.OrigemSolicitacao = crOrigemSolicitacao.crDeptoRecursosHumanos Then
                        .Text = "RH"
                    Else
                        .Text = "Gestor"
                    End If

                    .Col = 10
                    .CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                    .Text = ""
                    ' CR_fGetNomePessoa is called before CR_retMatricula and CR_retNomePessoa are
                    ' read. A code of 0 or an empty name leaves the cell blank.
                    If oSolic.CodSolicitante <> 0 Then
                        CR77Lib.oModObj.CR_fGetNomePessoa(oSolic.CodSolicitante)
                        If Trim(CR77Lib.oModObj.CR_retNomePessoa) <> "" Then
                            .Text = CR77Lib.oModObj.CR_retMatricula & "-" & CR77Lib.oModObj.CR_retNomePessoa
                        End If
                    End If

                    .Col = 11
                    .CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                    .Text = ""
                    If oSolic.CodPessoaRescisao <> 0 Then
                        CR77Lib.oModObj.CR_fGetNomePessoa(oSolic.CodPessoaRescisao)
                        If Trim(CR77Lib.oModObj.CR_retNomePessoa) <> "" Then
                            .Text = CR77Lib.oModObj.CR_retMatricula & "-" & CR77Lib.oModObj.CR_retNomePessoa
                        End If

                    End If

                    .Col = 12
                    .CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                    .Text = ""
                    If VB6Methods.IsDate6(oSolic.DataAprovacao) Then
                        .Text = VB6Methods.Format6(oSolic.DataAprovacao, "dd/mm/yyyy", 0, 0)
                    End If

                    ' The number is repeated in the hidden column for the click handlers.
                    .Col = 13
                    .CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                    .Text = oSolic.NroSolicitacao

                End With
                ' DoEvents6 after each row keeps the form responsive during long loads.
                VB6Methods.DoEvents6()
            Next
        End With

        If intLinha > 0 Then

            SSTab1.Enabled = True

            ' fModoExibe is cleared after the one auto-selection so later reloads do not repeat
            ' it.
            If fModoExibe And Val(txCodSolicitacao.Text) > 0 Then
                sCarregaObjeto()
                grGrid.Row = intLinhaCentral
                grGrid.Col = 0
                grGrid.ColSel = grGrid.Cols - 1
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crBtnEDITA)
                fModoExibe = False
            Else
                CRTBAR1.CR_SetBarra("1222220")
            End If
        Else
            CRTBAR1.CR_SetBarra("1222220")
        End If

' Reached on success and after errors.
SAIR:

        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub
ERRO:
        ' ** Tratamento dos erros ocorridos na Carga do formulário
        CR77Lib.CR_s77ExibeMsg(Err, "Carga da Tela")
        Resume SAIR

    End Sub

    ''' <summary>
    ''' Resets the edit controls under fLoading: notice option 0, origin option 0, no situation, and
    ''' the three person selectors reset. Of the three person codes, only lCodPessoaAprovador is
    ''' zeroed here.
    ''' </summary>
    Private Sub sLimpaTela()
        ' ** Limpa conteudo da Tela
        On Error GoTo Trata_Erro
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True


        txeDataInclusao.Text = ""
        opTipoAvisoPrevio(0).Value = True
        opTipoAvisoPrevio(1).Value = False
        opTipoAvisoPrevio(2).Value = False
        opOrigem(0).Value = True
        opOrigem(1).Value = False
        cbSituacao.ListIndex = -1

        ' ** Rescisao
        CRMATR1.CR_Reset()
        CRMATR2.CR_Reset()
        CRMATR3.CR_Reset()

        txJustificativa1.Text = ""
        txObservacaoSolic1.Text = ""
        txeDataAcaoAprovador.Text = ""
        lCodPessoaAprovador = 0
        txObservacaoAprov1.Text = ""

        txCausaResc.Text = ""
        lblCausaResc.Caption = ""
        txMotSaida.Text = ""
        lblMotivoSaida.Caption = ""
        txeDataInicioAviso.Text = ""
        txeDataRescisao.Text = ""
        txeDataPagamento.Text = ""

Trata_Sai:

        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub
Trata_Erro:
        ' ** Tratamento dos erros ocorridos na Limpeza do Formulário
        CR77Lib.CR_s77ExibeMsg(Err, "Limpeza da Tela")
        Resume Trata_Sai
    End Sub

    ''' <summary>
    ''' Configures the shared CRLibMatric.MATRIC settings and starts each person selector in turn.
    ''' Because the settings object is shared, each block must be assigned right before its own
    ''' CR_fStartMATRIC. The requester and the approver use crFuncionario, and CRMATR2 uses
    ''' crCandidato. The edit tab starts disabled, and oCadSolic gets its database class and
    ''' connection before any load.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        ' ** Carga do Formulário
        CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        CR77Lib.CR_s77SetLeftPos(Me, 0)
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.lblTitulo.Caption)

        SSTab1.Tab = 0
        SSTab1.TabCaption(1) = "..."
        SSTab1.TabEnabled(1) = False

        With oCadSolic
            .BDClasse = HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With

        ' ** Requisitante
        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crFuncionario
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crCandidato
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crTodos
            .PermiteSelecao = True
            .Candidato = 0
        End With
        CRLibMatric.CR_fStartMATRIC(CRMATR1)

        ' ** Rescisao
        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crCandidato
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crCandidato
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crTodos
            .PermiteSelecao = True
            .Candidato = 0
        End With
        CRLibMatric.CR_fStartMATRIC(CRMATR2)

        ' ** Aprovador
        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crFuncionario
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crCandidato
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crTodos
            .PermiteSelecao = True
            .Candidato = 0
        End With
        CRLibMatric.CR_fStartMATRIC(CRMATR3)
    End Sub

    ''' <summary>
    ''' Errors are ignored so unloading runs to the end, and both business objects are released.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' ** Finaliza o Objeto dos Canais
        On Error Resume Next
        CR77Lib.CR_s77SetLeftPos(Me, 1)
        oCadSolic = Nothing
        oSolic = Nothing
    End Sub

    ''' <summary>
    ''' Reads the number from hidden column 13 of the clicked row. A blank row clears the number and
    ''' disables cmdEfetiva. In selection mode, the toolbar offers select and cmdEfetiva keeps its
    ''' previous state; otherwise the whole row is highlighted and cmdEfetiva is enabled.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid
            .Col = 13 ' Num Solicitacao
            If .Text = "" Then
                txCodSolicitacao.Text = ""
                CRTBAR1.CR_SetBarra("1222220")
                cmdEfetiva.Enabled = False
                Exit Sub
            End If
            txCodSolicitacao.Text = CShort(.Text)
            If fModoSelecao Then
                CRTBAR1.CR_SetBarra("2222210")
                .ColSel = 0
                Exit Sub
            End If
            CRTBAR1.CR_SetBarra("2112120")
            .Col = 0
            .ColSel = .Cols - 1
        End With

        cmdEfetiva.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads the request and clicks EDITA, which checks privileges and loads the request again
    ''' before opening the tab. In selection mode EDITA stops early, so only the fields are filled.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        With grGrid
            .Col = 13 ' Num Solicitacao
            If .Text = "" Then
                txCodSolicitacao.Text = ""
                CRTBAR1.CR_SetBarra("1222220")
                Exit Sub
            End If
            txCodSolicitacao.Text = CShort(.Text)
            Call sCarregaObjeto()
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crBtnEDITA)
            .Col = 0
            .ColSel = .Cols - 1
        End With
    End Sub

    Private Sub opOrigem_Click(ByRef Index As Short)
        ' ** Alteraçao Ativa Botão 'Grava'
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub


    ''' <summary>
    ''' Only option 2 (crTrabalhado) allows a start-of-notice date. Switching to any other type
    ''' clears the date and disables the field, matching sCarregaObjeto.
    ''' </summary>
    Private Sub opTipoAvisoPrevio_Click(ByRef Index As Short)
        ' ** Alteraçao Ativa Botão 'Grava'
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")

            If opTipoAvisoPrevio(2).Value Then
                txeDataInicioAviso.Enabled = True
            Else
                txeDataInicioAviso.Text = ""
                txeDataInicioAviso.Enabled = False
            End If
        End If
    End Sub

    Private Sub opTipoSubstituicao_Click(ByRef Index As Short)
        ' ** Alteraçao Ativa Botão 'Grava'
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub

    ''' <summary>
    ''' Handles the result for the index set in cmdPlist_Click; a false Status only restores the
    ''' pointer. Case 1 writes the code and description of the cause, and case 2 those of the exit
    ''' reason. Writing txCausaResc or txMotSaida fires their Change handlers, which mark the form
    ''' edited because fLoading is false.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        ' ** Retorno Picklists
        Dim sFGCodCausaRes, sRacCodCausaRes, sCCodCausaRes As String

        sFGCodCausaRes = ""
        sRacCodCausaRes = ""
        sCCodCausaRes = ""

        If Not Status Then
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        End If

        Select Case Indice
            Case 1  ' ** Causa da Rescisao
                txCausaResc.Text = CStr(PL1.Retorno1)
                lblCausaResc.Caption = CStr(PL1.Retorno2)
                CR77Lib.oModObj.CR_fGetCodLegalResc(txCausaResc.Text, sFGCodCausaRes, sRacCodCausaRes, sCCodCausaRes)
            Case 2  '** Motivo Saída
                txMotSaida.Text = CStr(PL1.Retorno1)
                lblMotivoSaida.Caption = CStr(PL1.Retorno2)
        End Select

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Reports the error and restores the pointer that cmdPlist_Click left as an hourglass.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        ' ** Tratamento de Erros em todas as Rotinas da User Control
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Leaving the edit tab (index 1) acts as Cancel: unsaved changes are discarded and the grid
    ''' reloads.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        If PreviousTab = 1 Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crBtnCANCELA)
        End If
    End Sub

    ''' <summary>
    ''' Typing in the cause box marks the form edited, and so does PL1_Change filling it.
    ''' </summary>
    Private Sub txCausaResc_Change() Handles txCausaResc.Change
        ' ** Alteraçao Ativa Botão 'Grava'
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub

    Private Sub txeDataAcaoAprovador_Change() Handles txeDataAcaoAprovador.Change
        ' ** Alteraçao Ativa Botão 'Grava'
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub

    Private Sub txeDataInclusao_Change() Handles txeDataInclusao.Change

        ' ** Alteraçao Ativa Botão 'Grava'
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If

    End Sub

    Private Sub txeDataInicioAviso_Change() Handles txeDataInicioAviso.Change
        ' ** Alteraçao Ativa Botão 'Grava'
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub

    Private Sub txeDataPagamento_Change() Handles txeDataPagamento.Change
        ' ** Alteraçao Ativa Botão 'Grava'
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub

    Private Sub txeDataRescisao_Change() Handles txeDataRescisao.Change
        ' ** Alteraçao Ativa Botão 'Grava'
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub

    Private Sub txJustificativa1_Change() Handles txJustificativa1.Change
        ' ** Alteraçao Ativa Botão 'Grava'
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub

    Private Sub txMotSaida_Change() Handles txMotSaida.Change
        ' ** Alteraçao Ativa Botão 'Grava'
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub

    Private Sub txObservacaoAprov1_Change() Handles txObservacaoAprov1.Change
        ' ** Alteraçao Ativa Botão 'Grava'
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub


    Private Sub txObservacaoSolic1_Change() Handles txObservacaoSolic1.Change
        ' ** Alteraçao Ativa Botão 'Grava'
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub

    ''' <summary>
    ''' Trata a exibição da tela após a ativação da mesma.
    ''' </summary>
    ''' <remarks>Método criado especialmente para tratar a efetivação da solicitação de
    ''' rescisão no fluxo de efetivação eletronica das solicitações.</remarks>
    Private Sub f77CadSolicRescisao_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Runs on every activation but acts only when cmdEfetiva set EfetivaSolicitacao. It
        ' reloads the request and, if SELECAO_RESCISAO holds at least one row for its person, sets
        ' Situacao to 1 (the "Aprovada" entry of cbSituacao) through a parameterized command and
        ' reloads the grid. Finally clears the flag on every path, including the early Return, so
        ' the check runs once per cmdEfetiva click.
        Dim coRecordSet As ADODB.Recordset = Nothing

        Try
            ' ** Verifica se é modo constrole via botão Efetivar
            If EfetivaSolicitacao = True Then

                If (String.IsNullOrEmpty(txCodSolicitacao.Text)) Then
                    Return
                End If

                ' ** Atualiza o Status da Solicitação de Rescisão
                With oCadSolic
                    .Carrega(HSIS.CodEmpresa, txCodSolicitacao.Text)
                    oSolic = .Item(1)
                End With

                ' ** Se existir um Cod de Rescisão associado a uma demissão do ponto
                If (oSolic.CodPessoaRescisao > 0) Then

                    ' A person code of 0 or less skips the check entirely; otherwise the count
                    ' covers every row for that person.
                    Dim coSql As String = String.Format("SELECT 
                           COUNT(rscCodPessoa) AS Total
                        FROM SELECAO_RESCISAO 
                           WHERE rscCodPessoa = {0}", oSolic.CodPessoaRescisao)

                    coRecordSet = HSIS.BDConexao.Execute(coSql, , 0)

                    ' ** Atualiza o Status da Solicitação de Rescisão
                    If (CRLib80.CRBiblioteca.GetDBValue(coRecordSet("Total")) > 0) Then

                        ' Total is read through GetDBValue, and only a positive count updates the
                        ' status.
                        coSql = "UPDATE REM_SOLICITACAO_RESCISAO 
                              SET Situacao = 1
                            WHERE CodEmpresa = ?
                              AND NroSolicitacao = ?"

                        Dim coComando As New ADODB.Command
                        coComando.ActiveConnection = HSIS.BDConexao
                        coComando.CommandType = ADODB.CommandTypeEnum.adCmdText
                        coComando.CommandText = coSql
                        ' CodEmpresa is sent as a text parameter and NroSolicitacao as an integer.
                        ' CInt raises for a non-numeric number, and the Catch below reports it.
                        coComando.Parameters.Append(coComando.CreateParameter("CodEmpresa", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CStr(HSIS.CodEmpresa)))
                        coComando.Parameters.Append(coComando.CreateParameter("NroSolicitacao", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , CInt(txCodSolicitacao.Text)))
                        coComando.Execute()

                        ' ** Atualiza o grid de solicitações de rescisão
                        sCarregaGrade()

                    End If

                End If

            End If

        Catch ex As Exception
            ' Errors are shown in a message box rather than raised, so activation continues.
            MsgBox("Ocorreu um erro inesperado ao tentar alterar o status da solicitação: " & ex.Message, MsgBoxStyle.Exclamation, "Solicitação de Rescisão")
        Finally

            ' ** Sempre reseta a flag que controla a efetivação
            EfetivaSolicitacao = False

            ' ** Sempre libera os recursos gerenciados
            If (coRecordSet IsNot Nothing) Then
                ' Closes the recordset only when the query ran; a failure before Execute leaves it
                ' Nothing.
                coRecordSet.Close()
            End If

        End Try
    End Sub

#End Region

End Class
