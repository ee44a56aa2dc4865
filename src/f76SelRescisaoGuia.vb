' Form that lists the people programmed for rescission in a competence and lets the user add, edit
' or delete one programming or delete a whole selection at once. The branch and person-type
' combos, the competence box, the selection ID and the matricula selector CRMATR1 fill the shared
' F_REM fields, and sMostraSelecao reads them to fill the tree through oSelRsc. Clicking a tree
' node stores the chosen person in F_REM and enables Edit and Delete, and the modal edit forms
' read F_REM as well. Any filter change calls sLimpaTela so the tree and toolbar never act on a
' stale listing.
Option Strict Off
Option Explicit On

Partial Friend Class f76SelRescisaoGuia
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Used as a cursor over the selection records (MontaSet, then LeProximo until Retorno is
    ''' nonzero) and also to run single and collective deletions; its connection is set in
    ''' Form_Load.
    ''' </summary>
    Private oSelRsc As New oSelecRescisao
    ''' <summary>
    ''' Set True while Form_Load fills the combos and while the code repositions them from F_REM
    ''' values, then set back to False.
    ''' </summary>
    Private lfLoading As Boolean

    ''' <summary>
    ''' Privilege indicator taken from F_REM.F_Priv.RscSelec in Form_Load; every privilege check
    ''' uses it, and it is handed to the edit forms through F_REM.F_rscUsrPriv.
    ''' </summary>
    Private lsUsrPrivInd As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_001, cmdPLst_000})
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Empties the tree, disables Delete, Edit and Include, and resets the selected matricula, so
    ''' no toolbar action can target a row from an earlier listing.
    ''' </summary>
    Private Sub sLimpaTela()

        TWSRsc.Nodes.Clear()   'Esvasia a lista
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBExclui, CRToolBar80.crEnumTBBotaoStatus.crTBDesabilitado)
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBEdita, CRToolBar80.crEnumTBBotaoStatus.crTBDesabilitado)
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBInclui, CRToolBar80.crEnumTBBotaoStatus.crTBDesabilitado)
        F_REM.F_rscMatricula = 0
    End Sub

    Private Sub cbFilial_Click() Handles cbFilial.Click

        sLimpaTela()
        ' The branch list is loaded with the all-branches option, so "TODAS" is stored as branch
        ' 0; sMostraSelecao passes that on, and the pick-list query only filters by branch when
        ' the number is above 0.
        If cbFilial.List(cbFilial.ListIndex) = "TODAS" Then
            F_REM.F_rscNroFilial = 0
        Else
            F_REM.F_rscNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
        End If

    End Sub

    Private Sub cbTpPes_Click() Handles cbTpPes.Click
        Dim lsTpPes As String = ""
        Dim liPosition As Int16

        ' On Error Resume Next lets the remaining steps run even when one fails, for example when
        ' the text has no hyphen and Left gets a negative length.
        On Error Resume Next

        sLimpaTela()
        lsTpPes = cbTpPes.Text
        ' Entries read "code-description", so only the part before the first hyphen is kept, e.g.
        ' "FU-Funcionário" gives "FU".
        liPosition = InStr(lsTpPes, "-")                              'ref. CR_fCarregaTpPess
        lsTpPes = Microsoft.VisualBasic.Left(lsTpPes, liPosition - 1)
        ' The grouping lookup receives F_REM.F_rscCodAgrup together with the type code, and the
        ' code is also stored in CR77Lib.PC_sTipoPessoa.
        liPosition = CR77Lib.oFAD.CR_fGetAgrupMatricula(lsTpPes, F_REM.F_rscCodAgrup)
        CR77Lib.PC_sTipoPessoa = lsTpPes

    End Sub

    Private Sub cmdBusca_Click() Handles cmdBusca.Click
        buscaclick()
    End Sub
    ''' <summary>
    ''' Public entry for the search, also reached through cmdBusca_Click after a matricula or
    ''' pick-list choice; a competence is required before any listing is built.
    ''' </summary>
    Public Sub buscaclick()

        'Mostra a seleção de rescisões

        On Error Resume Next

        If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataCompet) = "" Then
            CR77Lib.oErr.CR_Msg(130, CRErro80.crEnumTypeOfMessage.crError, "Busca")
            txeDataCompet.SetFocus()
            Exit Sub
        End If
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        sLimpaTela()

        sMostraSelecao()
        ' Include is enabled only after a search, because the new programming uses the filters of
        ' the listing just shown.
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBInclui, CRToolBar80.crEnumTBBotaoStatus.crTBHabilitado)
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch: one root node keyed "Root", then one child per record that
    ''' oSelRsc returns for the current branch, grouping, competence, selection ID and person.
    ''' </summary>
    Private Sub sMostraSelecao()
        'Mostra as matrículas selecionadas para rescisão na competência
        Dim lsIndice1 As String = ""
        Dim lsIndice2 As String = ""

        Dim nodex As VBLibrary.VB6Node

        On Error GoTo Err_Exibe_Programacao

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With TWSRsc
            .Nodes.Clear()
            .Style = VBLibrary.MSComctlLib.TreeStyleConstants.tvwTreelinesPlusMinusPictureText
            .LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwManual
            .ImageList = MDILantalia.ImageList1
            .Indentation = 2
        End With

        lsIndice1 = "Root"
        nodex = TWSRsc.Nodes.Add(, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwNext, lsIndice1, "Seleção de Rescisões", 0, 0)
        nodex.Image = 11
        nodex.Expanded = True

        With oSelRsc
            .NroFilial = F_REM.F_rscNroFilial
            .CodAgrupMatric = F_REM.F_rscCodAgrup
            ' The competence is typed as YYYY/MM; removing the slash and applying Val gives the
            ' number YYYYMM that is stored on the record.
            .CompetRescisao = Val(Replace(txeDataCompet.Text, "/", ""))
            .IdSelecao = txIdProc.Text
            .CodPessoa = F_REM.F_rscCodPessoa
            .TotalSet = True
            .MontaSet(CR77LibLogin.HSIS.CodEmpresa)
            ' MontaSet positions on the first record and LeProximo advances; Retorno stays 0 while
            ' a record is current, so the loop ends at the first nonzero return.
            While .Retorno = 0
                ' Node keys are "PES" plus the person code, and the Tag holds the same code;
                ' TWSRsc_NodeClick reads the Tag back, and the "matricula - name" label is split
                ' there at the hyphen.
                lsIndice2 = "PES" & .CodPessoa
                nodex = TWSRsc.Nodes.Add(lsIndice1, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, lsIndice2, .NroMatrExterno & " - " & .NomeExtenso, 0, 0)
                nodex.Image = 24
                nodex.Tag = .CodPessoa
                nodex.Expanded = True
                .LeProximo()
            End While
        End With
Exit_Exibe_Programacao:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        Exit Sub

Err_Exibe_Programacao:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Exibe Programação")
        ' Resume sends control to the exit label, so the pointer goes back to default even after
        ' an error.
        Resume Exit_Exibe_Programacao
    End Sub

    ''' <summary>
    ''' Deletes every record of the selection ID in txExclColet after the delete privilege check and
    ''' a Yes on the confirmation; the ID usually comes from pick list 1.
    ''' </summary>
    Private Sub cmdExclColet_Click() Handles cmdExclColet.Click
        'Caso o privilégio permita, exclui uma seleção coletivamente

        If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivDeleta, 0) = True Then
            'Exige o ID de processamento caso não esteja preenchido
            If Trim(txExclColet.Text) = "" Then
                VBLibrary.VB6Methods.MsgBox6("Selecione a programação a ser excluída!", MsgBoxStyle.Critical, "Crítica")
                ' Focus goes to the pick-list button for collective deletion so the user can
                ' choose an ID there.
                cmdPLst(1).SetFocus()
                Exit Sub
            End If

            If CR77Lib.oErr.CR_Msg(12, 292, "Exclusão") = MsgBoxResult.Yes Then
                MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                With oSelRsc
                    .IdSelecao = txExclColet.Text
                    .ExcluiColet()
                End With

                sLimpaTela()
                MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets up and opens pick list PL1 for selection IDs; the hourglass set here is reset in
    ''' PL1_Change or PL1_TrapError when the pick list reports back.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        'Ativa a pick list de registros

        Dim lsPick As String = ""
        Dim liCompet As Integer

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        With PL1
            CR77LibLogin.SetaConexao(.DBConexao)
        End With
        PL1.Indice = Index

        Select Case Index
            Case 0         'Seleção de rescisões
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLstTipoDuplo
                PL1.Titulo = "Identificação de Seleção"
                PL1.TituloCol2 = "Cód. Empresa"
                ' Database class 0 gets the column name in square brackets; any other class gets
                ' it bare.
                If CR77LibLogin.HSIS.BDClasse = 0 Then
                    PL1.Campo1 = "DISTINCT [rscIdSelecao]"
                Else
                    PL1.Campo1 = "DISTINCT rscIdSelecao"
                End If
                PL1.Campo2 = "mteCodEmpresa"
                lsPick = "SELECAO_RESCISAO, MATRICULA_EXTERNA "
                ' Single quotes in text values are doubled before being placed inside the quoted
                ' SQL literals.
                lsPick = lsPick & " WHERE mteCodEmpresa='" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
                ' Index 0 narrows the IDs by the current grouping and branch when set; index 1
                ' below lists IDs by company and competence only.
                If F_REM.F_rscCodAgrup <> "" Then
                    lsPick = lsPick & " AND mteCodAgrupMatr='" & Replace(F_REM.F_rscCodAgrup, "'", "''") & "'"
                End If
                lsPick = lsPick & " AND mteCandidato=0"
                If F_REM.F_rscNroFilial > 0 Then
                    lsPick = lsPick & " AND mteNroFilial=" & F_REM.F_rscNroFilial
                End If
                ' Joins each selection row to its external matricula through the person code, and
                ' only non-candidate matriculas are listed.
                lsPick = lsPick & " AND mteCodPessoa=rscCodPessoa"
                liCompet = Val(Replace(txeDataCompet.Text, "/", ""))
                lsPick = lsPick & " AND rscCompetRescisao=" & liCompet
                PL1.Sql = lsPick
                PL1.SqlOrdCod = "ORDER BY rscIdSelecao ASC"
            Case 1         'Exclusão coletiva
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLstTipoDuplo
                PL1.Titulo = "Identificação de Seleção"
                PL1.TituloCol2 = "Cód. Empresa"
                If CR77LibLogin.HSIS.BDClasse = 0 Then
                    PL1.Campo1 = "DISTINCT [rscIdSelecao]"
                Else
                    PL1.Campo1 = "DISTINCT rscIdSelecao"
                End If
                PL1.Campo2 = "mteCodEmpresa"
                lsPick = "SELECAO_RESCISAO, MATRICULA_EXTERNA "
                lsPick = lsPick & " WHERE mteCodEmpresa='" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
                lsPick = lsPick & " AND mteCandidato=0"
                lsPick = lsPick & " AND mteCodPessoa=rscCodPessoa"
                liCompet = Val(Replace(txeDataCompet.Text, "/", ""))
                lsPick = lsPick & " AND rscCompetRescisao=" & liCompet
                PL1.Sql = lsPick
                PL1.SqlOrdCod = "ORDER BY rscIdSelecao ASC"
        End Select
        PL1.Ativa()
    End Sub

    Private Sub cmdSelColetiva_Click() Handles cmdSelColetiva.Click
        'Ativa a tela de seleção coletiva de rescisão

        If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivCria, 0) Then
            MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
            ' The form opens modally, so the pointer is reset only after it closes.
            f76SelRescisaoColetivaNew.Show(1, Nothing)
            VBLibrary.VB6Methods.DoEvents6()
            MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        End If

    End Sub

    Private Sub cmdSelColetivaRescCompl_Click() Handles cmdSelColetivaRescCompl.Click

        '-- Programação coletiva para Rescisão Complementar

        If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivCria, 0) Then
            MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
            f76SelRescisaoColetivaRescCompl.Show(1, Nothing)
            VBLibrary.VB6Methods.DoEvents6()
            MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        End If

    End Sub

    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Dim liAns As Short
        liAns = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, CRErro80.crEnumTypeOfMessage.crError, Onde, Tipo)
    End Sub

    ''' <summary>
    ''' Runs when the matricula selector returns: with a choice it copies branch, grouping, person
    ''' type and person into F_REM, syncs the combos and searches; without one it clears the person
    ''' and restarts the selector for non-candidates.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        Dim liAns As Short

        VBLibrary.VB6Methods.DoEvents6()

        If Status = True Then
            F_REM.F_rscNroFilial = CRMATR1.CR_oNroFilial
            F_REM.F_rscCodAgrup = CRMATR1.CR_oCodAgrupMatr
            F_REM.F_rscTpPessoa = CRMATR1.CR_oTpPessoaCodigo
            F_REM.F_rscCodPessoa = CRMATR1.CR_oCodPessoa
            Dim cont As Int16
            Dim liLoop As Short
            lfLoading = True
            ' Selects the branch entry whose ItemData matches the returned branch number, and
            ' leaves the combo unchanged if none matches.
            For liLoop = 0 To cbFilial.ListCount - 1
                If cbFilial.ItemData(liLoop) = F_REM.F_rscNroFilial Then
                    cbFilial.ListIndex = liLoop
                    Exit For
                End If
            Next liLoop

            For liLoop = 0 To cbTpPes.ListCount - 1
                Dim lsTpPes As String = cbTpPes.List(liLoop)
                cont = InStr(lsTpPes, "-")                              'ref. CR_fCarregaTpPess
                ' Compares the code before the hyphen of each entry with the returned person type,
                ' the same split used in cbTpPes_Click.
                If Microsoft.VisualBasic.Left(lsTpPes, cont - 1) = F_REM.F_rscTpPessoa Then
                    cbTpPes.ListIndex = liLoop
                    Exit For
                End If
            Next liLoop

            lfLoading = False

            cmdBusca_Click()
        Else
            MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
            F_REM.F_rscCodPessoa = 0
            CRLibMatric.MATRIC.Candidato = CRSelMat80.crEnumCandidato.crTBNao
            liAns = CRLibMatric.CR_fStartMATRIC(CRMATR1)
            MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        End If
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        'Tratamento dos botões da barra de ferramentas
        Dim liAns As Integer
        Dim lsMsg As String = ""
        Dim liPosic, liLoop As Int16

        On Error GoTo Err_Barra

        ' Button keys come from the toolbar set in Form_Load; only SAI, INCLUI, EDITA and EXCLUI
        ' are handled.
        Select Case Button.Key
            Case "SAI"        'Finaliza sem salvar informações na base de dados
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "INCLUI"     'Inclui um novo item
                If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivCria, 0) = False Then
                    Exit Sub
                End If
                MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                F_REM.F_rscUsrPriv = lsUsrPrivInd
                F_REM.F_rscModoAbre = crEnumModoAbreTelas.CrModoInclui

                ' Customer ID "CST0139" gets its own edit form, and every other customer gets the
                ' standard one, for both Include and Edit.
                If CR77LibLogin.HSIS.CustomID = "CST0139" Then
                    f76SelRescisaoEditaNewDP.Show(1, Nothing)
                Else
                    f76SelRescisaoEditaNew.Show(1, Nothing)
                End If

                ' The combos are re-synced after the modal form closes, using whatever branch and
                ' person type F_REM then holds, before the tree is rebuilt.
                lfLoading = True
                For liLoop = 0 To cbFilial.ListCount - 1
                    If cbFilial.ItemData(liLoop) = F_REM.F_rscNroFilial Then
                        cbFilial.ListIndex = liLoop
                        Exit For
                    End If
                Next liLoop

                For liLoop = 0 To cbTpPes.ListCount - 1
                    Dim lsTpPes As String = cbTpPes.List(liLoop)
                    liPosic = InStr(lsTpPes, "-")                              'ref. CR_fCarregaTpPess
                    If Microsoft.VisualBasic.Left(lsTpPes, liPosic - 1) = F_REM.F_rscTpPessoa Then
                        cbTpPes.ListIndex = liLoop
                        Exit For
                    End If
                Next liLoop
                lfLoading = False

                VBLibrary.VB6Methods.DoEvents6()
                sMostraSelecao()
                ' The person code is cleared after each Include or Edit, so a later Delete needs a
                ' new node click.
                F_REM.F_rscCodPessoa = 0
                MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

            Case "EDITA"      'Edita um item selecionado
                MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                F_REM.F_rscModoAbre = crEnumModoAbreTelas.CrModoAltera
                F_REM.F_rscUsrPriv = lsUsrPrivInd

                If CR77LibLogin.HSIS.CustomID = "CST0139" Then
                    f76SelRescisaoEditaNewDP.Show(1, Nothing)
                Else
                    f76SelRescisaoEditaNew.Show(1, Nothing)
                End If

                F_REM.F_rscCodPessoa = 0
                CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBExclui, CRToolBar80.crEnumTBBotaoStatus.crTBDesabilitado)
                CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBEdita, CRToolBar80.crEnumTBBotaoStatus.crTBDesabilitado)
                VBLibrary.VB6Methods.DoEvents6()
                MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

            Case "EXCLUI"      'Exclui um item selecionado
                If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivDeleta, 0) = False Then
                    Exit Sub
                End If

                ' Deletion is refused while a rescission calculation exists for the person; liAns
                ' then holds its competence as YYYYMM, and Left 4 plus Right 2 turn it into the
                ' YYYY/MM shown in the message.
                If F_Main.oREMObj.REM_fTemCalculoRescisao((CR77Lib.P_EmpTpFolha), F_REM.F_rscCodPessoa, crEnumModoProc.crModRes, liAns) Then
                    lsMsg = Microsoft.VisualBasic.Left(liAns, 4) & "/" & Microsoft.VisualBasic.Right(liAns, 2)
                    VBLibrary.VB6Methods.MsgBox6("Para excluir esta Programação de Rescisão, cancele o cálculo correspondente antes! Competência: " & lsMsg, MsgBoxStyle.Critical, "Crítica")
                    Exit Sub
                End If

                If CR77Lib.oErr.CR_Msg(12, 292, "Exclusão") = MsgBoxResult.Yes Then
                    MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                    With oSelRsc
                        .CodPessoa = F_REM.F_rscCodPessoa
                        .Exclui()
                        ' The person code is cleared right after the delete call, whether or not
                        ' it succeeded; the audit entry and the redraw run only on crOK.
                        F_REM.F_rscCodPessoa = 0
                        If .Retorno = crRetorno.crOK Then
                            CR77Lib.oAudit.CR_Registra("Seleção de Rescisão/Exclui/Matr.: " & F_REM.F_rscMatricula)
                            sMostraSelecao()
                        End If
                    End With

                    MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                End If
        End Select
Exit_Barra:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Err_Barra:
        ' The error display result lands in liPosic, and Resume Exit_Barra still resets the
        ' pointer.
        liPosic = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, CRErro80.crEnumTypeOfMessage.crError, "Operação", 0)
        Resume Exit_Barra

    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Dim lfAns As Boolean

        Call CR77Lib.setaHelpContextID(Me)

        ' The privilege indicator must be read here, before any button handler runs its checks.
        lsUsrPrivInd = F_REM.F_Priv.RscSelec

        Me.Top = 45
        Me.Left = 45
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        'ABERTURA BARRA
        CRTBAR1.CR_SetBarra("1222200")

        lfLoading = True

        'FR02771 - Programação de férias - Manutenção da competência informada durante a sessão

        With oSelRsc
            CR77LibLogin.SetaConexao(.BD)
        End With

        ' Keeps the competence used earlier in the session; the "####\/##" mask turns YYYYMM into
        ' YYYY/MM.
        If CR77Lib.PC_lCompetencia <> 0 Then
            txeDataCompet.Text = VBLibrary.VB6Methods.Format6(CR77Lib.PC_lCompetencia, "####\/##", 0, 0)
        End If

        ' Branches load with an all-branches option (the "TODAS" entry tested in cbFilial_Click),
        ' and person types load with a selection option.
        CR77Lib.oModObj.CR_sCarregaFiliais(cbFilial, CRLib80.crEnumOpcoesTodas.crTBTodos)
        CR77Lib.oModObj.CR_sCarregaTpPess(cbTpPes, CRLib80.crEnumOpcoesTodas.crTBSel)

        lfLoading = False

        ' The selector is set to employee records in any last situation, with selection allowed,
        ' before starting; its choice comes back through CRMATR1_Resposta.
        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crTBFunc
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crTBFunc2
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crTBTodasSit
            .PermiteSelecao = True
        End With
        lfAns = CRLibMatric.CR_fStartMATRIC(CRMATR1)

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        'Coleta o ID de processamento passado

        If Status = False Then
            'Limpa o campo caso não seja uma nova seleção
            Select Case Indice
                Case 0            'Prog. Coletiva
                    txIdProc.Text = ""
                Case 1            'Exclusão coletiva
                    txExclColet.Text = ""
            End Select
        Else
            Select Case Indice
                Case 0            'Prog. Coletiva
                    txIdProc.Text = PL1.Retorno1
                Case 1            'Exclusão coletiva
                    txExclColet.Text = PL1.Retorno1
            End Select
            cmdBusca_Click()
        End If
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Call CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, CRErro80.crEnumTypeOfMessage.crError, "Picklist")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub TWSRsc_DblClick() Handles TWSRsc.DblClick
        'Exibe a matricula selecionada

        If CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.crTBEdita) Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBEdita)
        End If
    End Sub

    Private Sub TWSRsc_NodeClick(ByVal Node As VBLibrary.VB6Node) Handles TWSRsc.NodeClick
        'Exibe a matricula selecionada

        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBEdita, CRToolBar80.crEnumTBBotaoStatus.crTBDesabilitado)
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBExclui, CRToolBar80.crEnumTBBotaoStatus.crTBDesabilitado)
        ' The root has no parent, so clicking it only enables Include and leaves Edit and Delete
        ' disabled.
        If Node.Parent Is Nothing Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBInclui, CRToolBar80.crEnumTBBotaoStatus.crTBHabilitado)
        Else
            ' The matricula is the label text before the first hyphen, including the space that
            ' precedes it; the person code comes from the node's Tag.
            F_REM.F_rscMatricula = Microsoft.VisualBasic.Left(Node.Text, InStr(Node.Text, "-") - 1)
            F_REM.F_rscCodPessoa = Node.Tag
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBEdita, CRToolBar80.crEnumTBBotaoStatus.crTBHabilitado)
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBExclui, CRToolBar80.crEnumTBBotaoStatus.crTBHabilitado)
        End If
    End Sub

    Private Sub txeDataCompet_KeyPress(ByRef KeyAscii As Short) Handles txeDataCompet.KeyPress
        'Controla a mascara de competencia
        Dim liAns As Short

        ' Enter validates the competence; a nonzero result counts as True, so the key is swallowed
        ' and the user hears two beeps.
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            liAns = CR77Lib.oLib.CR_fValidaCompetencia(txeDataCompet.Text)
            If liAns Then
                KeyAscii = 0
                Beep()
                Beep()
            End If
        End If
    End Sub

    Private Sub txIdProc_Change() Handles txIdProc.Change
        ' Changing the selection ID clears the tree so it never shows results for a different ID.
        sLimpaTela()
    End Sub
End Class
