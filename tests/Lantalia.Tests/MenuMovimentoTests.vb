Option Strict Off
Option Explicit On

Imports CR77LibLogin

''' <summary>
''' Pagamentos › Seleção de Folha and Pagamentos › Movimento, through the main window's menus.
''' </summary>
Public Class MenuMovimentoTests
    Implements IDisposable

    ''' <summary>
    ''' Seeds the payroll type 0101 that every scenario needs. Dados puts it first in its list, and
    ''' the first Seleção de Folha test seeds it alone so that no PARAMCALC period exists until the
    ''' editor creates one.
    ''' </summary>
    Private Const TpFolha As String = "INSERT INTO TIPOFOLHA (tflCodEmpresa, tflCodFolha, tflDenominFolha, tflDenominRotina, tflHabilitado, tflTipoFolha) VALUES ('001', '0101', 'Folha Mensal', 'Folha Mensal', 0, 1)"

    ''' <summary>
    ''' Payroll 01.01 (type 1) of 03/2024, the one ADMIN selected last (reserva "1" = closed);
    ''' employees Ana (150) and Bruno (151), active; rubrics 101 and 102.
    ''' </summary>
    Private Shared Function Dados(Optional reserva As String = "0") As String()
        ' The statements build the whole scenario. reserva is spliced unquoted-checked straight
        ' into pclReserva, so it must be a bare value such as "0" or "1". The
        ' SIS_PARAMCALC_USUARIO row is the only statement naming that table, which lets
        ' SemFolhaSelecionada drop it with a Contains filter and start with no payroll selected.
        Return {
            TpFolha,
            "INSERT INTO TIPO_PESSOA (tppCodTipoPessoa, tppDenominacao, tppCodAgrupMatr, tppPesFisCadastro, tppTipoFisJur) VALUES ('01', 'Empregado', '01', 1, 0)",
            "INSERT INTO TIPOFOLHA_TIPOPESSOA (ttpCodEmpresa, ttpTipoFolha, ttpTipoPessoa) VALUES ('001', '0101', '01')",
            "INSERT INTO PARAMCALC (pclCodEmpresa, pclCodFolha, pclDataCompetencia, pclDtInicVigencia, pclDtFimVigencia, pclCaracFolha, pclDataPagto, pclValidFolha, pclReserva) VALUES ('001', '0101', 202403, '2024-03-01', '2024-03-31', 0, '2024-04-05', 0, '" & reserva & "')",
            "INSERT INTO SIS_PARAMCALC_USUARIO (pcuCodUsuario, pcuCodEmpresa, pcuCodFolha, pcuDataCompetencia, pcuDtInicVigencia, pcuCaracFolha, pcuTipoFolhaApr) VALUES ('ADMIN', '001', '0101', 202403, '2024-03-01', 0, '0101')",
            "INSERT INTO PESSOA_PESS (pesCodPessoa, pesNomeExtenso, pesNomeReduzido, pesTipoPessoa, pesNroFilial, pesMatrExterna) VALUES (1001, 'Ana Souza', 'Ana', '01', 1, 150), (1002, 'Bruno Lima', 'Bruno', '01', 1, 151)",
            "INSERT INTO MATRICULA_EXTERNA (mteCodEmpresa, mteNroFilial, mteCodAgrupMatr, mteCandidato, mteCodPessoa, mteNomeExtenso, mteNroMatrExterno, mteUltSituacao) VALUES ('001', 1, '01', 0, 1001, 'Ana Souza', 150, '01'), ('001', 1, '01', 0, 1002, 'Bruno Lima', 151, '01')",
            "INSERT INTO RUBRICA (rubCodEmpresa, rubCodigoRubrica, rubDenominacao, rubHabilitada, rubTipo) VALUES ('001', 101, 'Horas Extras', 0, 'P'), ('001', 102, 'Adicional Noturno', 0, 'P')"}
    End Function

    ''' <summary>
    ''' Counts MOVIMENTO rows. onde is concatenated raw into the WHERE clause, so callers write
    ''' literal SQL with their own quoting. The default "1 = 1" counts the whole table, which the
    ''' tests use to prove that a delete or a refusal left nothing behind.
    ''' </summary>
    Private Shared Function Movimentos(Optional onde As String = "1 = 1") As Long
        Return CLng(TestDb.Valor("SELECT COUNT(*) FROM MOVIMENTO WHERE " & onde))
    End Function

    ''' <summary>
    ''' Folders created by Arquivo, kept so that Dispose can delete them after each test.
    ''' </summary>
    Private ReadOnly mPastas As New List(Of String)

    ''' <summary>Writes a text file named nome in a fresh folder (removed after the test); its path.</summary>
    Private Function Arquivo(nome As String, ParamArray linhas() As String) As String
        ' A GUID in "N" format gives 32 hex digits without hyphens, so each call gets its own
        ' folder. Two files with the same name, or two files in one test as in DesfazImportacao,
        ' never collide.
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "tmov-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        ' The folder is registered before the file is written, so Dispose removes it even if the
        ' write throws.
        mPastas.Add(dir)
        Dim caminho = IO.Path.Combine(dir, nome)
        ' WriteAllLines ends each line with a newline. The importer tests rely on one record per
        ' line.
        IO.File.WriteAllLines(caminho, linhas)
        Return caminho
    End Function

    ''' <summary>
    ''' xUnit builds a new instance for each Fact and disposes it afterwards. Because the hooks and
    ''' CustomID are shared state, they are reset here so that one test's dialog, summary or report
    ''' stub never leaks into the next.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CRPLst80.PL.EscolhaHook = Nothing
        VBLibrary.VB6CommonDialog.FileDialogHook = Nothing
        CRResMgr80.CRGerenciadorResumos.ExibeHook = Nothing
        ' Autonomo_SoParaCST0200 sets this to enable the self-employed menu. Clearing it keeps
        ' that menu hidden for the other tests.
        HSIS.CustomID = ""
        ' The delete is recursive and removes the folder together with its file. It runs before
        ' FechaTudo closes the forms.
        For Each d In mPastas
            IO.Directory.Delete(d, True)
        Next
        Programa.FechaTudo()
    End Sub

    ''' <summary>
    ''' Returns the first open form of type T, or Nothing when none is open. The refusal tests
    ''' assert Null on it to prove that a menu opened nothing.
    ''' </summary>
    Private Shared Function Aberto(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function





    ''' <summary>
    ''' Joins every recorded program message with " | ". It is passed as the failure text so that a
    ''' broken assertion shows what the program reported.
    ''' </summary>
    Private Shared Function Msgs() As String
        Return String.Join(" | ", Programa.Mensagens)
    End Function

    <Fact>
    Public Sub SelecaoDeFolha_IncluiPeloEditorESeleciona()
        ' Only TpFolha is seeded, so no period exists yet and the user has no selection. The combo
        ' still lists the payroll as code and denomination.
        Programa.Entra(TpFolha)
        Dim m = AbreMDIComEmpresa()
        m.mnuPagOpc_000.PerformClick()
        Dim c = Aberto(Of f76SelFolhaCadastro)()
        Assert.NotNull(c)
        Assert.Equal("0101 - Folha Mensal", c.cbFolhas.Text)
        c.txeCompetAtual.Text = "202403"

        ' The payroll code is given to Escolhe before the editor's cmdPlist(0) list button is
        ' clicked inside the callback below.
        Escolhe("0101")
        ' The callback is registered before the Inclui click on the cadastro toolbar further down.
        ' Registering it after that click would come too late for the editor.
        Programa.QuandoAbrir(Of f76SelFolhaEditaESocial30)(
            Sub(e)
                e.txeCompet.Text = "202403"
                e.cmdPlist(0).PerformClick()
                ' Dates are typed as dd/MM/yyyy. The check below expects them stored as ISO:
                ' 05/04/2024 becomes '2024-04-05'.
                e.txeDtIniVig.Text = "01/03/2024"
                e.txeDtFimVig.Text = "31/03/2024"
                e.txeDtPag.Text = "05/04/2024"
                e.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
                e.cmdSetaParam.PerformClick()
                ' Toolbar button 1 is passed by index rather than by a crEnumTBBotoes member.
                e.CRTBAR1.CR_ClicaBotao(1)
            End Sub)
        c.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBInclui)

        ' Exactly one PARAMCALC row must exist for company 001, payroll 0101 and competence
        ' 202403, carrying both the start date and the payment date typed in the editor.
        Assert.Equal(1L, CLng(TestDb.Valor("SELECT COUNT(*) FROM PARAMCALC WHERE pclCodEmpresa = '001' AND pclCodFolha = '0101' AND pclDataCompetencia = 202403 AND pclDtInicVigencia = '2024-03-01' AND pclDataPagto = '2024-04-05'")))
        Assert.True(F_REM.F_fFolhaSelec, Msgs())
        Assert.Equal("0101", CR77Lib.PC_sTpFolha)
        Assert.Equal(202403, CInt(CR77Lib.PC_lCompetencia))
        ' The status bar reformats the selection. Code 0101 shows as "01.01" and competence 202403
        ' as "2024/03". Panel 6 reads "Aberta" because the new period was saved with an open
        ' status.
        Assert.Equal("01.01", m.stBar_Panel3.Text)
        Assert.Equal("Folha Mensal", m.stBar_Panel4.Text)
        Assert.Equal("2024/03", m.stBar_Panel5.Text)
        Assert.Equal("Aberta", m.stBar_Panel6.Text)
        ' The selection is persisted per user, so ADMIN's row now points at 0101.
        Assert.Equal("0101", TestDb.Valor("SELECT pcuCodFolha FROM SIS_PARAMCALC_USUARIO WHERE pcuCodUsuario = 'ADMIN'"))
        ' The tree of the payroll shows the new period, marked as the one selected.
        Assert.Equal(2, c.TWFolhas.Nodes.Count)
        ' Nodes is indexed from 1 here. With Count equal to 2, Item(2) is the last node, the
        ' period just created.
        Dim no = c.TWFolhas.Nodes.Item(2)
        Assert.StartsWith("2024/03 - 01/03/2024 - 31/03/2024 - Normal", no.Text)
        Assert.Equal(17, CInt(no.Image))
    End Sub

    <Fact>
    Public Sub Importacao_ArquivoDeMovimentoGravaLancamentos()
        Programa.Entra(Dados())
        Dim m = AbreMDIComEmpresa()
        m.mnuMovOpc_000.PerformClick()
        Dim f = Aberto(Of f76MovImportacao)()
        Assert.NotNull(f)
        ' Each record is semicolon-separated. Matrícula 150, company 001, filial 1, group 01,
        ' payroll 0101, competence 202403, rubric 101 and date come first, then two empty fields,
        ' then the reference (10) and the value (250,50), as the assertions below confirm.
        Dim arq = Arquivo("movmar.txt",
                          "150;001;1;01;0101;202403;101;15/03/2024;;;10;250,50",
                          "151;001;1;01;0101;202403;102;15/03/2024;;;0;80")
        ' The file dialog is bypassed. The hook ignores its argument and returns the path just
        ' written.
        VBLibrary.VB6CommonDialog.FileDialogHook = Function(d) arq
        Dim resumo = ""
        ' The summary is not shown. The hook reads the text of the file path it receives into
        ' resumo for the regex check.
        CRResMgr80.CRGerenciadorResumos.ExibeHook = Sub(g, a) resumo = IO.File.ReadAllText(a)
        ' With chkSepVirgula set to 1, the decimal comma is honoured: "250,50" is stored as 250.5.
        f.chkSepVirgula.Value = 1
        f.cmdAbre.PerformClick()
        ' The process id is taken from the file name without its extension: movmar.txt gives
        ' "movmar".
        Assert.Equal("movmar", f.txIdProc.Text)
        f.cmdProcessa.PerformClick()

        ' One or more spaces, then 2, then a word boundary. A count such as 20 does not match.
        Assert.Matches("Importados: +2\b", resumo)
        ' Both rows are stamped with the process id and with the payroll, competence and vigência
        ' start of the selected period ('2024-03-01'), not values from the file alone.
        Assert.Equal(2L, Movimentos("movIdentProces = 'movmar' AND movTipoFolhaSecund = '0101' AND movDataCompetencia = 202403 AND movDtInicVigencial = '2024-03-01'"))
        Assert.Equal(250.5D, CDec(TestDb.Valor("SELECT movValor FROM MOVIMENTO WHERE movCodPessoa = 1001 AND movCodRubrica = 101 AND movNroMatrExterno = 150")))
        Assert.Equal(10D, CDec(TestDb.Valor("SELECT movReferencia FROM MOVIMENTO WHERE movCodPessoa = 1001")))
        ' Bruno's line has reference 0 and value 80 with no decimals.
        Assert.Equal(80D, CDec(TestDb.Valor("SELECT movValor FROM MOVIMENTO WHERE movCodPessoa = 1002 AND movCodRubrica = 102")))
    End Sub

    <Fact>
    Public Sub Universal_MesmaRubricaParaVariosColaboradores()
        Programa.Entra(Dados())
        Dim m = AbreMDIComEmpresa()
        m.mnuMovOpc_001.PerformClick()
        Dim f = Aberto(Of f76MovUniversal)()
        Assert.NotNull(f)
        ' The person-type combo defaults to the only type linked to payroll 0101 through
        ' TIPOFOLHA_TIPOPESSOA.
        Assert.Equal("01-Empregado", f.cbTpPess.Text)
        ' Pairs of matrícula and value. "120,5" uses a decimal comma and must be stored as 120.5.
        For Each l In {({"150", "100"}), ({"151", "120,5"})}
            ' Every pass fills all four fields before Grava, so the second entry does not depend
            ' on what the form keeps after saving.
            f.txeDtLanc.Text = "15/03/2024"
            f.txMatric.Text = l(0)
            f.txCodRub.Text = "101"
            f.txVal.Text = l(1)
            f.cmdGrava.PerformClick()
        Next
        ' The date 15/03/2024 is stored as '2024-03-15'. Payroll and competence come from ADMIN's
        ' selected period.
        Assert.Equal(2L, Movimentos("movCodRubrica = 101 AND movTipoFolhaSecund = '0101' AND movDataCompetencia = 202403 AND movDtLancamento = '2024-03-15'"))
        Assert.Equal(120.5D, CDec(TestDb.Valor("SELECT movValor FROM MOVIMENTO WHERE movCodPessoa = 1002 AND movNroMatrExterno = 151")))
    End Sub

    <Fact>
    Public Sub Seletivo_LancaEExcluiLancamentoDeUmColaborador()
        Programa.Entra(Dados())
        Dim m = AbreMDIComEmpresa()
        m.mnuMovOpc_002.PerformClick()
        Dim f = Aberto(Of f76MovSeletivo)()
        Assert.NotNull(f)
        ' The employee is picked through the matrícula control with 150, which is Ana, pessoa
        ' 1001.
        EscolheMatricula(f.CRMATR1, "150")
        f.txeDtLanc.Text = "15/03/2024"
        f.txCodRub.Text = "102"
        f.txRef.Text = "2"
        f.txVal.Text = "75"
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
        ' Assert.True with Msgs is used so that a failed save shows the program's messages.
        Assert.True(1L = Movimentos("movCodPessoa = 1001 AND movCodRubrica = 102 AND movValor = 75 AND movReferencia = 2"), Msgs())
        ' Row 1, column 1 of the grid holds the rubric of the first saved entry.
        Assert.Equal("102", f.grLanc.TextMatrix(1, 1))

        ' The entry's cell is clicked first so that Exclui acts on that row.
        ClicaCelula(f.grLanc, 1, 1)
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBBotaoEXCLUI) ' confirmed
        ' The deleted entry was the only MOVIMENTO row, so a count over the whole table must be
        ' zero.
        Assert.Equal(0L, Movimentos())
        Assert.Equal("", f.grLanc.TextMatrix(1, 1))
    End Sub

    <Fact>
    Public Sub PorLote_AbreLoteELancaNele()
        Programa.Entra(Dados())
        Dim m = AbreMDIComEmpresa()
        m.mnuMovOpc_003.PerformClick()
        Dim f = Aberto(Of f76MovLoteAbertura)()
        Assert.NotNull(f)
        ' A new batch must be opened before its header fields are filled and saved.
        f.cmdIncLote.PerformClick()
        f.txCodLote.Text = "L01"
        f.txDenomLote.Text = "Horas de março"
        ' A declared quantity of 2 and a total of 300. The two entries below add up to 100 + 200 =
        ' 300.
        f.txQtdeLancamento.Text = "2"
        f.txTotalLote.Text = "300"
        f.cmdSalva.PerformClick()
        Assert.True(1L = CLng(TestDb.Valor("SELECT COUNT(*) FROM MOVIM_LOTE WHERE mvlCodLote = 'L01' AND mvlTipoFolhaSecund = '0101' AND mvlDataCompetencia = 202403 AND mvlQtdeLancamento = 2 AND mvlTotalLote = 300")), Msgs())
        For Each l In {({"150", "100"}), ({"151", "200"})}
            f.txeDtLanc.Text = "15/03/2024"
            f.txMatric.Text = l(0)
            f.txCodRub.Text = "101"
            f.txVal.Text = l(1)
            f.cmdGrava.PerformClick()
        Next
        ' Entries typed while a batch is open take its code L01 as movIdentProces.
        Assert.True(2L = Movimentos("movIdentProces = 'L01' AND movCodRubrica = 101"), Msgs())
        Assert.Equal(300D, CDec(TestDb.Valor("SELECT SUM(movValor) FROM MOVIMENTO WHERE movIdentProces = 'L01'")))

        ' A quantity shown with its thousands separator is stored whole.
        f.cmdEncLote.PerformClick()
        ' L01 is closed with cmdEncLote before L02 is opened.
        f.cmdIncLote.PerformClick()
        f.txCodLote.Text = "L02"
        f.txDenomLote.Text = "Horas de abril"
        ' "1.234" uses a dot as thousands separator and must be saved as 1234, not 1.234.
        f.txQtdeLancamento.Text = "1.234"
        f.txTotalLote.Text = "300"
        f.cmdSalva.PerformClick()
        Assert.True(1234 = CInt(TestDb.Valor("SELECT mvlQtdeLancamento FROM MOVIM_LOTE WHERE mvlCodLote = 'L02'")), Msgs())
    End Sub

    <Fact>
    Public Sub Planilha_ImprimePlanilhaDosTiposEscolhidos()
        Programa.Entra(Dados())
        Dim m = AbreMDIComEmpresa()
        m.mnuMovOpc_004.PerformClick()
        Dim f = Aberto(Of f76MovPlanilhaLancam)()
        Assert.NotNull(f)
        ' Snapshot of the last report file. A different path after printing proves that a new
        ' request was written.
        Dim antes = CRRelMgr80.CRGerenciadorRelatorios.UltimoArquivo
        ' Selects the first listed person type, 01.
        f.lstTpPes.Selected(0) = True
        f.cbFilial.ListIndex = 0                        ' 0001 - Matriz
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME)
        Dim arq = CRRelMgr80.CRGerenciadorRelatorios.UltimoArquivo
        Assert.True(arq <> antes, Msgs())
        Dim req = IO.File.ReadAllText(arq)
        ' The request must name the report rrpllc and filter filial 1. On failure the whole
        ' request text is shown.
        Assert.True(req.Contains("rrpllc") AndAlso req.Contains("{MATRICULA_EXTERNA.mteNroFilial} = 1"), req)
        Assert.Contains("{MATRICULA_EXTERNA.mteNroFilial} = 1", req)
        ' The chosen types appear as a list in the selection formula. Here there is one: ['01'].
        Assert.Contains("{PESSOA_PESS.pesTipoPessoa} in ['01']", req)
    End Sub

    <Fact>
    Public Sub Autonomo_SoParaCST0200_IncluiFolhaDeAutonomos()
        ' Self-employed workers (type 05) Caio (500) and Dora (501), with entries on rubrics 201 and 202.
        Programa.Entra(Dados().Concat({
            "INSERT INTO TIPOFOLHA (tflCodEmpresa, tflCodFolha, tflDenominFolha, tflDenominRotina, tflHabilitado, tflTipoFolha, tflIdFolha4) VALUES ('001', '0901', 'Autônomos', 'Autônomos', 0, 1, 1)",
            "INSERT INTO TIPO_PESSOA (tppCodTipoPessoa, tppDenominacao, tppCodAgrupMatr, tppPesFisCadastro, tppTipoFisJur) VALUES ('05', 'Autônomo', '05', 1, 0)",
            "INSERT INTO TIPOFOLHA_TIPOPESSOA (ttpCodEmpresa, ttpTipoFolha, ttpTipoPessoa) VALUES ('001', '0101', '05')",
            "INSERT INTO PESSOA_PESS (pesCodPessoa, pesNomeExtenso, pesNomeReduzido, pesTipoPessoa, pesNroFilial, pesMatrExterna) VALUES (2001, 'Caio Rocha', 'Caio', '05', 1, 500), (2002, 'Dora Melo', 'Dora', '05', 1, 501)",
            "INSERT INTO PESSOA_FUNC (pfuCodPessoa) VALUES (2001), (2002)",
            "INSERT INTO MATRICULA_EXTERNA (mteCodEmpresa, mteNroFilial, mteCodAgrupMatr, mteCandidato, mteCodPessoa, mteNomeExtenso, mteNroMatrExterno, mteUltSituacao) VALUES ('001', 1, '05', 0, 2001, 'Caio Rocha', 500, '01'), ('001', 1, '05', 0, 2002, 'Dora Melo', 501, '01')",
            "INSERT INTO RUBRICA (rubCodEmpresa, rubCodigoRubrica, rubDenominacao, rubHabilitada, rubTipo) VALUES ('001', 201, 'Serviços', 0, 'P'), ('001', 202, 'Deslocamento', 0, 'P')",
            "INSERT INTO MOVIMENTO (movCodEmpresa, movCodPessoa, movNroMatrExterno, movCodRubrica, movDataCompetencia, movDtInicVigencial, movTipoFolhaSecund, movDtLancamento, movCodLotacao, movReferencia, movValor) VALUES " &
            "('001', 2001, 500, 201, 202403, '2024-03-01', '0901', '2024-03-10', 'XXXXXXXXXXXXXXXXX', 0, 800), ('001', 2002, 501, 201, 202403, '2024-03-01', '0901', '2024-03-10', 'XXXXXXXXXXXXXXXXX', 0, 900), ('001', 2002, 501, 202, 202403, '2024-03-01', '0901', '2024-03-10', 'XXXXXXXXXXXXXXXXX', 0, 50)"}).ToArray())
        ' Without CustomID the self-employed menu is not available.
        Dim m = AbreMDIComEmpresa()
        Assert.False(m.mnuMovOpc_005.Available)
        ' Forms are closed before the main window is reopened with the custom id set.
        Programa.FechaTudo()

        HSIS.CustomID = "CST0200"
        m = AbreMDIComEmpresa()
        Assert.True(m.mnuMovOpc_005.Available)
        m.mnuMovOpc_005.PerformClick()
        Dim f = Aberto(Of f76MovAutonomos)()
        Assert.NotNull(f)
        ' Starts a new self-employed period. Competence and payroll must be set before the dates.
        f.cmdIncluir.PerformClick()
        f.txeCompet.Focus()
        f.txeCompet.Text = "202403"
        ' The code 0901 is given to Escolhe before cmdPlst(3) is clicked. The check below expects
        ' it in txeTpFol, trimmed.
        Escolhe("0901")
        f.cmdPlst(3).PerformClick()
        Assert.Equal("0901", f.txeTpFol.Text.Trim())
        f.txeDtIniVig.Focus()
        f.txeDtIniVig.Text = "01/03/2024"
        f.txeDtFimVig.Text = "31/03/2024"
        f.txeDtPag.Text = "05/04/2024"
        f.cmdSalvar.PerformClick()
        ' The saved period must carry both vigência dates typed into the form.
        Assert.True(1L = CLng(TestDb.Valor("SELECT COUNT(*) FROM PARAMCALC WHERE pclCodFolha = '0901' AND pclDataCompetencia = 202403 AND pclDtInicVigencia = '2024-03-01' AND pclDtFimVigencia = '2024-03-31'")), Msgs())

        ' Person type 05, then each worker: the grid lists the saved entries; one is chosen, edited and deleted.
        f.cbTpPess.ListIndex = 1
        ' Caio (500) is picked through cmdPlst(4). His only seeded entry is rubric 201, value 800.
        Escolhe("500")
        f.cmdPlst(4).PerformClick()
        ' No message may contain "Erro" after the grid loads.
        Assert.False(Programa.Mensagens.Any(Function(s) s.Contains("Erro")), Msgs())
        Assert.Equal("201", f.grLanc.TextMatrix(1, 1))
        Escolhe("501")
        f.cmdPlst(4).PerformClick()
        ' Dora (501) has rubrics 201 and 202. Row 3 is empty, so exactly two entries are listed.
        Assert.Equal({"201", "202", ""}, {f.grLanc.TextMatrix(1, 1), f.grLanc.TextMatrix(2, 1), f.grLanc.TextMatrix(3, 1)})
        ' Row 2 is Dora's rubric 202 entry. Edita then loads it into txCodRub.
        Programa.ClicaCelula(f.grLanc, 2, 3)
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBEdita)
        Assert.Equal("202", f.txCodRub.Text)
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBBotaoEXCLUI)
        ' The three seeded 0901 rows minus the deleted one leave 2 (Caio's 800 and Dora's 900).
        Assert.Equal(2L, Movimentos("movTipoFolhaSecund = '0901'"))
        Assert.Equal(0L, Movimentos("movCodRubrica = 202"))
        Assert.False(Programa.Mensagens.Any(Function(s) s.Contains("Erro")), Msgs())
    End Sub

    ''' <summary>A line of the CEF/PIS return file: PIS at 28, name at 60, benefit in cents from 144.</summary>
    Private Shared Function LinhaPis(pis As String, nome As String, centavos As String) As String
        ' A 143-character blank line. Field positions are 1-based.
        Dim c = New String(" "c, 143).ToCharArray()
        ' Each tuple is a 1-based starting column and the text to place there. The PIS at column
        ' 28 fills indexes 27 to 37.
        For Each campo In {(1, "1"), (13, "12345678000195"), (28, pis), (60, nome), (123, "1"), (124, "1")}
            ' Copies the text into the buffer at column minus one, overwriting blanks.
            campo.Item2.CopyTo(0, c, campo.Item1 - 1, campo.Item2.Length)
        Next
        ' The cents are appended at index 143, which is column 144. "000000015000" is read as
        ' 150.00 and "000000012345" as 123.45, as the assertions below show.
        Return New String(c) & centavos
    End Function

    <Fact>
    Public Sub ConvenioCefPis_DoisEncontradosUmListado()
        ' Ana's PIS is stored with punctuation while the file carries only digits. The test
        ' expects her to be matched anyway.
        Programa.Entra(Dados().Concat({
            "INSERT INTO PESSOA_FISICA (pfiCodPessoa, pfiPISNumeroDigito) VALUES (1001, '123.45678.90-1'), (1002, '10987654321')"}).ToArray())
        Dim m = AbreMDIComEmpresa()
        m.mnuMovOpc_006.PerformClick()
        Dim f = Aberto(Of f76MovPisImporta)()
        Assert.NotNull(f)
        ' Header and trailer lines surround three detail lines. Only the two known PIS numbers
        ' become entries.
        f.txArqPis.Text = Arquivo("pis.ret",
                                  "0HEADER",
                                  LinhaPis("12345678901", "ANA SOUZA", "000000015000"),
                                  LinhaPis("55555555555", "DESCONHECIDO", "000000009900"),
                                  LinhaPis("10987654321", "BRUNO LIMA", "000000012345"),
                                  "9TRAILER")
        f.txCodRub.Text = "102"
        f.txIdProc.Text = "PIS0324"
        f.cmdImporta.PerformClick()
        Assert.Equal(2L, Movimentos("movIdentProces = 'PIS0324' AND movCodRubrica = 102"))
        Assert.Equal(150D, CDec(TestDb.Valor("SELECT movValor FROM MOVIMENTO WHERE movCodPessoa = 1001")))
        Assert.Equal(123.45D, CDec(TestDb.Valor("SELECT movValor FROM MOVIMENTO WHERE movCodPessoa = 1002")))
        ' The unknown PIS is listed once, with its number and name.
        Assert.Equal(1, f.lstNaoEncontrados.ListCount)
        Assert.StartsWith("55555555555 - DESCONHECIDO", f.lstNaoEncontrados.List(0))
    End Sub

    <Fact>
    Public Sub FolhaFechada_RecusaMovimento()
        ' Passing "1" seeds the period as closed.
        Programa.Entra(Dados("1"))
        Dim m = AbreMDIComEmpresa()
        Assert.Equal("Encerrada", m.stBar_Panel6.Text)
        m.mnuMovOpc_000.PerformClick()                  ' Importação
        m.mnuMovOpc_006.PerformClick()                  ' Convênio CEF/PIS
        ' Importação and Convênio each emit a message containing "462" and open no form.
        Assert.Equal(2, Programa.Mensagens.Where(Function(s) s.Contains("462")).Count())
        Assert.Null(Aberto(Of f76MovImportacao)())
        Assert.Null(Aberto(Of f76MovPisImporta)())
        m.mnuMovOpc_001.PerformClick()                  ' Universal: Grava disabled
        ' Universal still opens, but with Grava disabled.
        Assert.False(Aberto(Of f76MovUniversal)().cmdGrava.Enabled)
        m.mnuMovOpc_003.PerformClick()                  ' Lote: no batch opened
        Aberto(Of f76MovLoteAbertura)().cmdIncLote.PerformClick()
        ' Trying to open a batch adds a third "462" message.
        Assert.Equal(3, Programa.Mensagens.Where(Function(s) s.Contains("462")).Count())
        Programa.FechaTudo()

        ' Closed while the entry screen was open: the entry itself is refused.
        Programa.Entra(Dados())
        m = AbreMDIComEmpresa()
        m.mnuMovOpc_001.PerformClick()
        Dim f = Aberto(Of f76MovUniversal)()
        ' The period is closed directly in the database after the form has opened. The form's
        ' initial state therefore still allows the entry, and the refusal must come at save time.
        HSIS.BDConexao.Execute("UPDATE PARAMCALC SET pclReserva = '1'")
        f.txeDtLanc.Text = "15/03/2024"
        f.txMatric.Text = "150"
        f.txCodRub.Text = "101"
        f.txVal.Text = "100"
        f.cmdGrava.PerformClick()
        Assert.Equal(0L, Movimentos())
        Assert.Contains(Programa.Mensagens, Function(s) s.Contains("Folha encerrada"))
    End Sub

    <Fact>
    Public Sub DesfazImportacao_RemoveSoOsLancamentosDaImportacao()
        ' Batch L01 has one existing entry. Its process id must not be offered for undo and must
        ' survive.
        Programa.Entra(Dados().Concat({
            "INSERT INTO MOVIM_LOTE (mvlCodEmpresa, mvlCodLote, mvlDataCompetencia, mvlDenomLote, mvlDtInicVigencia, mvlTipoFolhaSecund) VALUES ('001', 'L01', 202403, 'Lote', '2024-03-01', '0101')",
            "INSERT INTO MOVIMENTO (movCodEmpresa, movCodPessoa, movCodRubrica, movDataCompetencia, movDtInicVigencial, movDtLancamento, movIdentProces, movTipoFolhaSecund, movValor) VALUES ('001', 1001, 102, 202403, '2024-03-01', '2024-03-10', 'L01', '0101', 10)"}).ToArray())
        Dim m = AbreMDIComEmpresa()
        m.mnuMovOpc_000.PerformClick()
        Dim f = Aberto(Of f76MovImportacao)()
        ' The summary hook does nothing, so each import runs without reading a summary.
        CRResMgr80.CRGerenciadorResumos.ExibeHook = Sub(g, a) Return
        f.chkSepVirgula.Value = 1
        ' movA has two records and movB one. Each file sits in its own folder.
        For Each arq In {Arquivo("movA.txt", "150;001;1;01;0101;202403;101;15/03/2024;;;0;100", "151;001;1;01;0101;202403;101;15/03/2024;;;0;200"),
                         Arquivo("movB.txt", "150;001;1;01;0101;202403;102;16/03/2024;;;0;50")}
            ' The hook is rebound for each file before cmdAbre, so each pass opens its own file.
            VBLibrary.VB6CommonDialog.FileDialogHook = Function(d) arq
            f.cmdAbre.PerformClick()
            f.cmdProcessa.PerformClick()
        Next
        ' One seeded row plus 2 plus 1 gives 4.
        Assert.Equal(4L, Movimentos())

        Dim ids As String = ""
        Programa.QuandoAbrir(Of f76MovDesfaz)(
            Sub(d)
                ' Collects every entry offered in the undo list, then undoes the first one, movA.
                ids = String.Join(",", Enumerable.Range(0, d.cbIdMov.ListCount).Select(Function(i) d.cbIdMov.List(i)))
                d.cbIdMov.ListIndex = 0
                d.cmdProcessa.PerformClick()
            End Sub)
        f.cmdDesfaz.PerformClick()
        ' Only the import ids appear, in that order. L01 is not offered.
        Assert.Equal("movA,movB", ids)
        Assert.Equal(0L, Movimentos("movIdentProces = 'movA'"))
        Assert.Equal(1L, Movimentos("movIdentProces = 'movB'"))
        Assert.Equal(1L, Movimentos("movIdentProces = 'L01'"))
    End Sub

    <Fact>
    Public Sub SemFolhaSelecionada_MenusDeMovimentoRecusam()
        ' Drops ADMIN's selection row, so no payroll is selected at login.
        Programa.Entra(Dados().Where(Function(s) Not s.Contains("SIS_PARAMCALC_USUARIO")).ToArray())
        Dim m = AbreMDIComEmpresa()
        Assert.False(F_REM.F_fFolhaSelec)
        ' Menu 005 is left out because it is unavailable without CustomID.
        For Each it In {m.mnuMovOpc_000, m.mnuMovOpc_001, m.mnuMovOpc_002, m.mnuMovOpc_003, m.mnuMovOpc_004, m.mnuMovOpc_006}
            it.PerformClick()
        Next
        ' Each of the six menus refuses with a message containing "131".
        Assert.Equal(6, Programa.Mensagens.Where(Function(s) s.Contains("131")).Count())
        ' No form whose name starts with f76Mov may remain open.
        Assert.Empty(Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Name.StartsWith("f76Mov")))
    End Sub

    <Fact>
    Public Sub SelecaoDeFolha_ApropriaListaFolhasCalculadas()
        ' Payroll 0103 (type 3) is linked through TIPOFOLHA_APROPR to 0101. A closed February
        ' period of 0101 is added beside the March one.
        Programa.Entra(Dados().Concat({
            "INSERT INTO TIPOFOLHA (tflCodEmpresa, tflCodFolha, tflDenominFolha, tflDenominRotina, tflHabilitado, tflTipoFolha) VALUES ('001', '0103', 'Complementar', 'Complementar', 0, 3)",
            "INSERT INTO TIPOFOLHA_APROPR (tpaCodEmpresa, tpaCodFolha, tpaCodFolhaAprop) VALUES ('001', '0103', '0101')",
            "INSERT INTO PARAMCALC (pclCodEmpresa, pclCodFolha, pclDataCompetencia, pclDtInicVigencia, pclDtFimVigencia, pclCaracFolha, pclDataPagto, pclValidFolha, pclReserva) VALUES ('001', '0101', 202402, '2024-02-01', '2024-02-29', 0, '2024-03-05', 0, '1')"}).ToArray())
        Dim m = AbreMDIComEmpresa()
        m.mnuPagOpc_000.PerformClick()
        Dim c = Aberto(Of f76SelFolhaCadastro)()
        Dim lista As New List(Of String)
        Programa.QuandoAbrir(Of f76SelFolhaEditaESocial30)(
            Sub(e)
                e.txeCompet.Text = "202403"
                Escolhe("0103")
                e.cmdPlist(0).PerformClick()
                ' The appropriation list callback is registered before cmdAprop opens that list.
                Programa.QuandoAbrir(Of f76SelFolhaListaAprop)(
                    Sub(l)
                        ' Rows 1 and 2 are read as payroll code (column 0) and vigência start
                        ' (column 2).
                        For r = 1 To 2
                            lista.Add(l.Grid1.TextMatrix(r, 0) & " " & l.Grid1.TextMatrix(r, 2))
                        Next
                        ' Row 2 is the February period, so its dates are the ones appropriated.
                        ClicaCelula(l.Grid1, 2, 0)
                    End Sub)
                e.cmdAprop.PerformClick()
                e.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
                e.CRTBAR1.CR_ClicaBotao(1)
            End Sub)
        c.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBInclui)
        ' The list shows the March period before the February one.
        Assert.Equal({"0101 01/03/2024", "0101 01/02/2024"}, lista)
        ' The new 0103 period keeps competence 202403 but takes the February vigência of the
        ' chosen 0101 period, with pclCodFolhaAprop set to 0101.
        Assert.True(1L = CLng(TestDb.Valor("SELECT COUNT(*) FROM PARAMCALC WHERE pclCodFolha = '0103' AND pclCodFolhaAprop = '0101' AND pclDataCompetencia = 202403 AND pclDtInicVigencia = '2024-02-01' AND pclDtFimVigencia = '2024-02-29'")), Msgs())
    End Sub

End Class
