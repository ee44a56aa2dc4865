Option Strict Off
Option Explicit On

Imports CR77LibLogin

''' <summary>
''' The tasks of the Arquivo, Cadastros (with Atividades), Opções and Ajuda menus and of the toolbar
''' buttons that are not menu duplicates, run from the main window as the user does, then the
''' rules they rest on (privileges, pick lists, toolbar clicks).
''' </summary>
Public Class MenuArquivoCadastrosTests
    Implements IDisposable

    ''' <summary>A person of company 001 (registration 123, situation 01) and the situations 01 and 05.</summary>
    Private Shared ReadOnly Pessoa As String() = {
        "INSERT INTO TIPO_PESSOA (tppCodTipoPessoa, tppDenominacao, tppPesFisCadastro, tppTipoFisJur) VALUES ('01', 'Empregado', 1, 1)",
        "INSERT INTO PESSOA_PESS (pesCodPessoa, pesNomeExtenso, pesTipoPessoa, pesNroFilial, pesMatrExterna) VALUES (10, 'Ana Souza', '01', 1, 123)",
        "INSERT INTO PESSOA_FUNC (pfuCodPessoa, pfuCodLotacao) VALUES (10, '001')",
        "INSERT INTO MATRICULA_EXTERNA (mteCandidato, mteCodAgrupMatr, mteCodEmpresa, mteCodPessoa, mteNroFilial, mteNroMatrExterno, mteUltSituacao) VALUES (0, '', '001', 10, 1, 123, '01')",
        "INSERT INTO SITUACAO (cadCodDetAssunto, cadDenominacao) VALUES ('01', 'Ativo'), ('05', 'Férias')"}

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards; both hooks are Shared,
    ''' so clearing them keeps a choice set in one test from answering a pick list or the calendar
    ''' in the next.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CRPLst80.PL.EscolhaHook = Nothing
        CR77Lib.CRCalendario.EscolhaHook = Nothing
        Programa.FechaTudo()
    End Sub

    ''' <summary>User OPER of profile perfil (company 001, branch 1): reads CADASTRO and has the privileges given, as "'RECURSO', 'LI'".</summary>
    Private Shared Function Operador(perfil As String, ParamArray recursos As String()) As String()
        ' Every profile gets CADASTRO with 'L' ahead of the privileges passed; Operador("INCLUI",
        ' "'RUBFIXA', 'LI'") yields the values ('INCLUI', 6, 'CADASTRO', 'L'), ('INCLUI', 6,
        ' 'RUBFIXA', 'LI'), all in one INSERT.
        Return {
            "INSERT INTO SIS_USUARIO (CodUsuario, NomeUsuario, Senha, Nivel, NomeNivel, PrivilegioNivel, Habilitado, TempoMaxInatividade, RestricaoHorario) VALUES ('OPER', 'Operador', NULL, 1, 'Operador', '', 1, 0, 0)",
            "INSERT INTO SIS_USUARIO_PERFIL (CodUsuario, CodPerfil) VALUES ('OPER', '" & perfil & "')",
            "INSERT INTO SIS_PERFIL_EMPRESA (CodPerfil, CodEmpresa) VALUES ('" & perfil & "', '001')",
            "INSERT INTO SIS_PERFIL_FILIAL (CodPerfil, CodEmpresa, NroFilial) VALUES ('" & perfil & "', '001', 1)",
            "INSERT INTO SIS_PERFIL_RECURSO (CodPerfil, NroModulo, CodRecurso, Privilegio) VALUES " &
                String.Join(", ", {"'CADASTRO', 'L'"}.Concat(recursos).Select(Function(r) "('" & perfil & "', 6, " & r & ")"))}
    End Function

    ''' <summary>Logs in as OPER, the user on the command line.</summary>
    Private Shared Sub EntraComoOperador()
        ' UserID is set before CR_f77Login, so the login runs for OPER, whose Senha was inserted
        ' as NULL, and not for the default ADMIN.
        HConexLoginAtivo.UserID = "OPER"
        Assert.True(CR77LibLogin.CR_f77Login(False, False, ""))
    End Sub

    ''' <summary>The open form of type T (shown by the menu or a button).</summary>
    Private Shared Function Aberta(Of T As Form)() As T
        ' Pending messages are processed first, so a form shown by the click just made is already
        ' in OpenForms.
        Application.DoEvents()
        ' If several forms of type T are open, the first one is taken; if none is open, the test
        ' fails here instead of with a null error later.
        Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault()
        Assert.NotNull(f)
        Return f
    End Function

    ''' <summary>Presses the "..." button of a person selector, choosing the row given.</summary>
    Private Shared Sub EscolhePessoa(sel As CRSelMat80.CRMATR, Optional linha As Integer = 0)
        ' The hook ignores the list and its table and returns the fixed row; the default 0 takes
        ' the first row. It stays set for every later pick list until it is replaced or cleared in
        ' Dispose.
        CRPLst80.PL.EscolhaHook = Function(pl, t) linha
        Dim b = Todos(sel).OfType(Of Button)().First(Function(x) x.Text = "...")
        b.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>The next pick list chooses the row whose first column is codigo.</summary>
    Private Shared Sub Escolhe(codigo As String)
        CRPLst80.PL.EscolhaHook = Function(pl, t) t.Rows.Cast(Of System.Data.DataRow)().ToList().FindIndex(Function(r) CStr(r(0)).Trim() = codigo)
    End Sub

    Private Shared Function Nos(l As IEnumerable(Of TreeNode)) As IEnumerable(Of TreeNode)
        ' Flattens the tree in pre-order: a root with child A and grandchild B gives root, A, B.
        ' Tests can then match any level with a single Assert.Contains.
        Return l.SelectMany(Function(n) {n}.Concat(Nos(n.Nodes.Cast(Of TreeNode)())))
    End Function

    ''' <summary>The report request recorded by the report manager stand-in.</summary>
    Private Shared Function Relatorio() As String
        ' The file named by UltimoArquivo is read again on every call, so a call after a later
        ' print sees that print's request.
        Return IO.File.ReadAllText(CRRelMgr80.CRGerenciadorRelatorios.UltimoArquivo)
    End Function

    Private Shared Function Todos(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Todos(x)))
    End Function

    '--- Arquivo ---------------------------------------------------------------------------

    <Fact>
    Public Sub Arquivo_SituacaoDoColaborador_IncluiPeriodoEAlteraUltimaSituacao()
        ' Person 10 (registration 123) starts with last situation 01, which the labels checked
        ' below show.
        Programa.Entra(Pessoa)
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuArqOpc_000.PerformClick()
        Dim f = Aberta(Of f77AjusteSituacao)()
        ' Row 0 is Ana Souza, the only person in the list.
        EscolhePessoa(f.CRMATR1)
        Assert.Equal("01", f.txUltSituacao.Text)
        Assert.Equal("Ativo", f.lblSituacao.Caption)

        ' INCLUI is what enables the start-date box; before it the period fields stay locked.
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBInclui)
        Assert.True(f.txeDataIni.Enabled)
        f.txeDataIni.Text = "01/03/2024"
        ' The hook is set before the click because the pick list reads it when it opens;
        ' cmdPlist(0) writes the chosen code into txCodSit.
        Escolhe("05")
        f.cmdPlist(0).PerformClick()
        Assert.Equal("05", f.txCodSit.Text)
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
        ' The date typed as dd/MM/yyyy is stored as 2024-03-01 together with the chosen situation
        ' 05.
        Assert.Equal("05", TestDb.Valor("SELECT sitCodSituacao FROM SITUACAO_PESSOA WHERE sitCodPessoa = 10 AND sitDataInicio = '2024-03-01'"))
        ' The saved period appears in row 1, column 0 of the period grid.
        f.grCot.Row = 1 : f.grCot.Col = 0
        Assert.Equal("01/03/2024", f.grCot.Text)

        f.SSTab1.Tab = 1                                ' last situation: picked, then saved
        Escolhe("05")
        ' On the second tab the pick list changes only the label; the row in MATRICULA_EXTERNA
        ' changes when cmdAltSit is pressed.
        f.cmdPlist(1).PerformClick()
        Assert.Equal("Férias", f.lblSituacao.Caption)
        f.cmdAltSit.PerformClick()
        ' CInt turns the stored '05' into 5, so the check holds whether the column keeps the
        ' leading zero or not.
        Assert.Equal(5, CInt(TestDb.Valor("SELECT mteUltSituacao FROM MATRICULA_EXTERNA WHERE mteCodPessoa = 10")))
    End Sub

    <Fact>
    Public Sub Arquivo_SelecaoDeEmpresa_MostraSeletorETravaMenus_SomenteSemTelaAberta()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        ' A calendar window is opened first so the company selection has an open screen to refuse.
        m.mnuCadOpc_010.PerformClick()
        Aberta(Of f77CalendHeader)()
        m.mnuArqOpc_002.PerformClick()
        Assert.Contains("Feche todas as telas para selecionar Empresa!", Programa.Mensagens)
        ' After the refusal the selector panel stays hidden.
        Assert.False(m.picSelEmp.Visible)

        ' Close followed by DoEvents lets OpenForms drop the closed form before the toolbar button
        ' checks for open screens.
        Application.OpenForms.OfType(Of f77CalendHeader)().First().Close()
        Application.DoEvents()
        m.Toolbar_Button2.PerformClick()                ' EMPRESA
        Assert.True(m.picSelEmp.Visible)
        ' With the selector shown, mnuPagto is disabled again, as it is in the main window before
        ' a company has been chosen.
        Assert.False(m.mnuPagto.Enabled)
    End Sub

    <Fact>
    Public Sub Arquivo_AlteraASenha_GravaNovaSenhaEAudita()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        ' The handler is registered before the menu click, so it fills the dialog as soon as the
        ' dialog opens and confirms it through its AcceptButton.
        Programa.QuandoAbrir(Of CRLgnMgr80.FrmCRLogin)(
            Sub(d)
                ' The text boxes are addressed by their position in Controls: the second is
                ' emptied, the third and fourth both get "nova".
                Dim caixas = d.Controls.OfType(Of TextBox)().ToList()
                caixas(1).Text = ""
                caixas(2).Text = "nova"
                caixas(3).Text = "nova"
                d.AcceptButton.PerformClick()
            End Sub)
        m.mnuArqOpc_004.PerformClick()
        ' The expected Senha is the lowercase hex of the SHA-256 hash of the UTF-8 bytes of
        ' "nova": 32 bytes, 64 characters.
        Dim sha = Security.Cryptography.SHA256.Create().ComputeHash(Text.Encoding.UTF8.GetBytes("nova"))
        Assert.Equal(String.Concat(sha.Select(Function(b) b.ToString("x2"))), TestDb.Valor("SELECT Senha FROM SIS_USUARIO WHERE CodUsuario = 'ADMIN'"))
        ' Exactly one audit row records the change.
        Assert.Equal(1L, CLng(TestDb.Valor("SELECT COUNT(*) FROM SIS_TRILHA_AUDITORIA WHERE trlDescricao = 'Troca de Senha'")))
    End Sub

    <Fact>
    Public Sub Arquivo_BloqueiaModulo_TravaMenusEDesbloqueiaComLogin()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuCadOpc_004.PerformClick()
        Dim f = Aberta(Of f76Grupos)()
        m.mnuArqOpc_005.PerformClick()                  ' refused while a window is open
        Assert.Contains("Feche todas as telas para bloquear o Módulo!", Programa.Mensagens)
        ' The refused block leaves the status panel on ATIVO.
        Assert.Equal("ATIVO", m.stBar_Panel7.Text)
        f.Close()
        Application.DoEvents()
        m.mnuArqOpc_005.PerformClick()
        Assert.Equal("BLOQUEADO", m.stBar_Panel7.Text)
        ' The menu item's Tag tracks the state: B while blocked, D once it is unblocked.
        Assert.Equal("B", m.mnuArqOpc_005.Tag)
        Assert.False(m.mnuPagto.Enabled)
        Assert.False(m.mnuArqOpc_000.Enabled)

        ' Unblocking asks for a login; the dialog is accepted with the values it opens with.
        Programa.QuandoAbrir(Of CRLgnMgr80.FrmCRLogin)(Sub(d) d.AcceptButton.PerformClick())
        m.mnuArqOpc_005.PerformClick()
        Assert.Equal("ATIVO", m.stBar_Panel7.Text)
        Assert.Equal("D", m.mnuArqOpc_005.Tag)
        Assert.True(m.mnuPagto.Enabled)
        Assert.True(m.mnuArqOpc_000.Enabled)
    End Sub

    <Fact>
    Public Sub Arquivo_MostraTitulos_AlternaTitulosDaBarraNasTelas()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        ' The starting value is kept because the setting is shared, so the test can compare
        ' against it and restore it.
        Dim antes = HSIS.MostraTituloTBar
        m.mnuArqOpc_006.PerformClick()
        Assert.Equal(Not antes, HSIS.MostraTituloTBar)
        Assert.Equal(HSIS.MostraTituloTBar, m.mnuArqOpc_006.Checked)
        m.mnuativ_000.PerformClick()                    ' a form opened now follows the choice
        Dim f = Aberta(Of F77CadAtivCtrl)()
        Dim sai = Todos(f.CRTBAR1).OfType(Of ToolStrip)().First().Items("tbSAI")
        ' If titles were shown before the toggle, the button now shows only its image; if they
        ' were hidden, image and text.
        Assert.Equal(If(antes, ToolStripItemDisplayStyle.Image, ToolStripItemDisplayStyle.ImageAndText), sai.DisplayStyle)
        ' The second click restores the shared setting, so later tests in the same process start
        ' from the same value.
        m.mnuArqOpc_006.PerformClick()
        Assert.Equal(antes, HSIS.MostraTituloTBar)
    End Sub

    <Fact>
    Public Sub Arquivo_Sair_ConfirmaEFechaAJanela()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        ' The queued No answers the exit confirmation, so the window stays open.
        Programa.Respostas.Enqueue(MsgBoxResult.No)
        m.mnuArqOpc_008.PerformClick()
        Application.DoEvents()
        Assert.True(m.Visible)
        m.Toolbar_Button1.PerformClick()                ' SAI
        Application.DoEvents()
        ' Either outcome, disposed or hidden, counts as the window having closed.
        Assert.True(m.IsDisposed OrElse Not m.Visible)
    End Sub

    '--- Cadastros --------------------------------------------------------------------------

    <Fact>
    Public Sub Cadastros_Regras_IniciaOEditorDeRegrasComASessao()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        Environment.SetEnvironmentVariable("LANTALIA_SEM_JANELA", "1")
        ' The rules editor writes its log under BIN in the test directory; an old log is deleted
        ' first so the wait below sees only a file written after this click.
        Dim log = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BIN", "LDRMgr80.log")
        If IO.File.Exists(log) Then IO.File.Delete(log)
        m.mnuCadOpc_000.PerformClick()
        ' Polls every 100 ms for up to 10 seconds.
        Dim limite = Now.AddSeconds(10)
        Do Until IO.File.Exists(log) OrElse Now > limite
            Threading.Thread.Sleep(100)
        Loop
        ' If no log appears, the failure message lists the program's messages joined by "|".
        Assert.True(IO.File.Exists(log), String.Join("|", Programa.Mensagens))
        Dim texto = IO.File.ReadAllText(log)
        ' The log records the session's user ADMIN and company 001.
        Assert.Contains("usuário 'ADMIN'", texto)
        Assert.Contains("empresa '001'", texto)
    End Sub

    <Fact>
    Public Sub Cadastros_Rubricas_MostraAsRubricasEOEditorSalvaUmaNova()
        ' Rubric 10 belongs to payroll 0101, and INSS process 123 is registered with type 2, while
        ' the rubric's process row for branch 1 starts with type 0.
        Programa.Entra("INSERT INTO RUBRICA (rubCodEmpresa, rubCodigoRubrica, rubDenominacao, rubNomeReduzido, rubTipo, rubComposicao, rubTipoReferencia, rubOrdemEmissao, RUBINDIMPRESSAO, rubPrioridade, rubGravaFicha, rubParticipaRateio, rubRateioRubrBase, rubAutoComplem) VALUES ('001', 10, 'Salário base', 'Salário', 'P', 'I', 'V', 1, 1, 1, 1, 0, 0, 0)",
                       "INSERT INTO TIPOFOLHA (tflCodEmpresa, tflCodFolha, tflDenominRotina, tflTipoFolha, tflHabilitado) VALUES ('001', '0101', 'Mensal', 1, 1)",
                       "INSERT INTO TIPOFOLHA_RUBRICA (ttrCodEmpresa, ttrCodigoRubrica, ttrTipoFolha) VALUES ('001', 10, '0101')",
                       "INSERT INTO ESO_PROCESSO_ESOCIAL (eprCodEmpresa, eprHabilitado, eprNrProcesso, eprTpProcesso) VALUES ('001', 1, '123', 2)",
                       "INSERT INTO RUBRICA_ESOCIAL_PROCESSOS (rubCodEmpresa, rubCodigoRubrica, rubCodEmpLocal, rubNroFilLocal, rubESTipoProcesso1INSS) VALUES ('001', 10, '001', 1, 0)")
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuCadOpc_001.PerformClick()
        Dim f = Aberta(Of f76RubricaCadastro)()
        ' The tree node of rubric 10 starts with its code and ends with "- Salário base".
        Assert.Contains(Nos(CType(f.TWRub, TreeView).Nodes.Cast(Of TreeNode)()), Function(n) n.Text.StartsWith("10") AndAlso n.Text.EndsWith("- Salário base"))

        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBInclui)
        ' INCLUI opens a separate editor form, whose key fields are open for typing.
        Dim e = Aberta(Of f76RubricaEditaESocial30)()
        Assert.True(e.txCodRub.Enabled AndAlso e.txDenom.Enabled)
        e.txCodRub.Text = "20"
        e.txDenom.Text = "Horas extras"
        e.txNomeRed.Text = "H.Extras"
        e.txTpRef.Text = "H"
        e.cbTpRub.ListIndex = 0
        e.cbNatRub.ListIndex = 1
        ' The branch combo is set only when nothing is selected yet, so a preselected branch is
        ' kept.
        If e.cbFilial.ListIndex < 0 Then e.cbFilial.ListIndex = 0
        e.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
        ' Type index 0 is stored as 'P' and nature index 1 as composition 'I', as the next two
        ' checks show.
        Assert.Equal("Horas extras", TestDb.Valor("SELECT rubDenominacao FROM RUBRICA WHERE rubCodEmpresa = '001' AND rubCodigoRubrica = 20"))
        Assert.Equal("P", TestDb.Valor("SELECT rubTipo FROM RUBRICA WHERE rubCodigoRubrica = 20"))
        Assert.Equal("I", TestDb.Valor("SELECT rubComposicao FROM RUBRICA WHERE rubCodigoRubrica = 20"))

        ' Ajuste de Prioridade of payroll 0101: rubric 10 (a two-digit code) goes to priority 5.
        e.cmdAjustePrior.PerformClick()
        Dim a = Aberta(Of f76RubricaAjustaPrioridade)()
        ' Escolhe comes before cmdPlst, so payroll 0101 is the one whose rubrics fill List1.
        Escolhe("0101")
        a.cmdPlst.PerformClick()
        ' Takes the first list line containing "#10 - "; First throws if rubric 10 is not listed.
        a.List1.ListIndex = Enumerable.Range(0, a.List1.ListCount).First(Function(i) CStr(a.List1.List(i)).Contains("#10 - "))
        a.txPriNova.Text = "5"
        a.cmdAltera.PerformClick()
        ' After cmdAltera, rubric 10 is stored with priority 5.
        Assert.Equal(5, CInt(TestDb.Valor("SELECT rubPrioridade FROM RUBRICA WHERE rubCodigoRubrica = 10")))

        ' EDITA of rubric 10, whose branch 1 has a process row already: INSS process 123 in the
        ' second slot keeps its type 2 from ESO_PROCESSO_ESOCIAL.
        e.CRTBAR1.CR_ClicaBotao(1)                      ' SAI
        ' Closing the editor activates the list again, as on Windows (Mono does not raise it): the
        ' new rubric 20 is in the tree.
        GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {EventArgs.Empty})
        ' Rubric 20, saved above, now appears in the tree.
        Assert.Contains(Nos(CType(f.TWRub, TreeView).Nodes.Cast(Of TreeNode)()), Function(n) n.Text.StartsWith("20") AndAlso n.Text.EndsWith("- Horas extras"))
        ' Node 10 is selected before EDITA, so the editor opens on rubric 10.
        Programa.ClicaNo(CType(f.TWRub, TreeView), "10")
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBEdita)
        e = Aberta(Of f76RubricaEditaESocial30)()
        Assert.Equal("10", e.txCodRub.Text)
        e.txESProcINSS1.Text = "123"
        e.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
        ' Only the process number was typed; type 2 comes from the registered process 123,
        ' replacing the 0 the row was seeded with.
        Assert.Equal(2, CInt(TestDb.Valor("SELECT rubESTipoProcesso1INSS FROM RUBRICA_ESOCIAL_PROCESSOS WHERE rubCodigoRubrica = 10 AND rubNroFilLocal = 1")))
    End Sub

    <Fact>
    Public Sub Cadastros_RubricasFixas_MostraAsDoColaboradorEIncluiUmaPorMatricula()
        Dim linhas = Pessoa.Concat({
            "INSERT INTO RUBRICA (rubCodEmpresa, rubCodigoRubrica, rubDenominacao, rubTipo, rubComposicao) VALUES ('001', 30, 'Vale refeição', 'D', 'F'), ('001', 31, 'Adicional fixo', 'P', 'F')",
            "INSERT INTO RUBRICA_FIXA (rfxCodEmpresa, rfxCodigoRubrica, rfxNroRubSequencial, rfxDtInicioVigencia, rfxCriCodEmpresa, rfxCriNroFilial, rfxCriCodLotacao, rfxCriCodSindicato, rfxCriCodCargo, rfxCriCodPessoa, rfxValor, rfxHabilitado, rfxMatrizAcesso) VALUES ('001', 30, 1, '2024-01-01', '001', 1, '', '', '', 10, 150.00, '1', '010000')",
            "UPDATE MATRICULA_EXTERNA SET mteCodAgrupMatr = '01' WHERE mteCodPessoa = 10",
            "INSERT INTO LOTACAO (lotCodEmpresa, lotCodlotacao, lotDenominacao, lotHabilitado) VALUES ('001', '001', 'Administração', 0)"}).Concat(Operador("INCLUI", "'RUBFIXA', 'LI'")).ToArray()
        ' OPER may read and include fixed rubrics but not alter them: edit is refused, include opens the editor.
        Dim soInclui = Sub(tela As Object)
                           ' abriu records that the editor opened; the handler leaves it at once
                           ' with SAI, so nothing is saved.
                           Dim abriu = False
                           Programa.QuandoAbrir(Of f76RubFixEdita)(Sub(e)
                                                                       abriu = True
                                                                       e.CRTBAR1.CR_ClicaBotao(1) ' SAI
                                                                   End Sub)
                           ' EDITA is refused with a privilege message, while INCLUI below still
                           ' opens the editor.
                           tela.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBEdita)
                           Assert.Contains(Programa.Mensagens, Function(s) s.Contains("OPER não tem privilégio de alteração"))
                           tela.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBInclui)
                           Assert.True(abriu)
                       End Sub
        Dim comoOper = Sub()
                           ' Closes every form and logs in as OPER without calling Entra, so the
                           ' database keeps the rows saved so far.
                           Programa.FechaTudo()
                           EntraComoOperador()
                           Programa.AbreMDIComEmpresa().mnuCadOpc_002.PerformClick()
                       End Sub
        Programa.Entra(linhas)
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuCadOpc_002.PerformClick()
        Dim f = Aberta(Of f77RubricasFixasGuiaNew)()
        EscolhePessoa(f.CRMATR1)
        ' Reads every column of grid row 1, the fixed rubric 30 seeded for person 10.
        Dim textos = Enumerable.Range(0, f.grRubFx.Cols).Select(Function(c) CStr(f.grRubFx.TextMatrix(1, c))).ToList()
        ' Cells are trimmed because the code may be padded in the grid.
        Assert.Contains("30", textos.Select(Function(t) t.Trim()))
        Assert.Contains(textos, Function(t) t.Contains("Vale refeição"))

        ' New fixed rubric 31 by registration: no access pattern yet ("create?" Yes), key form, editor.
        f.txCodRub.Text = "31"
        f.txOrdem.Text = "1"
        f.txeDtIniVig.Text = "01/02/2024"
        Programa.QuandoAbrir(Of f76RubFixChave)(
            Sub(k)
                k.ckCmp(1).Value = 1                    ' by registration
                k.cmdContinua.PerformClick()
            End Sub)
        Programa.QuandoAbrir(Of f76RubFixEdita)(
            Sub(e)
                ' Registration 123 belongs to Ana Souza, person 10.
                e.text1(1).Text = "123"
                e.txNroVzs.Text = "0"
                e.txValor.Text = "80,50"
                e.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
                e.CRTBAR1.CR_ClicaBotao(1)              ' SAI
            End Sub)
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBInclui)
        Assert.Equal(80.5D, CDec(TestDb.Valor("SELECT rfxValor FROM RUBRICA_FIXA WHERE rfxCodigoRubrica = 31 AND rfxCriCodPessoa = 10 AND rfxDtInicioVigencia = '2024-02-01'")))
        ' Rubric 31 gets the access pattern 010001, where the seeded rubric 30 has 010000.
        Assert.Equal("010001", TestDb.Valor("SELECT rfxMatrizAcesso FROM RUBRICA_FIXA WHERE rfxCodigoRubrica = 31"))

        ' Printed for one work unit, with branch 1 in the branch box: only the work unit filters.
        f.cmdImprime.PerformClick()
        Dim r = Aberta(Of f76RelRubFixColabImp)()
        r.txtCodRubFix.Text = "30"
        ' The pick list behind cmdPLst(1) chooses work unit 001.
        Escolhe("001")
        r.cmdPLst(1).PerformClick()
        ' Branch index 0 stays selected in the branch box.
        Assert.Equal(0, r.cbFilial.ListIndex)
        r.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME)
        ' The selection formula filters by rubric, company and work unit, with no branch
        ' condition.
        Assert.Contains("Fórmula de seleção: {RUBRICA_FIXA.rfxCodigoRubrica} = 30 AND {RUBRICA_FIXA.rfxCriCodEmpresa} = '001' AND {PESSOA_FUNC.pfuCodLotacao} = '001'", Relatorio())

        ' Same data, now as OPER; f is reassigned to the form opened by that menu.
        comoOper()
        f = Aberta(Of f77RubricasFixasGuiaNew)()
        f.txCodRub.Text = "30"
        f.txOrdem.Text = "1"
        f.txeDtIniVig.Text = "01/03/2024"
        ' A new validity date is used so the include has a fresh key when the editor opens.
        soInclui(f)

        ' The old screen (module option 37 = 2), whose branch box is disabled, lists them too.
        Programa.Entra(linhas.Concat({"INSERT INTO SIS_OPCAO_MODULO (opmNroModulo, opmNroOpcao, opmDenominacao, opmValor) VALUES (6, 37, 'Estrutura das rubricas fixas', '2')",
            "INSERT INTO RUBRICA_FIXA (rfxCodEmpresa, rfxCodigoRubrica, rfxNroRubSequencial, rfxDtInicioVigencia, rfxCriCodEmpresa, rfxCriNroFilial, rfxCriCodLotacao, rfxCriCodSindicato, rfxCriCodCargo, rfxCriCodPessoa, rfxValor, rfxHabilitado, rfxMatrizAcesso) VALUES ('001', 31, 1, '2024-01-01', '001', 0, '0', '0', '0', 10, 80.50, '1', '010001')"}).ToArray())
        m = Programa.AbreMDIComEmpresa()
        m.mnuCadOpc_002.PerformClick()
        Dim g = Aberta(Of f76RubFixGuia)()
        ' The disabled branch box shows branch 0001.
        Assert.StartsWith("0001 - ", g.cbFilial.Text)
        g.txCodRub.Text = "31"
        g.txOrdem.Text = "1"
        g.txeDtIniVig.Text = "01/01/2024"
        ' cmdBusca loads the tree for rubric 31, order 1 and the 01/01/2024 validity; the person
        ' node reads "Colab: 123 - Ana Souza".
        g.cmdBusca.PerformClick()
        Assert.Contains(Nos(CType(g.TWRFix, TreeView).Nodes.Cast(Of TreeNode)()), Function(n) n.Text = "Colab: 123 - Ana Souza")
        ' Its occurrence, with no discount date, opens for edit, is changed and then deleted.
        Programa.ClicaNo(g.TWRFix, "Ocorr")
        Programa.QuandoAbrir(Of f76RubFixEdita)(
            Sub(e)
                e.txValor.Text = "175,00"
                e.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
                e.CRTBAR1.CR_ClicaBotao(1)              ' SAI
            End Sub)
        g.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBEdita)
        ' The edit runs without any message from the program.
        Assert.Empty(Programa.Mensagens)
        ' "175,00" is read back as 175.
        Assert.Equal(175D, CDec(TestDb.Valor("SELECT rfxValor FROM RUBRICA_FIXA WHERE rfxCodigoRubrica = 31 AND rfxCriCodPessoa = 10")))
        ' The occurrence node is selected again before EXCLUI, which then removes the only row of
        ' rubric 31.
        Programa.ClicaNo(g.TWRFix, "Ocorr")
        g.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBBotaoEXCLUI)
        Assert.Equal(0L, CLng(TestDb.Valor("SELECT COUNT(*) FROM RUBRICA_FIXA WHERE rfxCodigoRubrica = 31")))
        comoOper()
        ' On the old screen OPER meets the same refusal and the same open editor as on the new
        ' one.
        soInclui(Aberta(Of f76RubFixGuia)())
    End Sub

    <Fact>
    Public Sub Cadastros_Grupos_IncluiGrupoEMostraNaGrade()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuCadOpc_004.PerformClick()
        Dim f = Aberta(Of f76Grupos)()
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBInclui)
        Assert.True(f.txCodigo.Enabled AndAlso f.txDenominacao.Enabled)
        f.txCodigo.Text = "7"
        f.txDenominacao.Text = "Proventos fixos"
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
        Assert.Equal("Proventos fixos", TestDb.Valor("SELECT grpDenominacao FROM GRUPO WHERE grpCodEmpresa = '001' AND grpCodGrupo = 7"))
        ' The grid shows the saved group only after CANCELA reloads it.
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbCancela) ' reloads the grid
        ' The saved group is in row 1 of the grid.
        Assert.Contains("Proventos fixos", Enumerable.Range(0, f.Grid1.Cols).Select(Function(c) CStr(f.Grid1.TextMatrix(1, c))))
    End Sub

    <Fact>
    Public Sub Cadastros_FolhasEProcedimentos_IncluiTipoDeFolhaEMostraNaArvore()
        ' By a user who may read and include payroll types but not delete them.
        Programa.Entra(Pessoa.Concat(Operador("FOLHAS", "'CADFOLHA', 'LI'")).Concat({
            "INSERT INTO TIPOFOLHA (tflCodEmpresa, tflCodFolha, tflDenominFolha, tflDenominRotina, tflTipoFolha) VALUES ('001', '0102', 'Processadora', 'Processadora', 0), ('001', '0103', 'Rescisão', 'Rescisão', 3)"}).ToArray())
        EntraComoOperador()
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuCadOpc_006.PerformClick()
        Dim f = Aberta(Of f76FolhasCadastro)()
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBInclui)
        Assert.True(f.txeTpFolha.Enabled AndAlso f.txDenom.Enabled AndAlso f.cbTpFol.Enabled)
        ' The mask's dot is dropped on saving: "01.01" is stored as code 0101.
        f.txeTpFolha.Text = "01.01"
        f.txDenom.Text = "Folha mensal"
        f.cbTpFol.ListIndex = 0
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
        Assert.Equal("Folha mensal", TestDb.Valor("SELECT tflDenominFolha FROM TIPOFOLHA WHERE tflCodEmpresa = '001' AND tflCodFolha = '0101'"))
        ' Type index 0 is stored as tflTipoFolha 1.
        Assert.Equal(1, CInt(TestDb.Valor("SELECT tflTipoFolha FROM TIPOFOLHA WHERE tflCodFolha = '0101'")))
        Assert.Contains(Nos(CType(f.TWFolhas, TreeView).Nodes.Cast(Of TreeNode)()), Function(n) n.Text.Contains("Folha mensal"))

        ' Its links: a situation picked in Vínculos is saved.
        f.cmdVinculo.PerformClick()
        Dim v = Aberta(Of f76FolhasVinculos)()
        v.cbVinculos.ListIndex = 3                      ' Situação
        ' Escolhe sets the hook before cmdPlst opens the list, so situation 05 is chosen.
        Escolhe("05")
        v.cmdPlst.PerformClick()
        ' The link screen is saved by clicking its toolbar's tbSALVA item directly.
        Todos(v.CRTBAR1).OfType(Of ToolStrip)().First().Items("tbSALVA").PerformClick()
        Assert.Equal("05", TestDb.Valor("SELECT tttTipoSituacao FROM TIPOFOLHA_SITUACAO WHERE tttCodEmpresa = '001' AND tttTipoFolha = '0101'"))

        ' Apropria: linking a processing payroll asks for the include privilege.
        Programa.ClicaNo(f.TWFolhas, "01.03")
        f.cmdAprop.PerformClick()
        Dim a = Aberta(Of f76FolhasApropria)()
        Escolhe("0102")
        a.cmdVincula.PerformClick()
        ' OPER has only the include privilege, and the link of 0102 to 0103 is stored.
        Assert.Equal("0102", TestDb.Valor("SELECT tpaCodFolhaAprop FROM TIPOFOLHA_APROPR WHERE tpaCodEmpresa = '001' AND tpaCodFolha = '0103'"))
    End Sub

    <Fact>
    Public Sub Cadastros_TabelasDeFaixas_CriaFaixaImprimeEExcluiATabela()
        ' A 2023 validity of table T01 already exists; the test creates a 2024 one next to it.
        Programa.Entra("INSERT INTO TABELA_FAIXA (tbfCodEmpresa, tbfCodTabela, tbfDtInicVigencia, tbfDtFimVigencia, tbfNroFaixa, tbfValorLimiteSup) VALUES ('001', 'T01', '2023-01-01', '2023-12-31', 1, 900)")
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuCadOpc_007.PerformClick()
        Dim f = Aberta(Of f76TabFaixas)()
        f.optModo(1).PerformClick()                     ' company table (Local)
        f.txCodTab.Text = "T01"
        f.txeDtIni.Text = "01/01/2024"
        f.txedtFim.Text = "31/12/2024"
        f.cmdBusca.PerformClick()                       ' not found: "create?" Yes
        Assert.True(f.txNrofx.Enabled AndAlso f.txlimSup.Enabled)
        f.txDenom.Text = "Tabela de teste"
        f.txNrofx.Text = "1"
        f.txlimSup.Text = "1000,00"
        f.txAgreg.Text = "0"
        f.txDed.Text = "50,00"
        f.cmdOper(4).PerformClick()                     ' Salva
        Assert.Equal("Tabela de teste", TestDb.Valor("SELECT tabDenominacao FROM TABELA_HEADER WHERE tabCodEmpresa = '001' AND tabCodTabela = 'T01'"))
        Assert.Equal(1000D, CDec(TestDb.Valor("SELECT tbfValorLimiteSup FROM TABELA_FAIXA WHERE tbfCodTabela = 'T01' AND tbfNroFaixa = 1 AND tbfDtInicVigencia = '2024-01-01'")))
        Assert.Equal(50D, CDec(TestDb.Valor("SELECT tbfValorDeduzir FROM TABELA_FAIXA WHERE tbfCodTabela = 'T01' AND tbfDtInicVigencia = '2024-01-01'")))

        ' The print screen opened here sends its own request; the checks read the request file it
        ' wrote.
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME)
        Dim imp = Aberta(Of f76TabFaixaImprime)()
        imp.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME)
        Assert.Contains("rrtbfx", Relatorio())
        Assert.Contains("{TABELA_HEADER.tabCodTabela} = 'T01'", Relatorio())

        ' Only the validity on screen (2024) goes; 2023 stays.
        Dim antes = Programa.Mensagens.Count
        ' The deletion dialog is confirmed with its default option.
        Programa.QuandoAbrir(Of f76TabFaixaExclusao)(Sub(d) d.cmdOK.PerformClick())
        f.cmdExcTab.PerformClick()
        ' The deletion produces exactly the one message "Mensagem nº 12.".
        Assert.Equal({"Mensagem nº 12."}, Programa.Mensagens.Skip(antes))
        ' GROUP_CONCAT of the remaining start dates gives only 2023-01-01, so the 2023 validity is
        ' untouched.
        Assert.Equal("2023-01-01", CStr(TestDb.Valor("SELECT GROUP_CONCAT(tbfDtInicVigencia) FROM TABELA_FAIXA WHERE tbfCodTabela = 'T01'")))
        f.txeDtIni.Text = "01/01/2023"
        f.txedtFim.Text = "31/12/2023"
        ' The 2023 validity is loaded onto the screen before the second deletion.
        f.cmdBusca.PerformClick()
        Programa.QuandoAbrir(Of f76TabFaixaExclusao)(
            Sub(d)
                ' With the second option chosen, the deletion also removes the table header, as
                ' the two counts of 0 below show.
                d.optExcl(1).Value = True
                d.cmdOK.PerformClick()
            End Sub)
        f.cmdExcTab.PerformClick()
        Assert.Equal(0L, CLng(TestDb.Valor("SELECT COUNT(*) FROM TABELA_FAIXA WHERE tbfCodTabela = 'T01'")))
        Assert.Equal(0L, CLng(TestDb.Valor("SELECT COUNT(*) FROM TABELA_HEADER WHERE tabCodTabela = 'T01'")))
    End Sub

    <Fact>
    Public Sub Cadastros_Atividades_CadastroGeralIncluiAtividade()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuativ_000.PerformClick()
        Dim f = Aberta(Of F77CadAtivCtrl)()
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBInclui)
        ' With no activities registered, INCLUI proposes code 1.
        Assert.Equal("1", f.TxCodAtividade.Text)
        Assert.True(f.TxDenAtividade.Enabled AndAlso f.cbCodAtivMitadex.Enabled)
        f.TxDenAtividade.Text = "Fechar movimento"
        f.TxDiaPrevistoAtiv.Text = "5"
        f.cbCodAtivMitadex.ListIndex = 0
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
        Assert.Equal("Fechar movimento", TestDb.Valor("SELECT DenAtividade FROM CAD_ATIV_CTRL WHERE CodAtividade = '1'"))
        Assert.Equal("1", CStr(TestDb.Valor("SELECT CodAtivMitadex FROM CAD_ATIV_CTRL WHERE CodAtividade = '1'")))
        ' The new activity is in row 1, column 1 of the grid.
        f.grGrid.Row = 1 : f.grGrid.Col = 1
        Assert.Equal("Fechar movimento", f.grGrid.Text)
    End Sub

    <Fact>
    Public Sub Cadastros_Atividades_ControleDeExecucaoGeraAsDaCompetenciaEMarcaRealizada()
        ' The activity is seeded disabled, with a history line by MARIA from yesterday in the
        ' current month's competence.
        Programa.Entra("INSERT INTO CAD_ATIV_CTRL (CodAtividade, CodAtivMitadex, DenAtividade, DiaPrevistoAtiv, Habilitado) VALUES ('1', '1', 'Fechar movimento', '5', 0)",
                       "INSERT INTO CAD_ATIV_EXEC_LOG (CodEmpresa, Competencia, TipoControle, CodAtividade, DataOperacao, CodUsuario, HoraOperacao, AtivRealizada) VALUES ('001', DATE_FORMAT(CURDATE(), '%Y%m'), 0, '1', CURDATE() - INTERVAL 1 DAY, 'MARIA', '08:00:00', 0)")
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuativ_001.PerformClick()
        Dim f = Aberta(Of F77AtivExecuta)()
        ' The competence as yyyyMM: in August 2024 it gives 202408, the same value
        ' DATE_FORMAT(CURDATE(), '%Y%m') stored above.
        Dim compet = CInt(Format(Today, "yyyyMM"))
        f.cmdOper(1).PerformClick()                     ' Gerar atividades da competência
        ' Exactly one execution row is generated for activity 1 in this competence.
        Assert.Equal(1L, CLng(TestDb.Valor("SELECT COUNT(*) FROM CAD_ATIV_EXEC WHERE CodEmpresa = '001' AND Competencia = " & compet & " AND CodAtividade = '1'")))
        f.grGrid.Row = 1 : f.grGrid.Col = 1
        Assert.Equal("Fechar movimento", f.grGrid.Text)

        Programa.ClicaCelula(f.grGrid, 1, 0)                     ' the activity, then EDITA: done today
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBEdita)
        ' The done box is ticked after EDITA has opened the row for change.
        f.ChkAtivRealizada.Value = 1
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva) ' with a line in the history
        Assert.Equal(1, CInt(TestDb.Valor("SELECT AtivRealizada FROM CAD_ATIV_EXEC WHERE CodAtividade = '1' AND Competencia = " & compet)))
        ' DataRealizacao is set to today.
        Assert.Equal(Today, CDate(TestDb.Valor("SELECT DataRealizacao FROM CAD_ATIV_EXEC WHERE CodAtividade = '1'")))
        ' The new history line with AtivRealizada 1 is recorded for the logged user ADMIN.
        Assert.Equal("ADMIN", TestDb.Valor("SELECT CodUsuario FROM CAD_ATIV_EXEC_LOG WHERE CodAtividade = '1' AND AtivRealizada = 1"))
        ' Row 2, column 2 of the history holds MARIA from the seeded line.
        f.grGrid2.Row = 2 : f.grGrid2.Col = 2                    ' the history shows who did each operation
        Assert.Equal("MARIA", f.grGrid2.Text)
    End Sub

    <Fact>
    Public Sub Cadastros_CalendarioDePagamentos_IncluiGeraFeriadoEImprime()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuCadOpc_010.PerformClick()
        Dim f = Aberta(Of f77CalendHeader)()
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBInclui)
        ' INCLUI enables the code and shows the description box.
        Assert.True(f.txCodGrupo.Enabled AndAlso f.txDenom.Visible)
        f.txCodGrupo.Text = "C1"
        f.txDenom.Text = "Calendário da matriz"
        f.opAbrang(1).PerformClick()                    ' scope: company
        Escolhe("001")
        ' The company pick list fills the company name into txEmpresa.
        f.cmdPList(1).PerformClick()
        Assert.Equal("Empresa Modelo Ltda", f.txEmpresa.Text)
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
        Assert.Equal("001", TestDb.Valor("SELECT CodEmpresa FROM FIN_CALEND_HEADER WHERE CodCalend = 'C1'"))
        ' opAbrang(1) is stored as scope 1 with company 001.
        Assert.Equal(1, CInt(TestDb.Valor("SELECT Abrangencia FROM FIN_CALEND_HEADER WHERE CodCalend = 'C1'")))

        ' Row 1 of the grid is the calendar C1 saved above; it is selected before the detail
        ' opens.
        Programa.ClicaCelula(f.grGrade, 1, 0)
        f.cmdCalendario.PerformClick()
        Dim d = Aberta(Of f77CalendDetalhe)()
        d.SSTab1.Tab = 0
        d.txMes.Text = "3"
        Programa.Tecla(d.txMes, Keys.Enter)             ' the month typed is shown
        ' Data is a dd/MM/yyyy date, so characters 4 and 5 are the month: for 03/03/2024 they give
        ' "03".
        Assert.Equal("03", Mid(d.CRCalendar1.Data, 4, 2))
        d.SSTab1.Tab = 1
        d.txAnoInicial.Text = "2024"
        d.txAnoFinal.Text = "2024"
        ' Sundays are left unmarked, so only the holiday added below is checked.
        d.chkMarcaDomingo.Value = 0
        d.txeDataFeriado.Text = "25/12/2024"
        d.cmdAdd.PerformClick()
        ' The holiday is added to the list before the calendar for 2024 is generated, and
        ' 25/12/2024 is stored with TipoOcorrencia 2.
        d.cmdGeraCalendario.PerformClick()
        Assert.Equal(2, CInt(TestDb.Valor("SELECT TipoOcorrencia FROM FIN_CALEND_DETALHE WHERE CodCalend = 'C1' AND Dia = '2024-12-25'")))

        d.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME)
        Dim imp = Aberta(Of f77CalendImp)()
        imp.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME)
        ' The print request names report rrcldr and filters on calendar C1.
        Assert.Contains("rrcldr", Relatorio())
        Assert.Contains("{FIN_CALEND_DETALHE.CodCalend} = 'C1'", Relatorio())
    End Sub

    '--- Opções, Ajuda, toolbar --------------------------------------------------------------

    <Fact>
    Public Sub Opcoes_GravaValorDaOpcaoERecarrega()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        ' Option 10 starts off in the freshly loaded options.
        Assert.False(F_REM.F_Opcoes.VincEspFolhaUsr)
        Programa.QuandoAbrir(Of CROpcMgr80.FrmCROpcoes)(
            Sub(d)
                ' Finds the row whose first cell is option 10 and writes "1" into its third cell
                ' before confirming.
                Dim r = d.grdOpcoes.Rows.Cast(Of DataGridViewRow)().First(Function(x) CInt(x.Cells(0).Value) = 10)
                r.Cells(2).Value = "1"
                d.cmdOK.PerformClick()
            End Sub)
        m.mnuOpcoes.PerformClick()
        Assert.Equal("1", TestDb.Valor("SELECT opmValor FROM SIS_OPCAO_MODULO WHERE opmNroModulo = 6 AND opmNroOpcao = 10"))
        ' The value saved in SIS_OPCAO_MODULO is also reloaded into F_Opcoes.
        Assert.True(F_REM.F_Opcoes.VincEspFolhaUsr)
    End Sub

    <Fact>
    Public Sub Ajuda_ProcuraAjudaESobreMostraASessao()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuAjuOpc_000.PerformClick()
        Assert.Contains(Programa.Mensagens, Function(s) s.StartsWith("Não há arquivo de ajuda instalado"))
        m.Toolbar_Button6.PerformClick()                ' AJUDA
        ' The help toolbar button adds one more message, two in all.
        Assert.Equal(2, Programa.Mensagens.Count)

        Dim lidos As String() = Nothing
        Programa.QuandoAbrir(Of f77InfoSessao)(
            Sub(d)
                ' The three labels are read inside the handler, while the window is still open.
                lidos = {d.lblUsuario.Caption, d.lblEmpresa.Caption, d.lblFonteDados.Caption}
                d.cmdOK.PerformClick()
            End Sub)
        m.mnuAjuOpc_002.PerformClick()
        Assert.Equal("001 - Empresa Modelo Ltda", lidos(1))
        Assert.Contains("Administrador", lidos(0))
        ' The data source label shows LANTALIA.
        Assert.Equal("LANTALIA", lidos(2))
        ' cmdOK closed the window.
        Assert.False(Application.OpenForms.OfType(Of f77InfoSessao)().Any())
    End Sub

    <Fact>
    Public Sub Toolbar_CalendarioGuardaADataEscolhida_CalculadoraNaoRepete()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        ' The calendar hook returns this date in place of the user's pick, whatever date the
        ' calendar opens on.
        CR77Lib.CRCalendario.EscolhaHook = Function(ini) "15/08/2024"
        m.Toolbar_Button4.PerformClick()                ' CALENDARIO
        ' The chosen date is kept in CR77Lib.I_dArgRet.
        Assert.Equal("15/08/2024", CStr(CR77Lib.I_dArgRet))

        ' A form titled "Calculadora" is shown so the button finds a calculator already open.
        Dim calc As New Form With {.Text = "Calculadora"}
        calc.Show()
        m.Toolbar_Button5.PerformClick()                ' CALC: already running, nothing started
        Assert.Empty(Programa.Mensagens)
        ' The test closes its own window so later tests do not see it.
        calc.Close()
    End Sub

    '--- Rules the tasks rest on ------------------------------------------------------------

    <Fact>
    Public Sub Regra_UsuarioSemPrivilegio_MenuDesligadoEInclusaoRecusada()
        ' Profile CONSULTA has only CADASTRO and GRUPO with 'L', read only.
        Programa.Entra(Operador("CONSULTA", "'GRUPO', 'L'"))
        EntraComoOperador()
        Dim m = Programa.AbreMDIComEmpresa()
        Assert.True(m.mnuCadastros.Enabled)
        Assert.False(m.mnuCadOpc_001.Enabled)           ' no privilege on RUBRICA
        Assert.False(m.Toolbar_Button9.Enabled)         ' nor its toolbar button

        m.mnuCadOpc_004.PerformClick()                  ' GRUPO: read only
        Dim f = Aberta(Of f76Grupos)()
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBInclui)
        Assert.Contains(Programa.Mensagens, Function(s) s.Contains("OPER não tem privilégio de inclusão"))
        ' After the refusal, the edit frame stays disabled.
        Assert.False(f.frEdicao.Enabled)
        f.txCodigo.Text = "8"
        f.txDenominacao.Text = "Sem direito"
        ' The fields are filled even though the frame is disabled, and the save is refused as
        ' well, so GRUPO stays empty.
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva) ' refused as well
        Assert.Equal(0L, CLng(TestDb.Valor("SELECT COUNT(*) FROM GRUPO")))
    End Sub

    <Fact>
    Public Sub Regra_ListaDeEscolha_PreencheOCampoSoQuandoOBotaoSeAplica()
        ' The benefit types 01 and 02 are what the list behind cmdPLst(0) offers.
        Programa.Entra("INSERT INTO TPBNPRPP (cadCodDetAssunto, cadDenominacao) VALUES ('01', 'Aposentadoria'), ('02', 'Pensão')")
        Dim m = Programa.AbreMDIComEmpresa()
        m.Toolbar_Button11.PerformClick()               ' FOLHAS
        Dim f = Aberta(Of f76FolhasCadastro)()
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBInclui)
        f.cbRegPrev.ListIndex = 1                       ' RGPS: no benefit type
        Assert.False(f.cmdPLst(0).Enabled)
        f.cbRegPrev.ListIndex = 3                       ' benefits: the "..." list applies
        Assert.True(f.cmdPLst(0).Enabled)
        CRPLst80.PL.EscolhaHook = Function(pl, t) -1    ' cancelled: nothing changes
        f.cmdPLst(0).PerformClick()
        Assert.Equal("", f.txTipoBenPrev.Text)
        Escolhe("02")
        f.cmdPLst(0).PerformClick()
        ' Choosing 02 fills both the code and its name Pensão.
        Assert.Equal("02", f.txTipoBenPrev.Text)
        Assert.Equal("Pensão", f.lblTipoBenPrev.Caption)
        ' "09.01" is stored as 0901.
        f.txeTpFolha.Text = "09.01"
        f.txDenom.Text = "Benefícios"
        f.cbTpFol.ListIndex = 3
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
        Assert.Equal("02", TestDb.Valor("SELECT tflTipoBenPrev FROM TIPOFOLHA WHERE tflCodFolha = '0901'"))
        ' Regime index 3 is stored as 3, and benefit type 02 is kept with it.
        Assert.Equal(3, CInt(TestDb.Valor("SELECT tflTipoRegPrev FROM TIPOFOLHA WHERE tflCodFolha = '0901'")))
    End Sub

    <Fact>
    Public Sub Regra_BotaoDaBarra_ChegaAoTratadorDaTelaSoQuandoHabilitado()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuativ_000.PerformClick()
        Dim f = Aberta(Of F77CadAtivCtrl)()
        Dim itens = Todos(f.CRTBAR1).OfType(Of ToolStrip)().First().Items
        Assert.False(itens("tbSALVA").Enabled)
        itens("tbSALVA").PerformClick()                 ' disabled: the handler is not reached
        Assert.Empty(Programa.Mensagens)
        itens("tbINCLUI").PerformClick()
        Assert.Equal("1", f.TxCodAtividade.Text)
        f.TxDenAtividade.Text = "Conferir cálculo"
        f.TxDiaPrevistoAtiv.Text = "10"
        ' Changing the combo counts as an edit and turns SALVA on; item 1 is stored as code 4.
        f.cbCodAtivMitadex.ListIndex = 1
        Assert.True(itens("tbSALVA").Enabled)           ' an edit turns SALVA on
        itens("tbSALVA").PerformClick()
        Assert.Equal("4", CStr(TestDb.Valor("SELECT CodAtivMitadex FROM CAD_ATIV_CTRL WHERE CodAtividade = '1'")))
        ' SAI is clicked as a toolbar item; after DoEvents the form is no longer open.
        itens("tbSAI").PerformClick()
        Application.DoEvents()
        Assert.False(Application.OpenForms.OfType(Of F77CadAtivCtrl)().Any())
    End Sub

End Class
