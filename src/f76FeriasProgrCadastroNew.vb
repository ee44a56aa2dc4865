' Lists scheduled vacation periods in a three-level tree (person, acquisition period, enjoyment
' period) and lets the user add, edit, delete one period, delete a whole selection batch, open
' mass selection and print. The search filters live in shared F_REM fields fed by the branch and
' person-type combos, the picklists and the person selector; cmdBusca checks the competence and
' calls sMostraProgramacao, which reads oProgFer row by row to build the tree. Clicking a period
' node copies its person, acquisition start, period number and competence into F_REM, and the edit
' and delete actions read them from there. The lfLoading flag stops combo clicks from starting a
' search while code is setting the combos.
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VB6Object
Imports VBLibrary.VBRUN
Imports CRSql80
Imports CRHstSal80
Imports CRResMgr80
Imports CRProg80
Imports CRLibFAD80
Imports CRDater80
Imports CRPLst80
Imports CRToolBar80
Imports CRSelMat80
Imports CRRelMgr80
Imports CRSegMgr80

Friend Class f76FeriasProgrCadastroNew

    ''' <summary>
    ''' Data object for vacation programming rows: it reads the rows that fill the tree and runs the
    ''' single and collective deletes. Its connection and database type are set in Form_Load before
    ''' any use.
    ''' </summary>
    Dim oProgFer As o76FeriasProgramacao = New o76FeriasProgramacao
    ''' <summary>
    ''' Licence programming object, used only by the extra delete in the custom-ID branch of EXCLUI.
    ''' </summary>
    Dim oProgLP As o77LicPremioProgramacao = New o77LicPremioProgramacao
    ''' <summary>
    ''' True while Form_Load or code is setting combo selections, so the combo Click handlers update
    ''' filters without starting a search.
    ''' </summary>
    Dim lfLoading As Boolean
    ''' <summary>
    ''' Tree index of the last clicked period node, used to reselect it after an edit refreshes the
    ''' tree.
    ''' </summary>
    Dim liIndice As Short
    ''' <summary>
    ''' Privilege string read at load, passed to every privilege check and to the edit form.
    ''' </summary>
    Dim lsUsrPrivInd As String = ""
    ''' <summary>
    ''' When True, cmdBusca clears the person filter so every person is listed; set False after the
    ''' selector returns a person, so the search covers only that person.
    ''' </summary>
    Dim bBuscaGeral As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_003, cmdPLst_002, cmdPLst_000})
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Clears the tree and stores the chosen branch as the filter. The "TODAS" entry maps to 0,
    ''' which the lotação picklist refuses and the identification SQL treats as no branch filter.
    ''' </summary>
    Private Sub cbFilial_Click() Handles cbFilial.Click
        Call sLimpaTela()
        If cbFilial.List(cbFilial.ListIndex) = "TODAS" Then
            F_REM.F_prfNroFilial = 0
        Else
            F_REM.F_prfNroFilial = CShort(cbFilial.ItemData(cbFilial.ListIndex))
        End If
        If lfLoading = False Then
            cmdBusca_Click()
        End If
    End Sub

    ''' <summary>
    ''' Empties the tree and disables edit, delete and print, since no node is selected any more;
    ''' also clears the matrícula used in the delete audit text.
    ''' </summary>
    Private Sub sLimpaTela()
        TWPFer.Nodes.Clear()
        CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBBotaoEXCLUI, crEnumTBBotaoStatus.crTBBotaoStatusDesabilitado)
        CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBBotaoEDITA, crEnumTBBotaoStatus.crTBBotaoStatusDesabilitado)
        CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBBotaoIMPRIME, crEnumTBBotaoStatus.crTBBotaoStatusDesabilitado)
        F_REM.F_prfMatricula = 0

    End Sub

    ''' <summary>
    ''' Takes the code before the first dash of the combo text, e.g. "A-Text" gives InStr 2, Left 1,
    ''' "A", and passes it with F_REM.F_prfCodAgrup to CR_fGetAgrupMatricula.
    ''' </summary>
    Private Sub cbTpPes_Click() Handles cbTpPes.Click
        Dim iLocal As Short
        Dim sTexto As String = ""

        Call sLimpaTela()

        sTexto = cbTpPes.Text
        iLocal = InStr(sTexto, "-")
        sTexto = VB.Left(sTexto, iLocal - 1)

        iLocal = CR77Lib.oFAD.CR_fGetAgrupMatricula(sTexto, F_REM.F_prfCodAgrup)

        CR77Lib.PC_sTipoPessoa = sTexto
        If lfLoading = False Then
            cmdBusca_Click()
        End If
    End Sub

    ''' <summary>
    ''' A search needs a competence. Print is enabled after every search, even one that finds no
    ''' rows.
    ''' </summary>
    Private Sub cmdBusca_Click() Handles cmdBusca.Click
        On Error Resume Next

        If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataCompet) = "" Then
            Call CR77Lib.oErr.CR_Msg(130, 16, "Busca")
            txeDataCompet.SetFocus()
        Else
            Me.MousePointer = 11
            Call sLimpaTela()
            ' Clears the person filter unless the selector has just narrowed the search to one
            ' person.
            If bBuscaGeral = True Then
                F_REM.F_prfCodPessoa = 0
            End If
            Call sMostraProgramacao()
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBBotaoIMPRIME, crEnumTBBotaoStatus.crTBBotaoStatusHabilitado)
            Me.MousePointer = 0

        End If
    End Sub

    ''' <summary>
    ''' Builds the tree: a root, then for each row a person node and an acquisition node only when
    ''' they differ from the previous row, then a period node. Rows must therefore arrive grouped by
    ''' person and then acquisition start. A key that repeats raises an error that L_Erro reports,
    ''' leaving the tree as far as it got.
    ''' </summary>
    Private Sub sMostraProgramacao()
        Dim N As VB6Node
        Dim sPai As String = ""
        Dim sChave As String = ""
        Dim iPessoaAnterior As Integer
        Dim sAQSAnterior As String = ""

        On Error GoTo L_Erro
        Me.MousePointer = 11

        With TWPFer

            .Nodes.Clear()

            .Style = MSComctlLib.TreeStyleConstants.tvwTreelinesPlusMinusPictureText
            .LabelEdit = MSComctlLib.LabelEditConstants.tvwManual
            .ImageList = MDILantalia.ImageList1
            .Indentation = 2

        End With

        sPai = "Root"

        ' Relation 2 with no relative puts the root at top level. Every person node is added as a
        ' child (relation 4) under the key "Root".
        N = TWPFer.Nodes.Add(Nothing, 2, sPai, "Programação de Férias", 0, 0)
        N.Image = 10
        N.Expanded = True

        With oProgFer
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .NroFilial = F_REM.F_prfNroFilial
            .CodAgrupMatric = F_REM.F_prfCodAgrup
            .CodLotacao = txLotacao.Text
            ' Non-numeric competence text fails in CInt and jumps to L_Erro.
            .CompetFerias = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txeDataCompet))
            .IdSelecao = txIdProc.Text
            .CodPessoa = F_REM.F_prfCodPessoa
            .TotalSet = True
            ' MontaSet opens the row set with every filter set above. The loop runs while Retorno
            ' stays 0, and LeProximo moves to the next row.
            .MontaSet()

            iPessoaAnterior = 0
            sAQSAnterior = ""
            Do While .Retorno = 0
                If .CodPessoa <> iPessoaAnterior Then
                    sPai = "Root"
                    sChave = "PES" & .CodPessoa
                    N = TWPFer.Nodes.Add(sPai, 4, sChave, .NroMatrExterno & " - " & .NomeExtenso, 0, 0)
                    N.Image = 24
                    N.Tag = .CodPessoa
                    N.Expanded = True
                    iPessoaAnterior = .CodPessoa
                    ' Resetting the previous start forces a new acquisition node for each new
                    ' person, even when the start date equals the last one.
                    sAQSAnterior = ""
                End If
                If .InicPerAquisitivo <> sAQSAnterior Then
                    sPai = "PES" & .CodPessoa
                    sChave = "AQS" & .CodPessoa & .InicPerAquisitivo
                    N = TWPFer.Nodes.Add(sPai, 4, sChave, VB6Methods.Format6(.InicPerAquisitivo, "dd/mm/yyyy", 0, 0) & " - " & VB6Methods.Format6(.FimPerAquisitivo, "dd/mm/yyyy", 0, 0), 0, 0)
                    N.Image = 19
                    N.Tag = .InicPerAquisitivo
                    N.Expanded = True
                    sAQSAnterior = .InicPerAquisitivo
                End If

                sPai = "AQS" & .CodPessoa & .InicPerAquisitivo
                ' The key joins person, acquisition start and period number, so each period node
                ' is unique and keeps the PER prefix that NodeClick tests.
                sChave = "PER" & CStr(.CodPessoa) & .InicPerAquisitivo & CStr(.NroPeriodoGozo)
                ' Rows with Status 0 get a suffix marking them as pending from the portal.
                N = TWPFer.Nodes.Add(sPai, 4, sChave, "Período: " & CStr(.NroPeriodoGozo) & " - " & VB6Methods.Format6(.CompetFerias, "####\/0#", 0, 0) & If(.Status = 0, " - (Origem Portal - Pendente)", ""), 0, 0)
                N.Image = 23
                ' The tag is the period number followed by the competence. Period 3 with
                ' competence 100 gives "3100", which NodeClick splits back into 3 and 100.
                N.Tag = CStr(.NroPeriodoGozo) & CStr(.CompetFerias)
                N.Expanded = True

                .LeProximo()

            Loop
        End With

' Both the normal and the error path end here, so the busy cursor is always reset.
L_Exit:
        Me.MousePointer = 0
        Exit Sub
L_Erro:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Exibe Programação")
        Resume L_Exit
        Resume

    End Sub

    ''' <summary>
    ''' Deletes every programming row of one selection id. It needs the delete privilege, an id
    ''' chosen in picklist 3 and two confirmations.
    ''' </summary>
    Private Sub cmdExclColet_Click() Handles cmdExclColet.Click
        Dim iResp As Short
        Dim sResp As MsgBoxResult
        Dim sMsg As String

        If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.crPrivExcluir, 0) = False Then
            Exit Sub
        End If
        If Trim(txExclColet.Text) = "" Then
            VB6Methods.MsgBox6("Selecione a programação a ser excluída!", MsgBoxStyle.Critical, "Crítica")
            cmdPLst(3).SetFocus()
            Exit Sub
        End If
        sMsg = "Certifique-se de que não haja cálculo de férias para algum dos integrante do lote." &
               "Escolha 'Sim' para excluir o lote, ou 'Não' para cancelar a exclusão!"
        ' The first prompt defaults to No. The second prompt comes from CR_Msg, and only Yes on
        ' both deletes.
        sResp = VB6Methods.MsgBox6(sMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "Exclusão")
        If sResp = MsgBoxResult.Yes Then
            iResp = CR77Lib.oErr.CR_Msg(12, 292, "Exclusão")
            If iResp = MsgBoxResult.Yes Then

                Me.MousePointer = 11

                With oProgFer
                    ' The delete uses only the selection id, company and competence; branch, type
                    ' and lotação filters do not limit it.
                    .IdSelecao = txExclColet.Text
                    .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                    .CompetFerias = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txeDataCompet))
                    .ExcluiColet()
                End With

                ' The tree is cleared, not rebuilt; the user must search again to see the result.
                Call sLimpaTela()

                Me.MousePointer = 0

            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets up picklist PL1 by index: 0 lotação, 2 selection id for the search, 3 selection id for
    ''' collective deletion. PL1_Change uses the same index to choose which field gets the result.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Dim sSQL As String = ""

        Me.MousePointer = 11

        ' Atribui os valores 
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        ' Passo de parametro a coneção para o picklist
        Call CR77LibLogin.SetaConexao(PL1.DBConexao)
        ' Atribui os valores 
        PL1.Indice = Index
        ' CInt fails on an empty competence, so the identification picklists (2 and 3) ask for
        ' the competence first.
        If Index <> 0 And CRLib80.CRBiblioteca.GetTextBoxValue(txeDataCompet) = "" Then
            Call CR77Lib.oErr.CR_Msg(130, 16, "Busca")
            Me.MousePointer = 0
            txeDataCompet.SetFocus()
            Exit Sub
        End If
        ' Ativa o modulo do Picklist
        Select Case Index
            Case 0
                ' Lotação lists are per branch, so "TODAS" (0) is refused.
                If F_REM.F_prfNroFilial = 0 Then
                    Call CR77Lib.oErr.CR_Msg(450, 16, "Crítica")
                    Me.MousePointer = 0
                    cmdPLst(0).SetFocus()
                    Exit Sub
                End If
                PL1.Tipo = 3
                PL1.Titulo = "Lotação"
                PL1.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                PL1.NroFilial = F_REM.F_prfNroFilial
                PL1.Restricao = CR77Lib.oModObj.CR_TipoRestricao
                PL1.UserGrupo = CR77LibLogin.HSIS.UsrNivel
                PL1.UserID = CR77LibLogin.HSIS.UsrNome

            Case 2 'Identificação
                PL1.Tipo = 0
                PL1.Titulo = "Identificação de Seleção"
                PL1.TituloCol2 = "Cód. Empresa"
                ' Database class 0 takes the bracketed column name, the others the plain one.
                If CR77LibLogin.HSIS.BDClasse = 0 Then
                    PL1.Campo1 = "DISTINCT [prfIdSelecao]"
                Else
                    PL1.Campo1 = "DISTINCT prfIdSelecao"
                End If
                PL1.Campo2 = "mteCodEmpresa"
                ' Joins programming rows to external matrículas by person code, limited to the
                ' company, non-candidates and the typed competence, plus grouping and branch when
                ' they are set.
                sSQL = "PROGRAMACAO_FERIAS, MATRICULA_EXTERNA "
                sSQL = sSQL & " WHERE mteCodEmpresa='" & CR77LibLogin.HSIS.CodEmpresa & "'"
                If F_REM.F_prfCodAgrup <> "" Then
                    sSQL = sSQL & " AND mteCodAgrupMatr='" & F_REM.F_prfCodAgrup & "'"
                End If
                sSQL = sSQL & " AND mteCandidato=0"
                If F_REM.F_prfNroFilial > 0 Then
                    sSQL = sSQL & " AND mteNroFilial=" & CStr(F_REM.F_prfNroFilial)
                End If
                sSQL = sSQL & " AND mteCodPessoa=prfCodPessoa"
                sSQL = sSQL & " AND prfCompetFerias=" & CStr(CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txeDataCompet)))
                PL1.Sql = sSQL
                PL1.SqlOrdCod = "ORDER BY prfIdSelecao ASC"

            Case 3 'Identificação Exclusão Coletiva
                PL1.Tipo = 0
                PL1.Titulo = "Identificação de Seleção"
                PL1.TituloCol2 = "Cód. Empresa"
                If CR77LibLogin.HSIS.BDClasse = 0 Then
                    PL1.Campo1 = "DISTINCT [prfIdSelecao]"
                Else
                    PL1.Campo1 = "DISTINCT prfIdSelecao"
                End If
                PL1.Campo2 = "mteCodEmpresa"
                ' Same query as index 2 but without grouping and branch filters, so every
                ' selection id of the company in that competence is offered.
                sSQL = "PROGRAMACAO_FERIAS, MATRICULA_EXTERNA "
                sSQL = sSQL & " WHERE mteCodEmpresa='" & CR77LibLogin.HSIS.CodEmpresa & "'"
                sSQL = sSQL & " AND mteCandidato=0"
                sSQL = sSQL & " AND mteCodPessoa=prfCodPessoa"
                sSQL = sSQL & " AND prfCompetFerias=" & CStr(CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txeDataCompet)))
                PL1.Sql = sSQL
                PL1.SqlOrdCod = "ORDER BY prfIdSelecao ASC"
        End Select

        ' Ativa o modulo do Picklist
        PL1.Ativa()
        ' The busy cursor stays on here; PL1_Change or PL1_TrapError set it back.
        Exit Sub

    End Sub

    ''' <summary>
    ''' Opens the mass-selection form modally, then clears the person filter. The tree is not
    ''' refreshed here.
    ''' </summary>
    Private Sub cmdSelColetiva_Click() Handles cmdSelColetiva.Click

        If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.crPrivIncluir, 0) = False Then
            Exit Sub
        End If
        Me.MousePointer = 11
        f76FeriasProgMassa.Show(1, Nothing)
        VB6Methods.DoEvents6()

        F_REM.F_prfCodPessoa = 0

        Me.MousePointer = 0

    End Sub

    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Dim iResp As Short
        iResp = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)

    End Sub

    ''' <summary>
    ''' Status True means a person was chosen. Their branch, grouping, type and person code become
    ''' the filters, the combos are synced and a search runs for that person. Otherwise the selector
    ''' restarts for a general search.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        VB6Methods.DoEvents6()
        Dim X As Short
        Dim i As Short
        Dim sTexto As String

        If Status = True Then

            F_REM.F_prfNroFilial = CRMATR1.CR_oNroFilial
            F_REM.F_prfCodAgrup = CRMATR1.CR_oCodAgrupMatr
            F_REM.F_prfTpPessoa = CRMATR1.CR_oTpPessoaCodigo
            F_REM.F_prfCodPessoa = CRMATR1.CR_oCodPessoa

            ' Setting ListIndex fires the combo Click handlers; the flag keeps each one from
            ' searching, so only the single search below runs.
            lfLoading = True

            'Seleciona Filial e busca funcionário
            For X = 0 To cbFilial.ListCount - 1
                If CShort(cbFilial.ItemData(X)) = F_REM.F_prfNroFilial Then
                    cbFilial.ListIndex = X
                    Exit For
                End If
            Next X

            'Seleciona Tipo de pessoa e busca funcionário
            For X = 0 To cbTpPes.ListCount - 1
                sTexto = cbTpPes.List(X)
                i = InStr(sTexto, "-")
                ' Compares the code before the dash of each entry with the selected person's type
                ' code.
                If VB.Left(sTexto, i - 1) = F_REM.F_prfTpPessoa Then
                    cbTpPes.ListIndex = X
                    Exit For
                End If
            Next X
            lfLoading = False

            bBuscaGeral = False
            Call cmdBusca_Click()
        Else
            Me.MousePointer = 11
            F_REM.F_prfCodPessoa = 0
            bBuscaGeral = True
            ' The selector restarts limited to non-candidates.
            CRLibMatric.MATRIC.Candidato = 0
            i = CRLibMatric.CR_fStartMATRIC(CRMATR1)
            Me.MousePointer = 0

        End If

        Exit Sub
    End Sub

    ''' <summary>
    ''' Runs the toolbar action named by Button.Key. Any error is shown by TrataErros and the cursor
    ''' is reset.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo TrataErros
        Dim sTexto As String = ""
        Dim i As Short
        Dim iResp As Short

        Select Case Button.Key

            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub

            Case "INCLUI"
                'verificar privilegio do usuário
                If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.crPrivIncluir, 0) = False Then
                    Exit Sub
                End If
                Me.MousePointer = 11
                ' Mode 0 opens the edit form for a new record; EDITA uses mode 1.
                F_REM.F_prfModoAbre = 0
                F_REM.F_prfDataCompet = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txeDataCompet))
                f77FeriasProgrEdita.Show(1, Nothing)


                ' After the modal form closes, the combos are set again to the branch and type
                ' held in F_REM, without a search.
                lfLoading = True
                'Seleciona Filial e busca funcionário
                For i = 0 To cbFilial.ListCount - 1
                    If CShort(cbFilial.ItemData(i)) = F_REM.F_prfNroFilial Then
                        cbFilial.ListIndex = i
                        Exit For
                    End If
                Next i
                'Seleciona Tipo de pessoa e busca funcionário
                For i = 0 To cbTpPes.ListCount - 1
                    sTexto = cbTpPes.List(i)
                    iResp = InStr(sTexto, "-")
                    sTexto = VB.Left(sTexto, iResp - 1)
                    If sTexto = F_REM.F_prfTpPessoa Then
                        cbTpPes.ListIndex = i
                        Exit For
                    End If
                Next i
                lfLoading = False
                VB6Methods.DoEvents6()

                ' Rebuilds the tree directly, with no competence check and no print enabling,
                ' still filtered by any person code in F_REM; that code is cleared afterwards.
                sMostraProgramacao()
                F_REM.F_prfCodPessoa = 0
                Me.MousePointer = 0


            Case "EDITA"
                Me.MousePointer = 11
                F_REM.F_prfModoAbre = 1
                F_REM.F_pfrUsrPriv = lsUsrPrivInd

                f77FeriasProgrEdita.Show(1, Nothing)

                Call cmdBusca_Click()
                F_REM.F_prfCodPessoa = 0
                VB6Methods.DoEvents6()
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBBotaoEDITA, crEnumTBBotaoStatus.crTBBotaoStatusDesabilitado)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBBotaoEXCLUI, crEnumTBBotaoStatus.crTBBotaoStatusDesabilitado)
                ' Reselects the node at the index saved by NodeClick. Edit and delete stay
                ' disabled until the user clicks a node again.
                TWPFer.Nodes.Item(liIndice).Selected = True
                TWPFer.SetFocus()

                Me.MousePointer = 0

            Case "EXCLUI"
                Dim bPodeExcluir As Boolean
                Dim sMsg As String
                bPodeExcluir = False
                'verificar privilegio do usuário
                If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.crPrivExcluir, 0) = False Then
                    Exit Sub
                End If
                'verifica se existe DARF, SEFIP, CAGED, etc.
                'Se existir algum documento impresso, não é possível excluir a
                'programação.
                'Olha o cálculo
                If F_Main.oREMObj.REM_fTemCalculo(CR77Lib.P_EmpTpFolha, F_REM.F_prfCodPessoa, F_REM.F_prfDataCompet, 1, 0, 0) = True Then
                    ' With the option on, the user can confirm the delete despite the calculation;
                    ' that confirmation also skips the acquisition-period check below.
                    If F_REM.F_Opcoes.PermiteExclProgSemCancel Then
                        sMsg = "Há cálculo de férias para esta programação! A exclusão só é possível após"
                        sMsg = sMsg & " a emissão de todos os documentos (aviso e recibo) de férias referentes a esta"
                        sMsg = sMsg & "  programação. Prossegue exclusão?"

                        If VB6Methods.MsgBox6(sMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "Exclusão") <> MsgBoxResult.Yes Then
                            Exit Sub
                        Else
                            bPodeExcluir = True
                        End If
                    Else
                        ' With the option off, a message is shown and nothing is deleted.
                        iResp = CR77Lib.oErr.CR_Msg(335, 64, "Exclusão")
                        Exit Sub
                    End If
                End If
                'ROTINA QUE IMPEDE A EXCLUSÃO DE PROGRAMAÇÃO PARA PESSOAS QUE POSSUEM CÁLCULO DE FÉRIAS

                If bPodeExcluir = False Then 'OS 1818-0
                    'Encontra o período aquisitivo não quitados, caso não exista é porque
                    'já foram quitados
                    If F_REM.F_prfNroPeriodo = 1 Then
                        If F_Main.oREMObj.REM_fPerAqsQuitado(F_REM.F_prfCodPessoa, F_REM.F_prfDtIniAqs) = False Then
                            iResp = CR77Lib.oErr.CR_Msg(465, 64, "Exclusão")
                            Exit Sub
                        End If
                    End If
                End If
                'FIM DA ROTINA --------------------------------------

                If VB6Methods.MsgBox6("Tem certeza?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "Exclusão") = MsgBoxResult.Yes Then
                    Me.MousePointer = 11

                    With oProgFer
                        ' The single delete is keyed by person, acquisition start and period
                        ' number, all set by NodeClick.
                        .CodPessoa = F_REM.F_prfCodPessoa
                        .InicPerAquisitivo = F_REM.F_prfDtIniAqs
                        .NroPeriodoGozo = F_REM.F_prfNroPeriodo
                        .Exclui()
                        If .Retorno = 0 Then
                            ' The audit text uses the matrícula NodeClick took from the person
                            ' node.
                            CR77Lib.oAudit.CR_Registra("Program. Férias/Exclui/Matr.: " & F_REM.F_prfMatricula)
                            Me.MousePointer = 11
                            If CR77LibLogin.HSIS.CustomID = "CST0139" Then
                                ' Also deletes this person's licence programming for the same
                                ' competence, with Situacao 2.
                                With oProgLP
                                    .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                                    .CodPessoa = F_REM.F_prfCodPessoa
                                    .CompetLP = F_REM.F_prfDataCompet
                                    .CompetPagamento = F_REM.F_prfDataCompet
                                    .Situacao = 2
                                    .TotalSet = False
                                    .MontaSet()
                                    .InicPerAqsFerias = ""
                                    .Exclui()
                                    If .Retorno = 0 Then
                                        CR77Lib.oAudit.CR_Registra("Exclui Program. Lic. Prêmio/Exclui/Matr.: " & F_REM.F_plpMatricula)
                                    End If
                                End With
                            End If
                            ' Clears the person filter before rebuilding, so the tree shows every
                            ' person for the current filters.
                            F_REM.F_prfCodPessoa = 0
                            Call sMostraProgramacao()
                            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBBotaoEDITA, crEnumTBBotaoStatus.crTBBotaoStatusDesabilitado)
                            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBBotaoEXCLUI, crEnumTBBotaoStatus.crTBBotaoStatusDesabilitado)
                        End If
                    End With

                    Me.MousePointer = 0
                End If

            Case "IMPRIME"
                Me.MousePointer = 11
                ' The print form opens non-modally, so this form stays usable.
                f76FeriasProgrImprime.Show(0, Nothing)
                VB6Methods.DoEvents6()

                Me.MousePointer = 0

        End Select

L_Exit:
        Me.MousePointer = 0
        Exit Sub

TrataErros:
        iResp = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)

        Resume L_Exit
        Resume
    End Sub


    ''' <summary>
    ''' Connections and database types are set before any read. The combos are filled with lfLoading
    ''' set, so their Click events do not search before the competence is entered.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        Call CR77Lib.setaHelpContextID(Me)
        lsUsrPrivInd = F_REM.F_Priv.FerProgr

        Me.Top = 45
        Me.Left = 45

        Call CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)

        Call CRTBAR1.CR_SetBarra("1222201")

        With oProgFer
            Call CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
        End With

        With oProgLP
            Call CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
        End With

        bBuscaGeral = True

        lfLoading = True

        Me.lblLotacao.Caption = ""
        Call CR77Lib.oModObj.CR_sCarregaFiliais(Me.cbFilial, 2)
        'Carrega tipo de pessoa
        Call CR77Lib.oModObj.CR_sCarregaTpPess(Me.cbTpPes, 4)

        CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBBotaoIMPRIME, crEnumTBBotaoStatus.crTBBotaoStatusDesabilitado)

        ' A competence held by the shared library, when nonzero, is shown in "####/##" form.
        If CR77Lib.PC_lCompetencia <> 0 Then
            txeDataCompet.Text = VB6Methods.Format6(CR77Lib.PC_lCompetencia, "####\/##", 0, 0)
        End If


        ' Restriction types 2 and 3 disable both collective actions, mass selection and batch
        ' delete.
        If CR77Lib.oModObj.CR_TipoRestricao = 2 Or CR77Lib.oModObj.CR_TipoRestricao = 3 Then
            Me.cmdSelColetiva.Enabled = False
            Me.cmdExclColet.Enabled = False
        End If

        ' Sets up and starts the person selector, whose answer arrives in CRMATR1_Resposta.
        With CRLibMatric.MATRIC
            .Cadastro = 1
            .Pessoa = 1
            .Situacao = 0
            .PermiteSelecao = True
        End With

        Dim Resultado As Boolean = CRLibMatric.CR_fStartMATRIC(CRMATR1)

        ' A missing prfDataFimEstabilidade column only gives a warning; the form still opens.
        If CR77Lib.oModObj.CR_f77ExisteColunaTabela("PROGRAMACAO_FERIAS", "prfDataFimEstabilidade") = False Then

            VB6Methods.MsgBox6("Para utilizar esta funcionalidade, por favor, rodar o serviço 615", MsgBoxStyle.Critical, "Crítica")


        End If

        lfLoading = False

    End Sub


    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next

    End Sub


    ''' <summary>
    ''' Status False means the picklist was cancelled, so the field of that index is cleared.
    ''' Otherwise Retorno1 (and Retorno2 for lotação) fills it and a new search runs.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        ' Reseta os valores de retorno para não carregar nada
        ' no form pai, pois o cancela foi selecionado dentro do PL
        If Status = False Then
            ' Atribui valor de retorno para os campos do form chamador
            Select Case Indice
                Case 0
                    Me.txLotacao.Text = ""
                    Me.lblLotacao.Caption = ""
                Case 2
                    Me.txIdProc.Text = ""
                Case 3
                    Me.txExclColet.Text = ""

            End Select
            Me.MousePointer = 0
            Exit Sub
        End If
        If Indice = 0 Then
            Me.txLotacao.Text = PL1.Retorno1
            Me.lblLotacao.Caption = PL1.Retorno2
        ElseIf Indice = 2 Then
            Me.txIdProc.Text = PL1.Retorno1
        ElseIf Indice = 3 Then
            Me.txExclColet.Text = PL1.Retorno1

        End If

        ' The search runs with the new filter; an empty competence only shows the usual message.
        cmdBusca_Click()
        Me.MousePointer = 0
        Exit Sub
    End Sub


    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Call CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = 0
    End Sub

    ''' <summary>
    ''' Double-click edits only when the edit button is enabled, which NodeClick does only for
    ''' period nodes.
    ''' </summary>
    Private Sub TWPFer_DblClick() Handles TWPFer.DblClick

        If CRTBAR1.CR_BotaoAtivo(crEnumTBBotoes.crTBBotaoEDITA) = True Then
            CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBBotaoEDITA)

        End If


    End Sub

    ''' <summary>
    ''' Disables edit and delete first, then enables them only for a period node after copying its
    ''' data into F_REM.
    ''' </summary>
    Private Sub TWPFer_NodeClick(ByVal Node As VB6Node) Handles TWPFer.NodeClick

        Dim iPai As Short


        CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBBotaoEXCLUI, crEnumTBBotaoStatus.crTBBotaoStatusDesabilitado)
        CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBBotaoEDITA, crEnumTBBotaoStatus.crTBBotaoStatusDesabilitado)

        ' The root has no parent; selecting it enables print only.
        If Node.Parent Is Nothing Then
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBBotaoIMPRIME, crEnumTBBotaoStatus.crTBBotaoStatusHabilitado)
            Exit Sub
        End If

        If VB.Left(Node.Key, 3) <> "PES" AndAlso VB.Left(Node.Key, 3) <> "AQS" Then

            iPai = Node.Parent.Index
            liIndice = Node.Index
            ' The grandparent person text is "matrícula - name". For "123 - Ana" InStr gives 5,
            ' Left 4 gives "123 ", and CInt makes 123.
            F_REM.F_prfMatricula = CInt(VB.Left(TWPFer.Nodes.Item(iPai).Parent.Text, InStr(TWPFer.Nodes.Item(iPai).Parent.Text, "-") - 1))
            ' The first ten characters of the acquisition node text are the formatted start date.
            F_REM.F_prfDtIniAqs = Trim(VB.Left(Node.Parent.Text, 10))
            F_REM.F_prfCodPessoa = CInt(TWPFer.Nodes.Item(iPai).Parent.Tag)
            ' The first tag character is the period number and the rest is the competence, as
            ' built in sMostraProgramacao.
            F_REM.F_prfNroPeriodo = CShort(VB.Left(CStr(Node.Tag), 1))
            F_REM.F_prfDataCompet = CInt(Mid(CStr(Node.Tag), 2))
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBBotaoEDITA, crEnumTBBotaoStatus.crTBBotaoStatusHabilitado)
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBBotaoEXCLUI, crEnumTBBotaoStatus.crTBBotaoStatusHabilitado)
        End If
    End Sub

    ''' <summary>
    ''' On Enter, a nonzero result from CR_fValidaCompetencia swallows the key and beeps twice; a
    ''' valid competence starts the search.
    ''' </summary>
    Private Sub txeDataCompet_KeyPress(ByRef KeyAscii As Short) Handles txeDataCompet.KeyPress
        If KeyAscii = 13 Then
            If CR77Lib.oLib.CR_fValidaCompetencia(Me.txeDataCompet.Text) <> 0 Then
                KeyAscii = 0
                Beep()
                Beep()
            Else
                cmdBusca_Click()

            End If
        End If
    End Sub

    Private Sub txLotacao_Change() Handles txLotacao.Change
        ' A typed lotação code no longer matches the description picked earlier, so the
        ' description is cleared.
        Me.lblLotacao.Caption = ""
    End Sub
End Class
