''' <summary>
''' Lists the company's folhas in a tree and edits the attributes of the selected one. Form_Load
''' fills the combo boxes, points oCadFol at the login connection and then calls sCarregaFolhas,
''' which walks oCadFol's record set into the tree. A node click stores the folha code in lsCodFolha
''' and drives the toolbar through CRTBAR1. The Rubricas, Vínculo and Aprop buttons hand that code
''' to the global F_REM.F_sTpFolha before opening their forms. Each edit handler sets the same
''' toolbar state unless lfLoading is set, which sLimpaTela sets so that its own resets do not count
''' as edits.
''' </summary>
Friend Class f76FolhasCadastro
    Inherits VBLibrary.VB6Form

    Dim lfCancela As Short
    Dim lfModoEdicao As Short
    ''' <summary>
    ''' Set only while sLimpaTela writes to the controls, so that the Change and Click handlers
    ''' below ignore those writes and leave the toolbar alone.
    ''' </summary>
    Dim lfLoading As Boolean
    Dim lsFlAprop As String = ""
    ''' <summary>
    ''' ListIndex of cbTpFol; its meaning follows the order of the AddItem calls in Form_Load (2 =
    ''' Rescisão, 3 = Auxiliar).
    ''' </summary>
    Dim lfTpFol As Short
    ''' <summary>
    ''' Code of the folha whose node was last clicked, taken from the node's Tag. It is passed to
    ''' the child forms through F_REM.F_sTpFolha.
    ''' </summary>
    Dim lsCodFolha As String = ""
    ''' <summary>
    ''' Tree index of the selected folha node, or -1 when none is selected. sCarregaFolhas uses it
    ''' to select the same position again after it rebuilds the tree.
    ''' </summary>
    Dim liNoAtual As Short
    Dim lfRegPrev As Short

    Dim lsUsrPrivInd As String = ""
    ''' <summary>
    ''' Data object shared by Form_Load, which sets its connection, and sCarregaFolhas, which reads
    ''' its records.
    ''' </summary>
    Dim oCadFol As New o76CadFolhas

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_000})
        chkProcGer = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {chkProcGer_004, chkProcGer_003, chkProcGer_002, chkProcGer_001, chkProcGer_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch: one root node, then one child for each record until
    ''' oCadFol.Retorno turns non-zero. A Retorno other than 0 right after MontaSet means there are
    ''' no records, and the tree is then left as it was.
    ''' </summary>
    Private Sub sCarregaFolhas()
        '    ========================================================================
        '    Objetivo.....: Carregar as Folhas e Procedimentos
        '    Parametros...: NENHUM
        '    Retorno......: NENHUM
        '    ========================================================================

        On Error GoTo L0

        Dim nDesenho As VBLibrary.VB6Node
        Dim lsPai As String = ""
        Dim lsFilho As String = ""

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With oCadFol
            .CodEmpresa = P_EmpTpFolha
            .TotalSet = True
            .MontaSet()
            If .Retorno = 0 Then

                With TWFolhas
                    .Nodes.Clear()
                    .Style = VBLibrary.MSComctlLib.TreeStyleConstants.tvwTreelinesPlusMinusPictureText
                    .LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwManual
                    .ImageList = MDILantalia.ImageList1
                    .Indentation = 1

                    lsPai = "Root"

                    ' The root has no parent, and TWFolhas_NodeClick relies on that to tell it
                    ' apart from the folha nodes.
                    nDesenho = TWFolhas.Nodes.Add(,, lsPai, "Folhas e Procedimentos",,)
                    nDesenho.Image = 22
                    nDesenho.Expanded = True

                    With oCadFol
                        Do Until .Retorno <> 0
                            ' The node key is the folha code with an "R" prefix, so it cannot
                            ' clash with "Root". A repeated code would make Nodes.Add raise an
                            ' error and jump to L0, leaving a partly filled tree.
                            lsFilho = "R" & .CodFolha
                            ' Relationship 4 is tvwChild, which makes each folha a child of the
                            ' root. The format mask pads and splits the code, so 102 is shown as
                            ' 01.02 and 1203 as 12.03.
                            nDesenho = TWFolhas.Nodes.Add(lsPai, 4, lsFilho, VBLibrary.VB6Methods.Format6(.CodFolha, "0#\.0#") & " - " & .DenominFolha & " (" & .DenominRotina & ")")
                            nDesenho.Image = 16
                            ' The Tag keeps the raw code, which TWFolhas_NodeClick copies into
                            ' lsCodFolha.
                            nDesenho.Tag = .CodFolha
                            nDesenho.Expanded = True
                            .LeProximo()
                        Loop
                    End With

                    ' After a reload, selects the previous position again and replays the click,
                    ' so the toolbar and lsCodFolha follow that node.
                    If liNoAtual > -1 Then
                        .SelectedItem = .Nodes.Item(liNoAtual)
                        nDesenho = .Nodes.Item(liNoAtual)
                        TWFolhas_NodeClick(nDesenho)
                        .SetFocus()
                    End If
                End With
            End If
        End With

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

L0:
        ' Shows the error and restores the mouse pointer. The hourglass would otherwise stay on,
        ' because the normal reset is skipped.
        Dim lContador As Short

        lContador = CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Montagem da Lista", 0)
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Like the other edit handlers below, this one returns early while lfLoading is set, so only
    ''' changes made by the user update the toolbar.
    ''' </summary>
    Private Sub cbESTpFolESocial_Click() Handles cbESTpFolESocial.Click

        If lfLoading Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("2001102")

    End Sub

    Private Sub cbTpFol_Click() Handles cbTpFol.Click

        If lfLoading Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("2001102")

        ' Only an item picked from the list by the user is stored here, because changes made while
        ' loading return before this line.
        lfTpFol = cbTpFol.ListIndex

        ' Apropriação is allowed only for index 2 (Rescisão) and 3 (Auxiliar). Vínculo is allowed
        ' for every other type, so choosing Auxiliar enables cmdAprop and disables cmdVinculo.
        If lfTpFol < 2 Or lfTpFol > 3 Then
            cmdAprop.Enabled = False
        Else
            cmdAprop.Enabled = True
        End If

        If lfTpFol = 3 Or lfTpFol = 2 Then
            cmdVinculo.Enabled = False
        Else
            cmdVinculo.Enabled = True
        End If

    End Sub

    Private Sub cbRegPrev_Click() Handles cbRegPrev.Click

        If lfLoading Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("2001102")

        lfRegPrev = cbRegPrev.ListIndex()

        ' Index 3 is "3-Benefícios Previdenciários", the only regime that uses the benefit-type
        ' picklist. Any other choice clears the benefit code and its label, so no old value
        ' remains.
        If lfRegPrev = 3 Then
            cmdPLst(0).Enabled = True
        Else
            cmdPLst(0).Enabled = False
            txTipoBenPrev.Text = ""
            lblTipoBenPrev.Caption = ""
        End If

    End Sub

    Private Sub chkDesabilitada_Click() Handles chkDesabilitada.Click

        If lfLoading Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("2001102")

    End Sub

    Private Sub chkFolhaBeneficios_Click() Handles chkFolhaBeneficios.Click

        If lfLoading Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("2001102")

    End Sub

    Private Sub chkFolhaAutonomos_Click() Handles chkFolhaAutonomos.Click

        If lfLoading Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("2001102")

    End Sub

    Private Sub chkFolhaConsolidadora_Click() Handles chkFolhaConsolidadora.Click

        If lfLoading Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("2001102")

    End Sub

    Private Sub chkImpLiqZero_Click() Handles chkImpLiqZero.Click

        If lfLoading Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("2001102")

        ' This box and chkImpPrDeLiqZero exclude each other. Clearing the other box raises its
        ' Click, which sees its own value as 0 and stops, so the two handlers do not loop.
        If chkImpLiqZero.Value() = 1 AndAlso chkImpPrDeLiqZero.Value() = 1 Then
            chkImpPrDeLiqZero.Value() = 0
        End If

    End Sub

    Private Sub chkImpPrDeLiqZero_Click() Handles chkImpPrDeLiqZero.Click

        If lfLoading Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("2001102")

        ' Mirror of chkImpLiqZero_Click: checking this box clears chkImpLiqZero.
        If chkImpPrDeLiqZero.Value() = 1 AndAlso chkImpLiqZero.Value() = 1 Then
            chkImpLiqZero.Value() = 0
        End If

    End Sub

    Private Sub chkNaoEmiteRecibo_Click() Handles chkNaoEmiteRecibo.Click

        If lfLoading Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("2001102")

    End Sub

    Private Sub chkPartResc_Click() Handles chkPartResc.Click

        If lfLoading Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("2001102")

    End Sub

    ''' <summary>
    ''' Index is the position in the chkProcGer control array. The handler treats all five boxes the
    ''' same way.
    ''' </summary>
    Private Sub chkProcGer_Click(ByRef Index As Short)

        If lfLoading Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("2001102")

    End Sub

    Private Sub cmdAprop_click() Handles cmdAprop.Click
        '    ========================================================================
        '    Objetivo.....: Ativar a tela de apropriação, apropriando lá as linhas da origem
        '    ========================================================================

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' The global is set before the form is shown. Style 0 opens the form modeless, so this
        ' form stays usable while it is open.
        F_REM.F_sTpFolha = lsCodFolha

        f76FolhasApropria.Show(0, Nothing)

        Me.Refresh()

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        ' Indice is the value given to PL1.Indice in cmdPLst_Click. Status is False when nothing
        ' was picked, and then the fields are left as they were.
        If Status = True Then
            Select Case Indice
                Case 0
                    txTipoBenPrev.Text = PL1.Retorno1
                    lblTipoBenPrev.Caption = PL1.Retorno2
            End Select
        End If

        ' Ends the hourglass that cmdPLst_Click started, whether or not a value was picked.
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Sets up PL1 to use the login's database class and connection, and to list table type. The
    ''' button index picks the table, its columns and sort order, and is copied to PL1.Indice so
    ''' that PL1_Change knows which field to fill.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        '    ========================================================================
        '    Objetivo.....: Ativar a PickList
        '    ========================================================================

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLstTabela

        PL1.Indice = Index

        Select Case Index
            Case 0
                PL1.Titulo = "Tipo de Beneficio Previdenciário"
                PL1.Campo1 = "cadCodDetAssunto"
                PL1.Campo2 = "cadDenominacao"
                PL1.Sql = "TPBNPRPP"
                PL1.SqlOrdCod = "ORDER BY cadCodDetAssunto ASC"
        End Select

        PL1.Ativa()

    End Sub

    Private Sub cmdRubricas_Click() Handles cmdRubricas.Click
        '    ========================================================================
        '    Objetivo.....: Ativar a tela de rubricas para seleção das linhas
        '    ========================================================================

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' Same hand-off as cmdAprop_click: the selected code goes through the global before the
        ' form opens.
        F_REM.F_sTpFolha = lsCodFolha

        f76FolhasRubricas.Show(0, Nothing)
        Me.Refresh()
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub cmdVinculo_Click() Handles cmdVinculo.Click
        '    ========================================================================
        '    Objetivo.....: Ativar a tela de Vínculos para seleção das linhas
        '    ========================================================================

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        F_REM.F_sTpFolha = lsCodFolha

        f76FolhasVinculos.Show(0, Nothing)
        Me.Refresh()
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' The order matters. The connection must be set on oCadFol before sCarregaFolhas calls
    ''' MontaSet, and liNoAtual must be -1 so that the first load selects no node.
    ''' </summary>
    Private Sub Form_Load() Handles Me.Load
        '    ========================================================================
        '    Objetivo.....: Evento de Carga do Formulário
        '    Parametros...: NENHUM
        '    Retorno......: NENHUM
        '    ========================================================================

        CR77Lib.setaHelpContextID(Me)

        On Error GoTo L0

        lsUsrPrivInd = F_REM.F_Priv.CadFolhas
        F_REM.F_folUsrPriv = lsUsrPrivInd

        Me.Left = 50
        Me.Top = 50

        CRTBAR1.CR_SetBarra("1002201")

        With oCadFol
            .BDConexao = CR77LibLogin.HSIS.BDConexao
            .BDClasse = CR77LibLogin.HSIS.BDClasse
        End With

        ' The self-employed (autônomos) folha box is shown only for this CustomID.
        If CR77LibLogin.HSIS.CustomID = "CST0200" Then
            chkFolhaAutonomos.Visible = True
        End If

        liNoAtual = -1

        lfModoEdicao = 0 'Normal

        ' The order of these items sets the ListIndex values tested in cbTpFol_Click.
        cbTpFol.AddItem("Normal", -1)
        cbTpFol.AddItem("Férias", -1)
        cbTpFol.AddItem("Rescisão", -1)
        cbTpFol.AddItem("Auxiliar", -1)
        cbTpFol.AddItem("13 Salário", -1)
        cbTpFol.AddItem("Adto. 13 Salário", -1)

        ' ItemData stores the same number as each label's prefix, so the code can be read from the
        ' item instead of from its position.
        cbESTpFolESocial.Clear()
        cbESTpFolESocial.AddItem("0-Não Aplicável", -1)
        cbESTpFolESocial.ItemData(cbESTpFolESocial.NewIndex) = 0
        cbESTpFolESocial.AddItem("1-Normal", -1)
        cbESTpFolESocial.ItemData(cbESTpFolESocial.NewIndex) = 1
        cbESTpFolESocial.AddItem("2-Férias", -1)
        cbESTpFolESocial.ItemData(cbESTpFolESocial.NewIndex) = 2
        cbESTpFolESocial.AddItem("3-Décimo-Terceiro", -1)
        cbESTpFolESocial.ItemData(cbESTpFolESocial.NewIndex) = 3
        cbESTpFolESocial.AddItem("4-PLR", -1)
        cbESTpFolESocial.ItemData(cbESTpFolESocial.NewIndex) = 4
        cbESTpFolESocial.AddItem("5-Consolidadora Folhas Compl.(A partir eSocial)", -1)
        cbESTpFolESocial.ItemData(cbESTpFolESocial.NewIndex) = 5

        cbRegPrev.AddItem("0-Não Aplicável", -1)
        cbRegPrev.ItemData(cbRegPrev.NewIndex) = 0
        cbRegPrev.AddItem("1-RGPS(Regime Geral Prev. Social)", -1)
        cbRegPrev.ItemData(cbRegPrev.NewIndex) = 1
        cbRegPrev.AddItem("2-RPPS(Regime Próprio Prev. Social)", -1)
        cbRegPrev.ItemData(cbRegPrev.NewIndex) = 2
        cbRegPrev.AddItem("3-Benefícios Previdenciários", -1)
        cbRegPrev.ItemData(cbRegPrev.NewIndex) = 3

        ' The form is shown and messages are processed before the query, so the window is drawn
        ' while the tree loads.
        Me.Show(0, Nothing)

        VBLibrary.VB6Methods.DoEvents6()
        Call sCarregaFolhas()

        Exit Sub

L0:
        Dim lRet As Short

        lRet = CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Cadastro de Folhas", 0)
        ' A load error closes the form instead of leaving it half set up.
        VBLibrary.VB6Methods.Unload6(Me)

    End Sub

    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload
        '    ========================================================================
        '    Objetivo.....: Tratar o fechamento da Janela
        '    Parametros...: 1 - Cancel - Integer
        '    1 - UnloadMode - Integer
        '    Retorno......: NENHUM
        '    ========================================================================

        If CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.crTbSalva) Then
            ' An active Save button means there are unsaved edits. Answering Yes saves and cancels
            ' the close (-1 is True), so the user has to close again. Answering No closes without
            ' saving.
            If VBLibrary.VB6Methods.MsgBox6("Salva os dados?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Aviso") = MsgBoxResult.Yes Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
                Cancel = -1
            End If
        End If

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        '    ========================================================================
        '    Objetivo.....: Finalizar o Processo
        '    Parametros...: 1 - Cancel - Integer
        '    Retorno......: NENHUM
        '    ========================================================================
        On Error Resume Next
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        VBLibrary.VB6Methods.Unload6(f76FolhasVinculos)
        VBLibrary.VB6Methods.Unload6(f76FolhasApropria)
        VBLibrary.VB6Methods.Unload6(f76FolhasRubricas)

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub sLimpaTela()

        ' lfLoading is raised around the resets so that the Change and Click events they fire do
        ' not mark the data as edited. The three action buttons are left disabled.
        lfLoading = True

        txeTpFolha.Text = ""
        txDenom.Text = ""
        txNmRotina.Text = ""
        txCodManad.Text = ""
        cbRegPrev.Enabled = True
        cbRegPrev.ListIndex = 0
        txTipoBenPrev.Text = ""
        lblTipoBenPrev.Caption = ""
        cbTpFol.Enabled = True
        cbTpFol.ListIndex = 0
        cbESTpFolESocial.Enabled = True
        cbESTpFolESocial.ListIndex = 0
        chkFolhaConsolidadora.Value() = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkNaoEmiteRecibo.Value() = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkDesabilitada.Value() = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkPartResc.Value() = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkImpLiqZero.Value() = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkImpPrDeLiqZero.Value() = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkFolhaBeneficios.Value() = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkFolhaAutonomos.Value() = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked

        chkProcGer(0).Value() = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkProcGer(1).Value() = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkProcGer(2).Value() = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkProcGer(3).Value() = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkProcGer(4).Value() = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked

        cmdAprop.Enabled = False
        cmdVinculo.Enabled = False
        cmdRubricas.Enabled = False

        lfLoading = False

    End Sub

    Private Sub TWFolhas_NodeClick(ByVal Node As VBLibrary.VB6Node) Handles TWFolhas.NodeClick

        ' Only the root has no parent. Clicking it clears the selection and presses Cancel on the
        ' toolbar.
        If Node.Parent Is Nothing Then
            liNoAtual = -1
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbCancela)
            Exit Sub
        End If

        liNoAtual = Node.Index()

        ' lsCodFolha is set before the Config click, so anything that runs during that click sees
        ' the new folha.
        lsCodFolha = Node.Tag
        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbConfig)

    End Sub

    Private Sub txCodManad_Change() Handles txCodManad.Change

        If lfLoading Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("2001102")

    End Sub

    Private Sub txCodManad_KeyPress(ByRef KeyAscii As Short) Handles txCodManad.KeyPress

        ' Allows only the digits 0–9 (48–57), backspace (8) and comma (44). Any other key is
        ' discarded by setting KeyAscii to 0, so typing "a" (97) has no effect.
        If KeyAscii < 48 Or KeyAscii > 57 Then
            If KeyAscii <> 8 And KeyAscii <> 44 Then
                KeyAscii = 0
            End If
        End If

    End Sub

    Private Sub txDenom_Change() Handles txDenom.Change

        If lfLoading Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("2001102")

    End Sub

    Private Sub txTipoBenPrev_change() Handles txTipoBenPrev.Change

        If lfLoading Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("2001102")

    End Sub

    Private Sub txNmRotina_Change() Handles txNmRotina.Change

        If lfLoading Then
            Exit Sub
        End If

        CRTBAR1.CR_SetBarra("2001102")

    End Sub
End Class
