Option Strict Off
Option Explicit On

Imports System.IO
Imports CR77LibLogin

''' <summary>The Relatórios and Customização menus: each report form from the menu, its options, IMPRIME, the request written.</summary>
Public Class MenuRelatoriosTests
    Implements IDisposable

    ' Payroll 01.01 of March 2024 selected by ADMIN in company 001 (payroll 01.02 is registered too).
    Private Shared ReadOnly FolhaSelecionada As String() = {
        "INSERT INTO TIPOFOLHA (tflCodEmpresa, tflCodFolha, tflDenominRotina, tflHabilitado, tflTipoFolha) VALUES ('001','0101','Mensal',0,1), ('001','0102','Adiantamento',0,1)",
        "INSERT INTO PARAMCALC (pclCodEmpresa, pclCodFolha, pclDataCompetencia, pclDtInicVigencia, pclDtFimVigencia, pclCaracFolha, pclDataPagto, pclValidFolha) VALUES ('001','0101',202403,'2024-03-01','2024-03-31',0,'2024-04-05',0)",
        "INSERT INTO SIS_PARAMCALC_USUARIO (pcuCodUsuario, pcuCodEmpresa, pcuCodFolha, pcuDataCompetencia, pcuDtInicVigencia, pcuCaracFolha) VALUES ('ADMIN','001','0101',202403,'2024-03-01',0)"}

    ' Ana Souza (person 7, registration 15, branch 1) paid in payroll 01.01 of March 2024: salary
    ' (rubric 100) and overtime (rubric 300, 10 hours), overtime in group 11 subgroup 1 ("R").
    Private Shared ReadOnly Pessoa As String() = {
        "INSERT INTO TIPO_PESSOA (tppCodTipoPessoa, tppDenominacao, tppPesFisCadastro, tppTipoFisJur, tppCodAgrupMatr) VALUES ('01','Empregado',1,1,'EMP')",
        "INSERT INTO PESSOA_PESS (pesCodPessoa, pesNomeExtenso, pesTipoPessoa, pesNroFilial, pesMatrExterna) VALUES (7,'Ana Souza','01',1,15)",
        "INSERT INTO PESSOA_FUNC (pfuCodPessoa, pfuCodLotacao, pfuCodGRPS) VALUES (7,'01',1)",
        "INSERT INTO PESSOA_FISICA (pfiCodPessoa, pfiSexo) VALUES (7,2)",
        "INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa, pffCodCargo) VALUES (7,'001')",
        "INSERT INTO MATRICULA_EXTERNA (mteCandidato, mteCodAgrupMatr, mteCodEmpresa, mteCodPessoa, mteNomeExtenso, mteNroFilial, mteNroMatrExterno, mteUltSituacao) VALUES (0,'EMP','001',7,'Ana Souza',1,15,'1')",
        "INSERT INTO FICHAFINANC_HEADER (fihCodPessoa, fihTipoFolha, fihTipoFolhaSecund, fihDataCompet, fihDtInicVigencia, fihDtFimVigencia, fihCaracFolha, fihCodEmpresa, fihNroFilial, fihNroMatrExterno, fihDataPagto, fihTipoPessoa, fihCodLotacao, fihHorasDia, fihSalario, fihCodCargo, fihNomeExtenso, fihCodMaoObra, fihCodRecebimento, fihCodGRPS, fihCodSindicato, fihCodTime, fihUltSituacao) VALUES (7,'0101','0101',202403,'2024-03-01','2024-03-31',0,'001',1,15,'2024-04-05','01','01',8,3000,'001','Ana Souza','01','1',1,'001','','1')",
        "INSERT INTO FICHAFINANC_DETALHE (finCodPessoa, finTipoFolha, finTipoFolhaSecund, finDataCompet, finDtInicVigencia, finDtFimVigencia, finCaracFolha, finCodigoRubrica, finValorReferencia, finValorMonetario) VALUES (7,'0101','0101',202403,'2024-03-01','2024-03-31',0,100,30,3000), (7,'0101','0101',202403,'2024-03-01','2024-03-31',0,300,10,450)",
        "INSERT INTO GRUPAMENTO (gsgCodEmpresa, gsgCodGrupo, gsgCodSubGrupo, gsgDenomGrupamento, gsgCodGrupamento) VALUES ('001',11,1,'Horas extras','R')",
        "INSERT INTO GRUPAMENTO_RUBRICA (grrCodEmpresa, grrCodGrupo, grrCodSubGrupo, grrCodigoRubrica, grrFatorMultipl, grrFatorDivisao) VALUES ('001',11,1,300,1,1)"}

    ''' <summary>A fresh database with the selected payroll and the test's rows, the main window and Relatórios›nnn clicked; the form it opened.</summary>
    Private Shared Function Relatorio(Of T As Form)(nnn As String, ParamArray linhas() As String) As T
        ' Builds the database from the selected-payroll rows followed by the test's own rows.
        ' Every form that needs the payroll chosen in the main window therefore finds payroll
        ' 01.01 of 2024/03 for ADMIN without any extra setup.
        Programa.Entra(FolhaSelecionada.Concat(linhas).ToArray())
        ' The main window is opened with the company already entered, so the Relatórios menu is
        ' live when the item is clicked.
        Return ClicaRelatorio(Of T)(Programa.AbreMDIComEmpresa(), nnn)
    End Function

    ''' <summary>Clicks Relatórios›nnn in the main window and returns the form it opened.</summary>
    Private Shared Function ClicaRelatorio(Of T As Form)(m As MDILantalia, nnn As String) As T
        ' Menu items are looked up by key, so nnn "002" clicks "mnuRelatOpc_002". A key that is
        ' not in the menu gives Nothing, and the PerformClick call then fails with a null
        ' reference instead of the assertion below.
        CType(m.mnuRelat.DropDownItems("mnuRelatOpc_" & nnn), ToolStripMenuItem).PerformClick()
        ' Pumps the message queue so the form the click opened is loaded and listed in
        ' Application.OpenForms before the search.
        Application.DoEvents()
        ' Takes the first open form of the requested type. If the menu opened another type, or
        ' showed only a message, the result is Nothing.
        Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault()
        ' On failure, the program's recorded messages go into the assertion text, so a refusal
        ' such as a missing payroll shows up in the test output.
        Assert.True(f IsNot Nothing, "form not open; messages: " & String.Join(" | ", Programa.Mensagens))
        Return f
    End Function

    ''' <summary>The request text the report manager wrote last.</summary>
    Private Shared Function Requisicao() As String
        ' The report manager keeps the path of the last request file it wrote. This helper reads
        ' whatever is there, so callers use it right after Imprime, which has already checked that
        ' a new request was written.
        Dim arq = CRRelMgr80.CRGerenciadorRelatorios.UltimoArquivo
        ' An empty path means no request was ever written. A path whose file is gone also fails
        ' here rather than in File.ReadAllText.
        Assert.True(arq <> "" AndAlso File.Exists(arq), "no report request; messages: " & String.Join(" | ", Programa.Mensagens))
        ' Returns the whole request as one text. The tests then check it with Assert.Contains on
        ' exact substrings, so spacing such as "AND  {" or "=  CDate (" must match character for
        ' character.
        Return File.ReadAllText(arq)
    End Function

    ''' <summary>Presses IMPRIME on the form's toolbar; something must be printed.</summary>
    Private Shared Sub Imprime(barra As CRToolBar80.CRTBAR)
        ' Remembers the last request path before the click, so the check below can tell a new
        ' print from an older one.
        Dim antes = CRRelMgr80.CRGerenciadorRelatorios.UltimoArquivo
        ' Goes through the toolbar's own click routine, the same path a user's click on the
        ' IMPRIME button takes.
        barra.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME)
        ' Lets the form finish any work queued by the click before the path is compared.
        Application.DoEvents()
        ' Counts as printed only when the last request path changed. A print that wrote to the
        ' same path as the previous one would be reported as nothing printed.
        Assert.True(CRRelMgr80.CRGerenciadorRelatorios.UltimoArquivo <> antes, "nothing printed; messages: " & String.Join(" | ", Programa.Mensagens))
    End Sub

    ''' <summary>Chooses row n of the next pick lists (-1 cancels).</summary>
    Private Shared Sub EscolheNaLista(ParamArray linhas() As Integer)
        ' The queue keeps the rows in call order: EscolheNaLista(0, 3) answers the first pick list
        ' with row 0 and the second with row 3.
        Dim fila As New Queue(Of Integer)(linhas)
        ' The hook stays installed until it is replaced or cleared in Dispose. Once the queue is
        ' empty it returns -1, which cancels any further pick list the form opens.
        CRPLst80.PL.EscolhaHook = Function(pl, tabela) If(fila.Count > 0, fila.Dequeue(), -1)
    End Sub

    ''' <summary>Clicks a command button as the user does: it must be on screen and enabled.</summary>
    Private Shared Sub Clica(b As Button)
        ' Visible is true only when the button and all its parents are shown, so a button on a
        ' hidden tab page fails here instead of being clicked in a way no user could.
        Assert.True(b.Visible AndAlso b.Enabled, b.Name & " is not visible and enabled; messages: " & String.Join(" | ", Programa.Mensagens))
        ' PerformClick raises the button's Click handler the same way a mouse click does.
        b.PerformClick()
        ' Runs the messages the handler posted, such as a form it opens or a grid it fills, before
        ' the test goes on.
        Application.DoEvents()
    End Sub

    ''' <summary>Types into a box as the user does: it gets the focus, takes the text, and the focus moves on.</summary>
    Private Shared Sub Digita(caixa As Control, texto As String)
        ' Focus first, so that any Enter handler the form has on the box runs as it would for a
        ' user.
        caixa.Focus()
        ' The focus change is processed before ContainsFocus is read.
        Application.DoEvents()
        ' A disabled, hidden or read-only-by-code box that refuses focus stops the test here, with
        ' the program's messages.
        Assert.True(caixa.ContainsFocus, caixa.Name & " did not take the focus; messages: " & String.Join(" | ", Programa.Mensagens))
        ' The text is set while the box holds the focus, so TextChanged fires in the state a
        ' typing user would produce.
        caixa.Text = texto
        ' Moves forward to the next tab stop, searching nested containers and wrapping at the end.
        ' Leaving the box raises its Leave and Validating handlers, which is where many of these
        ' forms act on what was typed.
        caixa.FindForm().SelectNextControl(caixa, True, True, True, True)
        ' Processes the focus change and whatever the leave handlers queued, so the box's effects
        ' are in place for the next step.
        Application.DoEvents()
    End Sub

    ''' <summary>Types a registration number into a registration selector (CRMATR) and leaves the box.</summary>
    Private Shared Sub EscolheMatricula(sel As Control, nro As Integer)
        ' Takes the first child of the selector and requires exactly one TextBox inside it. Single
        ' throws if there is none or more than one.
        Dim caixa = sel.Controls(0).Controls.OfType(Of TextBox)().Single()
        ' The number is typed as text: 15 becomes "15", and leaving the box lets the selector
        ' resolve the registration.
        Digita(caixa, CStr(nro))
    End Sub

    ''' <summary>
    ''' xUnit creates a new instance of the class for each test and disposes it afterwards, so this
    ''' runs after every test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clears the pick-list and file-dialog hooks so that queued answers or a file path from
        ' one test cannot answer dialogs in the next.
        CRPLst80.PL.EscolhaHook = Nothing
        VBLibrary.VB6CommonDialog.FileDialogHook = Nothing
        ' Closes every form left open, so that the OpenForms search in the next test finds only
        ' the forms it opened itself.
        Programa.FechaTudo()
    End Sub

    <Fact>
    Public Sub RetencaoIRRF_ImprimeRelatorioDaFolhaEscolhidaNoPeriodo()
        ' Menu item 002 needs no extra rows: the selected payroll alone gives the company and the
        ' period.
        Dim f = Relatorio(Of f76RetencaoIRRFImp)("002")
        ' Marks the first payroll type in the list. The expected formula shows that this is
        ' payroll 0101.
        f.lstTpFol.Selected(0) = True
        f.opTpRel(0).Value = True
        Imprime(f.CRTBAR1)
        Dim r = Requisicao()
        Assert.Contains("Relatório: rrirfi", r)
        ' The payment-date bounds, 1 to 31 March 2024, are the same dates as the period of the
        ' selected payroll's PARAMCALC row.
        Assert.Contains("Fórmula de seleção: {FICHAFINANC_HEADER.fihCodEmpresa} = '001' AND {FICHAFINANC_HEADER.fihDataPagto} >= Date(2024,3,1) AND {FICHAFINANC_HEADER.fihDataPagto} <= Date(2024,3,31) AND ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0101') AND {GRUPAMENTO_RUBRICA.grrCodGrupo} = 4", r)
        Assert.Contains("[1] PeriodoInic = '01/03/2024'", r)
    End Sub

    <Fact>
    Public Sub Resumos_FolhaMarcadaNaGradeECotacaoDoIndice_FormulaCotacao()
        ' Dollar at 5,00 with factors 2 and 4: the report values are multiplied by 5 * 2 / 4 = 2,5.
        Dim f = Relatorio(Of f76ResumosImpNew3)("000",
            "INSERT INTO INDIC_ECONOMICO (iecCodIndicEconomico, iecDenominacao) VALUES ('USD','Dólar')",
            "INSERT INTO INDICE_FATOR VALUES ('USD','2024-02-01',4.8,1,1), ('USD','2024-03-01',5,2,4)")
        ' Typing the competence and leaving the box is what fills the box that the payroll search
        ' reads.
        Digita(f.txeCompet(0), "2024/03")
        Clica(f.cmdBuscaFolhas)
        ' Row 1 of the grid is the only registered 01.01 payroll for 2024/03. Its code, competence
        ' and period start are in columns 0, 3 and 4.
        Assert.Equal("01.01|2024/03|01/03/2024", f.grCot.TextMatrix(1, 0) & "|" & f.grCot.TextMatrix(1, 3) & "|" & f.grCot.TextMatrix(1, 4))
        ' Clicking column 2 of the row marks that payroll. Only marked rows appear in the
        ' fihTipoFolhaSecund clause of the formula.
        Programa.ClicaCelula(f.grCot, 1, 2)
        ' The branch option and branch the form opens with are kept.
        EscolheNaLista(0)
        ' Switches to tab 0 so the pick-list button is visible, as Clica requires.
        f.SSTab1.Tab = 0
        Clica(f.cmdPLst(2))
        Assert.Equal("USD", f.txCodIndic.Text)
        ' Registers what to do when the quote window opens: show the quotes, click row 2, column
        ' 0, and press toolbar button 1. The date asserted next is the date of the second quote
        ' row inserted, 2024-03-01.
        Programa.QuandoAbrir(Of f76Cotacao)(Sub(c)
                                                Clica(c.cmdMostra)
                                                Programa.ClicaCelula(c.grCot, 2, 0)
                                                c.CRTBAR1.CR_ClicaBotao(1)
                                            End Sub)
        ' The callback registered above runs inside this click, while the quote window is open.
        Clica(f.cmdCotacao)
        Assert.Equal("01/03/2024", f.txeDataCotac.Text)
        Imprime(f.CRTBAR1)
        Dim r = Requisicao()
        Assert.Contains("Relatório: rrrsfl", r)
        ' The branch clause "fihNroFilial = 1" comes from the branch the form opened with, kept
        ' because no branch was changed.
        Assert.Contains("{FICHAFINANC_HEADER.fihCodEmpresa} = '001' AND {TIPOFOLHA.tflCodEmpresa} in ['001', ''] and {RUBRICA.rubCodEmpresa} in ['001', ''] and {RUBRICA.RUBINDIMPRESSAO} in [4,5,6,7] AND {FICHAFINANC_HEADER.fihNroFilial} = 1 AND (({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0101' AND {FICHAFINANC_HEADER.fihDataCompet} = 202403 AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(2024,3,1) AND {FICHAFINANC_HEADER.fihDtFimVigencia} = Date(2024,3,31) AND {FICHAFINANC_HEADER.fihCaracFolha} = 0))", r)
        Assert.Contains("[1] DataCompet = '2024/03'", r)
        Assert.Contains("[2] Cotacao = 2.5", r)
        Assert.Contains("[3] FlUnic = 1", r)
    End Sub

    ''' <summary>
    ''' Four rubrics of company 001, in this order: 100, 200, 300 and 510. Tests pick them by list
    ''' row, so row 0 gives 100, row 1 gives 200 and row 3 gives 510 in the formulas and fields they
    ''' assert.
    ''' </summary>
    Private Shared ReadOnly Rubricas As String =
        "INSERT INTO RUBRICA (rubCodEmpresa, rubCodigoRubrica, rubDenominacao, rubHabilitada, rubTipo) VALUES ('001',100,'Salário',0,'P'), ('001',200,'Horas extras',0,'P'), ('001',300,'Adicional de horas',0,'P'), ('001',510,'Contribuição sindical',0,'D')"

    <Fact>
    Public Sub RubricasPorColaborador_FolhaERubricaEscolhidas_FiltroDaCompetencia()
        ' Uses form f76RelRubricaColaborador2, opened from item 003 with the rubric rows added.
        Dim f = Relatorio(Of f76RelRubricaColaborador2)("003", Rubricas)
        Digita(f.txeCompet, "2024/03")
        Clica(f.cmdBuscaFolhas)
        ' Marks the single 01.01 payroll found for 2024/03.
        Programa.ClicaCelula(f.grCot, 1, 2)
        ' Row 1 of the rubric list matches the expected "IN [200]".
        f.lstRubricas.Selected(1) = True
        f.opRes(0).Value = True
        f.opRelat(0).Value = True
        ' List index 0 of the branch box yields "fihNroFilial = 1" in the formula.
        f.cbFilial.ListIndex = 0
        Imprime(f.CRTBAR1)
        Dim r = Requisicao()
        Assert.Contains("Relatório: rrrbcf", r)
        Assert.Contains("Fórmula de seleção: {FICHAFINANC_HEADER.fihCodEmpresa} = '001' AND {EMPRESA_DESCRITOR.DCRCODEMPLOTAC}={LOTACAO.LOTCODEMPRESA} AND {FICHAFINANC_HEADER.fihNroFilial} = 1 AND {FICHAFINANC_HEADER.fihDataCompet} = 202403 AND (({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0101' AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(2024,3,1) AND {FICHAFINANC_HEADER.fihDtFimVigencia} = Date(2024,3,31) AND {FICHAFINANC_HEADER.fihCaracFolha} = 0)) AND {FICHAFINANC_DETALHE.finCodigoRubrica} IN [200]", r)
        ' The same competence typed as "2024/03" is passed as the text '202403'.
        Assert.Contains("[1] DtCompetAux = '202403'", r)
    End Sub

    <Fact>
    Public Sub RelacoesSindicais_RubricasDaListaEFolha_RelatorioPorFilial()
        Dim f = Relatorio(Of f76RelSindicalImp)("004", Rubricas)
        Digita(f.txeCompet, "2024/03")
        Clica(f.cmdBuscaFolhas)
        Programa.ClicaCelula(f.grCot, 1, 2)
        ' Two pick lists follow: the first gets row 0 and the second gets row 3.
        EscolheNaLista(0, 3)
        ' The first queued row, 0, gives rbbase = 100.
        Clica(f.cmdPLst(1))
        ' The second queued row, 3, gives rbresul = 510.
        Clica(f.cmdPLst(4))
        Imprime(f.CRTBAR1)
        Dim r = Requisicao()
        Assert.Contains("Relatório: rrrlsd", r)
        ' The double space after the first AND is part of the expected text and must match.
        Assert.Contains("Fórmula de seleção: {FICHAFINANC_HEADER.fihCodEmpresa} = '001' AND  {FICHAFINANC_HEADER.fihDataCompet} = 202403 AND (({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0101' AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(2024,3,1) AND {FICHAFINANC_HEADER.fihDtFimVigencia} = Date(2024,3,31) AND {FICHAFINANC_HEADER.fihCaracFolha} = 0))", r)
        Assert.Contains("[2] TitRelat = 'Imposto Sindical'", r)
        Assert.Contains("[3] rbbase = 100", r)
        Assert.Contains("[4] rbresul = 510", r)
    End Sub

    <Fact>
    Public Sub FichaFinanceira_ColaboradorEscolhido_FiltroDoAnoEDaFolha()
        ' The person rows give registration 15 to person 7, so choosing 15 later turns into
        ' "fihCodPessoa = 7".
        Dim f = Relatorio(Of f76FichaFinanceiraImprime)("005", Pessoa)
        ' A year of 2024 becomes the competence range 202401 to 202412.
        Digita(f.txAnoInicial, "2024")
        f.lstTpFol.Selected(0) = True
        EscolheMatricula(f.CRMATR1, 15)
        ' The form must have option 2 selected once the registration has been chosen.
        Assert.True(f.optOpc(2).Value)
        f.opResBase(1).Value = True
        Imprime(f.CRTBAR1)
        Dim r = Requisicao()
        Assert.Contains("Relatório: rrffrp", r)
        Assert.Contains("Fórmula de seleção: {MATRICULA_EXTERNA.mteCodEmpresa} = '001' AND {FICHAFINANC_HEADER.fihDataCompet} >= 202401 AND {FICHAFINANC_HEADER.fihDataCompet} <= 202412 AND {FICHAFINANC_HEADER.fihCodPessoa} = 7 AND ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0101') and {RUBRICA.RUBINDIMPRESSAO} in [4,5,6,7]", r)
    End Sub

    <Fact>
    Public Sub ResumoFinanceiro_TresCompetencias_ColunasDoPeriodo()
        ' Uses form f76ResumoFinanceiroNvImp, opened from item 006.
        Dim f = Relatorio(Of f76ResumoFinanceiroNvImp)("006")
        Digita(f.txeCompet(0), "2024/01")
        ' A range from 2024/01 to 2024/03 covers three competences: NrCompet is 3, Comp1 is 202401
        ' and Comp3 is 202403.
        Digita(f.txeCompet(1), "2024/03")
        f.lstTpFol.Selected(0) = True
        Imprime(f.CRTBAR1)
        Dim r = Requisicao()
        Assert.Contains("Relatório: rrrfcr", r)
        Assert.Contains("Fórmula de seleção: {FICHAFINANC_HEADER.fihCodEmpresa} = '001' AND (IsNull({LOTACAO.lotCodEmpresa}) OR {EMPRESA_DESCRITOR.DCRCODEMPLOTAC}={LOTACAO.LOTCODEMPRESA}) AND {FICHAFINANC_HEADER.fihDataCompet} >= 202401 AND {FICHAFINANC_HEADER.fihDataCompet} <= 202403 AND ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0101') and {RUBRICA.RUBINDIMPRESSAO} in [4,5,6,7]", r)
        Assert.Contains("[6] NrCompet = 3", r)
        Assert.Contains("[23] Comp1 = 202401", r)
        Assert.Contains("[25] Comp3 = 202403", r)
    End Sub

    <Fact>
    Public Sub GrupoDeRubricas_GrupoEscolhido_CabecalhosDosSubgrupos()
        ' Group 20 has two subgroups, which become the headers Cabec1 'Proventos' and Cabec2
        ' 'Descontos' in subgroup order.
        Dim f = Relatorio(Of F76ResumosGrupoRubricasImp2)("007",
            "INSERT INTO GRUPO (grpCodEmpresa, grpCodGrupo, grpDenominacao) VALUES ('001',20,'Resumo geral')",
            "INSERT INTO GRUPAMENTO (gsgCodEmpresa, gsgCodGrupo, gsgCodSubGrupo, gsgDenomGrupamento) VALUES ('001',20,1,'Proventos'), ('001',20,2,'Descontos')")
        Digita(f.txeCompet(0), "2024/03")
        Digita(f.txeCompet(1), "2024/03")
        Clica(f.cmdBuscaFolhas)
        Programa.ClicaCelula(f.grCot, 1, 2)
        ' Row 0 of the group pick list is group 20, the only group inserted; the denomination it
        ' fills is checked next.
        EscolheNaLista(0)
        Clica(f.cmdPLst(4))
        Assert.Equal("Resumo geral", f.txDenomGrupo.Text)
        Imprime(f.CRTBAR1)
        Dim r = Requisicao()
        Assert.Contains("Relatório: rrrgrr", r)
        ' Only the start of the formula is asserted, so anything after "fihDataCompet = 202403" is
        ' free to vary.
        Assert.Contains("Fórmula de seleção: {FICHAFINANC_HEADER.fihCodEmpresa} = '001' AND {GRUPAMENTO_RUBRICA.grrCodGrupo} = 20 and {GRUPAMENTO_RUBRICA.grrCodSubGrupo} < 12 AND  (({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0101' AND {FICHAFINANC_HEADER.fihDataCompet} = 202403", r)
        Assert.Contains("[14] Cabec1 = 'Proventos'", r)
        Assert.Contains("[15] Cabec2 = 'Descontos'", r)
    End Sub

    <Fact>
    Public Sub Adicionais_DecimoTerceiroDoAno_GravaAcumuladosDoSubgrupo()
        ' The person rows place rubric 300, with 10 hours, in group 11, subgroup 1, with grouping
        ' code 'R' and factors 1 and 1.
        Dim f = Relatorio(Of f76RelAdicionais)("008", Pessoa)
        EscolheMatricula(f.CRMATR1, 15)
        Digita(f.txeAnoRef, "2024")
        ' Printing this report first writes rows into REL_ADICIONAIS, which are checked before the
        ' request.
        Imprime(f.CRTBAR1)
        ' The accumulated 10 equals the reference value 10 of rubric 300, under multiply and
        ' divide factors of 1.
        Assert.Equal(10D, CDec(TestDb.Valor("SELECT radAcm1 FROM REL_ADICIONAIS WHERE radCodPessoa = 7 AND radCompet = 202403")))
        Assert.Equal("Ano de Referência: 2024", TestDb.Valor("SELECT radTextoSecao FROM REL_ADICIONAIS WHERE radCodPessoa = 7"))
        Dim r = Requisicao()
        Assert.Contains("Relatório: rradcs", r)
        Assert.Contains("Fórmula de seleção: {MATRICULA_EXTERNA.mteCodEmpresa} = '001' and {REL_ADICIONAIS.radCodEmpresa} = '001' and {REL_ADICIONAIS.radCodPessoa} = 7", r)
        Assert.Contains("[1] NmAdc1 = 'Horas extra'", r)
        ' The grouping code 'R' of subgroup 1 is shown in parentheses as '(R)'.
        Assert.Contains("[6] TpAdc1 = '(R)'", r)
    End Sub

    <Fact>
    Public Sub FolhaDePagamentoResumo_FolhaDaEmpresa_GravaLinhasDoColaboradorEImprime()
        ' Adds the rubric rows to the person rows, because this report writes one row per paid
        ' rubric.
        Dim f = Relatorio(Of f77FolhaPagResumo)("009", Pessoa.Concat({Rubricas}).ToArray())
        f.lstEmpresa.Selected(0) = True
        ' Tab 6 holds the competence box and the payroll grid used next.
        f.SSTab1.Tab = 6
        Digita(f.txeCompet2, "2024/03")
        ' This grid marks a payroll in column 3, not column 2 as in the other forms.
        Programa.ClicaCelula(f.grCot, 1, 3)
        Imprime(f.CRTBAR1)
        ' The total 3450 is the two detail amounts of person 7: 3000 for rubric 100 plus 450 for
        ' rubric 300.
        Assert.Equal(3450D, CDec(TestDb.Valor("SELECT SUM(Valor1) FROM FOLHA_RESUMO WHERE CodPessoa = 7 AND TipoSecao = 1 AND NroEstacao = 1")))
        ' Two rows means one section-1 row per paid rubric.
        Assert.Equal(2L, CLng(TestDb.Valor("SELECT COUNT(*) FROM FOLHA_RESUMO WHERE CodPessoa = 7 AND TipoSecao = 1")))
        Dim r = Requisicao()
        Assert.Contains("Relatório: rrflpg", r)
        ' The report reads the rows this form wrote, found by workstation number 1 and the code
        ' 'FOLPAGRES', and not FICHAFINANC directly.
        Assert.Contains("Fórmula de seleção: {FOLHA_RESUMO.NroEstacao} = 1 AND {FOLHA_RESUMO.CodRelatorio} = 'FOLPAGRES'", r)
        Assert.Contains("[2] Folha = '0101 - Mensal'", r)
    End Sub

    <Fact>
    Public Sub FichaFinanceiraSimplificada_PrimeiroSemestreDoTipoDePessoa()
        Dim f = Relatorio(Of f76FichaFinancSimplImprime)("010", Pessoa)
        ' Index 0 of the person type box is type 01, whose registration grouping is 'EMP', as the
        ' formula shows.
        f.cbTpPess.ListIndex = 0
        Digita(f.txAnoInicial, "2024")
        ' Period 1 of year 2024 gives competences 202401 to 202406, the first half of the year.
        Digita(f.txPerTempo, "1")
        Clica(f.cmdSelTodos)
        Imprime(f.CRTBAR1)
        Dim r = Requisicao()
        Assert.Contains("Relatório: rrffsp", r)
        Assert.Contains("Fórmula de seleção: {MATRICULA_EXTERNA.mteCodEmpresa} = '001' AND {MATRICULA_EXTERNA.mteCodAgrupMatr} = 'EMP' AND {MATRICULA_EXTERNA.mteUltSituacao}<>'3' AND {FICHAFINANC_HEADER.fihDataCompet} >= 202401 AND {FICHAFINANC_HEADER.fihDataCompet} <= 202406 AND {RUBRICA.rubIndImpressao} in [4,5,6,7]", r)
        Assert.Contains("[7] PerTempo = 1", r)
    End Sub

    <Fact>
    Public Sub ComparativoMensal_DuasCompetencias_FolhasDeCadaUmaERubrica()
        ' Adds a February 2024 PARAMCALC row, so the search over two competences finds a 01.01
        ' payroll in each.
        Dim f = Relatorio(Of f76ComparativoMensal)("011", Rubricas,
            "INSERT INTO PARAMCALC (pclCodEmpresa, pclCodFolha, pclDataCompetencia, pclDtInicVigencia, pclDtFimVigencia, pclCaracFolha, pclValidFolha) VALUES ('001','0101',202402,'2024-02-01','2024-02-29',0,0)")
        Digita(f.txeCompet1, "2024/02")
        Digita(f.txeCompet2, "2024/03")
        Clica(f.cmdBuscaFolhas)
        ' Grid rows 1 and 2 are February and March, in that order, as the two OR'd clauses of the
        ' expected formula show.
        Programa.ClicaCelula(f.grCot, 1, 2)
        Programa.ClicaCelula(f.grCot, 2, 2)
        ' Row 0 of the rubric list gives "IN [100]".
        f.lstRubricas.Selected(0) = True
        Imprime(f.CRTBAR1)
        Dim r = Requisicao()
        Assert.Contains("Relatório: rrcpmn", r)
        Assert.Contains("Fórmula de seleção: {FICHAFINANC_HEADER.fihDataCompet} IN [202402,202403] AND {FICHAFINANC_HEADER.fihCodEmpresa} = '001' AND (({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0101' AND {FICHAFINANC_HEADER.fihDataCompet} = 202402 AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(2024,2,1) AND {FICHAFINANC_HEADER.fihCaracFolha} = 0) OR ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0101' AND {FICHAFINANC_HEADER.fihDataCompet} = 202403 AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(2024,3,1) AND {FICHAFINANC_HEADER.fihCaracFolha} = 0)) AND {FICHAFINANC_DETALHE.finCodigoRubrica} IN [100]", r)
        Assert.Contains("[1] Compet1 = 202402", r)
    End Sub

    <Fact>
    Public Sub HorasExtras_GrupoDaCompetencia_GravaHorasEValorPorColaborador()
        ' Rubric 300 is placed in subgroups 1 and 2 of group 30.
        Dim f = Relatorio(Of f76HorasExtras)("012", Pessoa.Concat({
            "INSERT INTO GRUPO (grpCodEmpresa, grpCodGrupo, grpDenominacao) VALUES ('001',30,'Horas extras')",
            "INSERT INTO GRUPAMENTO_RUBRICA (grrCodEmpresa, grrCodGrupo, grrCodSubGrupo, grrCodigoRubrica, grrFatorMultipl, grrFatorDivisao) VALUES ('001',30,1,300,1,1), ('001',30,2,300,1,1)"}).ToArray())
        Digita(f.mskCompet, "2024/03")
        EscolheNaLista(0)
        ' Queued row 0 picks group 30, the only GRUPO row inserted, which becomes the report
        ' title.
        Clica(f.cmdPLst(0))
        Imprime(f.CRTBAR1)
        ' Hours and amount equal the single detail row of rubric 300, 10 hours and 450, even
        ' though the rubric belongs to two subgroups of the group.
        Assert.Equal(10D, CDec(TestDb.Valor("SELECT hexQtdHoras FROM HORAS_EXTRAS WHERE hexCodPessoa = 7 AND hexCompetencia = 202403")))
        Assert.Equal(450D, CDec(TestDb.Valor("SELECT hexVlrHoras FROM HORAS_EXTRAS WHERE hexCodPessoa = 7")))
        Dim r = Requisicao()
        Assert.Contains("Relatório: rrhrex", r)
        ' This report filters only by company, because the form has already written the rows for
        ' the chosen competence into HORAS_EXTRAS.
        Assert.Contains("Fórmula de seleção: {HORAS_EXTRAS.hexCodEmpresa} = '001'", r)
        Assert.Contains("[5] TituloRelatorio = 'Horas extras'", r)
    End Sub

    <Fact>
    Public Sub BancoDeHoras_FilialEscolhidaNoFiltro_SoOsColaboradoresDelaNaTabela()
        ' Ana (branch 1) and Rui (branch 2) both have 10 overtime hours in March.
        Dim f = Relatorio(Of f77BancoHoras)("013", Pessoa.Concat({Rubricas,
            "INSERT INTO FILIAL (filCodEmpresa, filNroFilial, filNomeFilial, filHabilitado) VALUES ('001',2,'Filial Norte',0)",
            "INSERT INTO LOTACAO (lotCodEmpresa, lotCodlotacao, lotDenominacao, lotHabilitado) VALUES ('001','01','Administração',0)",
            "INSERT INTO PESSOA_PESS (pesCodPessoa, pesNomeExtenso, pesTipoPessoa, pesNroFilial, pesMatrExterna) VALUES (8,'Rui Lima','01',2,16)",
            "INSERT INTO MATRICULA_EXTERNA (mteCandidato, mteCodAgrupMatr, mteCodEmpresa, mteCodPessoa, mteNomeExtenso, mteNroFilial, mteNroMatrExterno, mteUltSituacao) VALUES (0,'EMP','001',8,'Rui Lima',2,16,'1')",
            "INSERT INTO PESSOA_FUNC (pfuCodPessoa, pfuCodLotacao) VALUES (8,'01')",
            "INSERT INTO PESSOA_FISICA (pfiCodPessoa, pfiSexo) VALUES (8,1)",
            "INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa, pffCodCargo) VALUES (8,'001')",
            "INSERT INTO FICHAFINANC_HEADER (fihCodPessoa, fihTipoFolha, fihTipoFolhaSecund, fihDataCompet, fihDtInicVigencia, fihDtFimVigencia, fihCaracFolha, fihCodEmpresa, fihNroFilial, fihNroMatrExterno, fihTipoPessoa, fihCodLotacao, fihCodCargo) VALUES (8,'0101','0101',202403,'2024-03-01','2024-03-31',0,'001',2,16,'01','01','001')",
            "INSERT INTO FICHAFINANC_DETALHE (finCodPessoa, finTipoFolha, finTipoFolhaSecund, finDataCompet, finDtInicVigencia, finCaracFolha, finCodigoRubrica, finValorReferencia, finValorMonetario) VALUES (8,'0101','0101',202403,'2024-03-01',0,300,10,450)",
            "INSERT INTO GRUPO (grpCodEmpresa, grpCodGrupo, grpDenominacao) VALUES ('001',40,'Banco de horas')",
            "INSERT INTO GRUPAMENTO (gsgCodEmpresa, gsgCodGrupo, gsgCodSubGrupo, gsgDenomGrupamento) VALUES ('001',40,1,'Crédito')",
            "INSERT INTO GRUPAMENTO_RUBRICA (grrCodEmpresa, grrCodGrupo, grrCodSubGrupo, grrCodigoRubrica, grrFatorMultipl, grrFatorDivisao) VALUES ('001',40,1,300,1,1)"}).ToArray())
        ' Row 0 of the second data list and row 1 of the third are chosen. The resulting table
        ' holds only branch 2, which shows that the chosen row is that branch.
        f.lstDados(1).Selected(0) = True
        f.lstDados(2).Selected(1) = True
        f.TabStrip1.SelectedItem = f.TabStrip1.Tabs.Item(4)
        Digita(f.mskCompetencia, "2024/03")
        ' This grid marks a payroll in column 6.
        Programa.ClicaCelula(f.msfFolha, 1, 6)
        f.TabStrip1.SelectedItem = f.TabStrip1.Tabs.Item(5)
        ' Group 40 has a single subgroup, Crédito, holding rubric 300.
        Digita(f.txtCodGrupo(1), "40")
        Imprime(f.CRTBAR1)
        ' GROUP_CONCAT gives "8" rather than "7,8", so only the branch-2 person was written, with
        ' the 10 hours of their rubric-300 detail as subtotal 1.
        Assert.Equal("8|2|10.0000", CStr(TestDb.Valor("SELECT CONCAT(GROUP_CONCAT(crbCodPessoa), '|', MIN(crbNroFilial), '|', MIN(crbTotalSub1)) FROM BANCO_HORAS WHERE crbDataCompet = 202403")))
        Assert.Contains("Relatório: rrbchr", Requisicao())
    End Sub

    <Fact>
    Public Sub ExportacaoFichaFinanceira_ConsultaSalvaELidaDeVolta_ImprimeEExportaComSeusFiltros()
        Dim f = Relatorio(Of f77ExpFichaFinancNewFlex)("015", Pessoa.Concat({Rubricas,
            "INSERT INTO GRUPO (grpCodEmpresa, grpCodGrupo, grpDenominacao) VALUES ('001',11,'Adicionais')"}).ToArray())
        ' The query: payroll 01.01 and the first field of the list.
        f.lstTpFolha.Selected(0) = True
        ' Keeps the text of the first available field, to compare it later with what the saved
        ' query brings back.
        Dim campo = f.lstCampos(0).List(0)
        f.SSTab1.Tab = 10
        f.lstCampos(0).Selected(0) = True
        ' Moves the selected field into the chosen-fields list, lstCampos(1). This is what the
        ' clear-and-reload check below relies on.
        Clica(f.cmdAdicionaOuRemove(0))
        Clica(f.cmdSalvaCons)
        ' In the save dialog, the second toolbar starts a new record, the name is typed, and the
        ' record is saved.
        f.CRTBAR2.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBInclui)
        Digita(f.TxNome, "Horas do mês")
        f.CRTBAR2.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
        ' The saved query is found by type 50 and the typed name. Its code is used to read a
        ' clause back.
        Dim cod = CStr(TestDb.Valor("SELECT griCodInfAlvo FROM GRL_INFOR_ALVO_N WHERE griTipoBanco = 50 AND griDenominacao = 'Horas do mês'"))
        ' Clause '08' of the saved query holds the chosen payroll as "01.01".
        Assert.Equal("01.01", CStr(TestDb.Valor("SELECT TRIM(grcTextoSegmento) FROM GRL_INFOR_ALVO_CLAUS_N WHERE grcCodInfAlvo = '" & cod & "' AND grcCodClausula = '08'")))
        ' Filters cleared, then the saved query chosen from the list brings them back.
        Clica(f.cmdInicializaFiltros)
        Assert.Equal(0, f.lstCampos(1).ListCount)
        ' Queues two rows: the first answers the saved-query pick list and the second the next
        ' list, opened by cmdPLst(0).
        EscolheNaLista(0, 0)
        Clica(f.cmdPLst(2))
        Assert.Equal("Horas do mês", f.TxNomeConsulta.Text)
        ' Loading the query restores the payroll selection and the chosen field along with the
        ' name.
        Assert.True(f.lstTpFolha.Selected(0))
        Assert.Equal(campo, f.lstCampos(1).List(0))
        Clica(f.cmdPLst(0))
        Digita(f.mskCompet, "2024/03")
        Digita(f.mskCompetFinal, "2024/03")
        Imprime(f.CRTBAR1)
        Dim r = Requisicao()
        Assert.Contains("Relatório: rrexff", r)
        ' With one payroll chosen, the formula uses an In list: In ['0101'].
        Assert.Contains("{FICHAFINANC_HEADER.fihTipoFolhaSecund} In ['0101']", r)
        Assert.Contains("[1] CompetIni = '2024/03'", r)
        ' Exporta: the file the user names gets the chosen field of each person.
        Dim arquivo = Path.Combine(Path.GetTempPath(), "ExpFicha-" & Guid.NewGuid().ToString("N") & ".csv")
        ' The file dialog hook answers the save dialog with a unique temporary path, so parallel
        ' or repeated runs do not share a file.
        VBLibrary.VB6CommonDialog.FileDialogHook = Function(d) arquivo
        Clica(f.cmdGerar(0))
        Assert.True(File.Exists(arquivo), String.Join(" | ", Programa.Mensagens))
        ' Three lines are expected: a title line with the month, the header line, and one line per
        ' person with the company and the field's value, using a decimal comma.
        Assert.Equal({";Marco-2024;", "Cod.Empresa;Horas extras", "001;10,00"}, File.ReadAllLines(arquivo))
        File.Delete(arquivo)
    End Sub

    <Fact>
    Public Sub GraficosFinanceiros_SubgrupoDoGrupo_GravaValoresDaFilialEImprime()
        ' Group 11, 'Adicionais', gets a denomination here. Its subgroup 1, holding rubric 300,
        ' comes from the person rows.
        Dim f = Relatorio(Of f76GrafFinanceiro)("018", Pessoa.Concat({
            "INSERT INTO GRUPO (grpCodEmpresa, grpCodGrupo, grpDenominacao) VALUES ('001',11,'Adicionais')"}).ToArray())
        f.lstTpFol.Selected(0) = True
        EscolheNaLista(0)
        ' Queued row 0 picks group 11, which fills the subgroup list used next.
        Clica(f.cmdPLst(2))
        f.lstSubGrupo.Selected(0) = True
        Digita(f.txeDataInicial, "01/03/2024")
        Digita(f.txeDataFinal, "31/03/2024")
        f.cbFilial.ListIndex = 0
        Imprime(f.CRTBAR1)
        ' The stored total is 10, the reference value of rubric 300, not its amount of 450.
        Assert.Equal(10D, CDec(TestDb.Valor("SELECT SUM(ValorFinanc) FROM GRAF_FINANCEIRO WHERE NroEstacao = 1 AND CodRelatorio = 'GRFFIN' AND CodPessoa = 7 AND Competencia = 202403")))
        Dim r = Requisicao()
        Assert.Contains("Relatório: rrgrcp", r)
        Assert.Contains("Fórmula de seleção: {GRAF_FINANCEIRO.NroEstacao} = 1 AND {GRAF_FINANCEIRO.CodEmpresa} = '001' AND {GRAF_FINANCEIRO.CodRelatorio} = 'GRFFIN'", r)
        ' The period text joins the two typed dates with " a ".
        Assert.Contains("[1] Periodo = '01/03/2024 a 31/03/2024'", r)
    End Sub

    <Fact>
    Public Sub DemonstrativoContabil_FiltroDaEmpresaEFilial_NaFormulaDoRelatorio()
        Dim f = Relatorio(Of f77DemonstrContblIndiv)("020", Pessoa.Concat({Rubricas,
            "INSERT INTO FILIAL (filCodEmpresa, filNroFilial, filNomeFilial, filHabilitado) VALUES ('001',2,'Filial Norte',0)",
            "INSERT INTO LOTACAO (lotCodEmpresa, lotCodlotacao, lotDenominacao, lotHabilitado) VALUES ('001','01','Administração',0)",
            "INSERT INTO TIPO_PLANO (tplCodEmpresa, tplCodPlanoContas, tplDenominacao, tplHabilitado) VALUES ('001','PC1','Plano geral',0)",
            "INSERT INTO GRUPO (grpCodEmpresa, grpCodGrupo, grpDenominacao) VALUES ('001',11,'Adicionais')"}).ToArray())
        ' As in the hour-bank report, row 1 of the third data list yields branch 2, shown in the
        ' formula by "fihNroFilial = 2".
        f.lstDados(1).Selected(0) = True
        f.lstDados(2).Selected(1) = True
        ' The first queued row picks plan PC1 through cmdPLst(2). The second picks group 11
        ' through cmdPLst(1).
        EscolheNaLista(0, 0)
        Clica(f.cmdPLst(2))
        f.TabStrip1.SelectedItem = f.TabStrip1.Tabs.Item(4)
        Digita(f.mskCompetencia, "2024/03")
        ' This form's grid marks a payroll in column 3.
        Programa.ClicaCelula(f.msfFolha, 1, 3)
        f.TabStrip1.SelectedItem = f.TabStrip1.Tabs.Item(5)
        Clica(f.cmdPLst(1))
        f.OptOrdem(1).Value = True                      ' by matrícula: the title stays analytic
        Imprime(f.CRTBAR1)
        Dim r = Requisicao()
        Assert.Contains("Relatório: rrdmct", r)
        ' The dates here are written as "CDate (" with the spacing the form produces, unlike
        ' "Date(" in the other reports.
        Assert.Contains("Fórmula de seleção: {FICHAFINANC_HEADER.fihDataCompet} = 202403 AND {CONTA_ESTRUTURA.cstCodPlanoContas} = 'PC1' AND (({FICHAFINANC_HEADER.fihCodEmpresa} = '001' AND {FICHAFINANC_HEADER.fihNroFilial} = 2)) AND (({FICHAFINANC_HEADER.fihCodEmpresa} = '001' AND {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0101' AND {FICHAFINANC_HEADER.fihDtInicVigencia} =  CDate (2024,3,1) AND {FICHAFINANC_HEADER.fihDtFimVigencia} = CDate (2024,3,31) AND {FICHAFINANC_HEADER.fihCaracFolha} = 0)) AND {GRUPAMENTO_RUBRICA.grrCodGrupo} = 11", r)
        Assert.Contains("[4] Titulo = 'Relatório Contabil - Analítico por Colaborador'", r)
    End Sub

    <Fact>
    Public Sub ResumosColunaveis_FolhaDaFilial_SubrelatoriosComOMesmoFiltro()
        Dim f = Relatorio(Of f77RelResumosColunavel)("022")
        Digita(f.mskCompetIni, "2024/03")
        Clica(f.cmdBuscaFolhas)
        Programa.ClicaCelula(f.grCot, 1, 2)
        f.cbFilial.ListIndex = 0
        Imprime(f.CRTBAR1)
        Dim r = Requisicao()
        ' The same filter text is expected in the main report and in the subreport.
        Dim filtro = "(({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0101' AND {FICHAFINANC_HEADER.fihDataCompet} = 202403 AND {FICHAFINANC_HEADER.fihDtInicVigencia} =  CDate (2024,3,1) AND {FICHAFINANC_HEADER.fihDtFimVigencia} = CDate (2024,3,31) AND {FICHAFINANC_HEADER.fihCaracFolha} = 0)) AND {RUBRICA.RUBINDIMPRESSAO} in [4,5,6,7] AND {FICHAFINANC_HEADER.fihCodEmpresa} = '001' AND {FICHAFINANC_HEADER.fihNroFilial} = 1"
        Assert.Contains("Relatório: LantaliaFolhaPagamentoColunavel", r)
        Assert.Contains("Fórmula de seleção: " & filtro, r)
        Assert.Contains("Sub-relatório: SubRelRubricasDescontosFilial" & Environment.NewLine & "    Fórmula de seleção: " & filtro, r)
        ' The trailing space inside the title is part of the expected value.
        Assert.Contains("[2] Titulo = 'Resumo por Filial '", r)
        ' Competence 2024/03 is shown as 03/2024 in the subtitle.
        Assert.Contains("[3] TituloSub = 'Competência: 03/2024'", r)
    End Sub

    <Fact>
    Public Sub FolhaResumoColunavel_FolhaEscolhida_TituloComCompetenciaEVigencia()
        Dim f = Relatorio(Of f77RelFolhaPagResumoColunavel)("023")
        f.lstEmpresa.Selected(0) = True
        f.SSTab1.Tab = 6
        Digita(f.mskCompet, "2024/03")
        Programa.ClicaCelula(f.grCot, 1, 3)
        Imprime(f.CRTBAR1)
        Dim r = Requisicao()
        Assert.Contains("Relatório: LantaliaFolhaPagamentoColunavel", r)
        ' This form selects print indicators 2, 3, 6 and 7, where the other resumos select 4, 5, 6
        ' and 7.
        Assert.Contains("Fórmula de seleção: {RUBRICA.RUBINDIMPRESSAO} in [2,3,6,7] AND (({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0101' AND {FICHAFINANC_HEADER.fihDataCompet} = 202403 AND {FICHAFINANC_HEADER.fihDtInicVigencia} =  CDate (2024,3,1) AND {FICHAFINANC_HEADER.fihDtFimVigencia} = CDate (2024,3,31) AND {FICHAFINANC_HEADER.fihCaracFolha} = 0))", r)
        Assert.Contains("[0] OptTipoRelatorio = 1", r)
        ' The subtitle joins the competence, payroll code and name, and the payroll's period
        ' dates.
        Assert.Contains("[3] TituloSub = 'Competência: 03/2024 - Folha: 0101 - Mensal - Vigência: 01/03/2024 a 31/03/2024'", r)
        Assert.Contains("Sub-relatório: SubRelRubricasProventosColaborador", r)
    End Sub

    <Fact>
    Public Sub RelatoriosEspeciais_FolhaSelecionadaNaJanelaPrincipal_ResumoParaTesouraria()
        Dim f = Relatorio(Of f77DlgRelatEspecial)("025")
        ' With no interaction, the form shows the payroll chosen for ADMIN in the main window:
        ' code 0101 shown as 01.01 with its name, 'Mensal'.
        Assert.Equal("01.01 - Mensal", f.lblFolha.Caption)
        Imprime(f.CRTBAR1)
        Dim r = Requisicao()
        Assert.Contains("Relatório: rrrstes", r)
        Assert.Contains("Fórmula de seleção: {FICHAFINANC_HEADER.fihCodEmpresa} = '001' AND {FICHAFINANC_HEADER.fihDataCompet} = 202403 AND {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0101'", r)
        ' This form passes the competence as '2024/03', while form f76RelRubricaColaborador2
        ' passes '202403'.
        Assert.Contains("[1] DtCompetAux = '2024/03'", r)
    End Sub

    <Fact>
    Public Sub GerenciadorDeRelatorios_PastaNaoConfiguradaOuSemGravacao_MostraCodigoEMensagemENaoGrava()
        Dim f = Relatorio(Of f76RelRubricaColaborador2)("003", Rubricas)
        Digita(f.txeCompet, "2024/03")
        Clica(f.cmdBuscaFolhas)
        Programa.ClicaCelula(f.grCot, 1, 2)
        f.lstRubricas.Selected(0) = True
        f.cbFilial.ListIndex = 0
        ' The toolbar is clicked directly, not through Imprime, because Imprime requires a new
        ' request and none should be written here.
        Dim antes = CRRelMgr80.CRGerenciadorRelatorios.UltimoArquivo
        ' Settings without [Relatorios] Pasta.
        CR77Lib.CR_oRegConexao.PastaRelatorios = ""
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME)
        Assert.Contains(Programa.Mensagens, Function(m) m.Contains("nº 2") AndAlso m.Contains("Pasta de relatórios não configurada"))
        ' A reports folder that cannot be created.
        CR77Lib.CR_oRegConexao.PastaRelatorios = "/proc/lantalia-relatorios"
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME)
        Assert.Contains(Programa.Mensagens, Function(m) m.Contains("nº 3") AndAlso m.Contains("Não foi possível gravar a requisição do relatório em '/proc/lantalia-relatorios'"))
        ' Neither failed attempt may change the last request path.
        Assert.Equal(antes, CRRelMgr80.CRGerenciadorRelatorios.UltimoArquivo)
    End Sub

    <Fact>
    Public Sub Customizacao_ItemCarregadoDoCadastro_ExecutaOProgramaDoCliente()
        ' A unique marker path per run, so a file left by another run cannot satisfy the wait
        ' below.
        Dim marca = Path.Combine(Path.GetTempPath(), "lantalia-custom-" & Guid.NewGuid().ToString("N"))
        ' The customization row for module 6, option 1, carries the denomination shown as the menu
        ' text and the command to run.
        Programa.Entra(FolhaSelecionada.Concat({
            "INSERT INTO SIS_CUSTOMIZACAO (cusNroModulo, cusNroOpcao, cusCustomID, cusDenominacao, cusComando) VALUES (6, 1, '', 'Marca a exportação', '/usr/bin/touch " & marca & "')"}).ToArray())
        Dim m = Programa.AbreMDIComEmpresa()
        Dim itens = m.mnuCustom.DropDownItems.Cast(Of ToolStripItem)().ToList()
        ' The template item of the customization menu must be hidden. Only items loaded from the
        ' table are offered.
        Assert.False(m.mnuCustomOpc_000.Available)
        ' Single also checks that the loaded item appears exactly once.
        Dim item = itens.Single(Function(i) i.Text = "Marca a exportação")
        item.PerformClick()
        ' The command may finish after the click returns, so the test polls every 50 ms for up to
        ' five seconds for the file it creates.
        Dim limite = Now.AddSeconds(5)
        Do Until File.Exists(marca) OrElse Now > limite
            Threading.Thread.Sleep(50)
        Loop
        Assert.True(File.Exists(marca), String.Join(" | ", Programa.Mensagens))
        File.Delete(marca)
    End Sub

    <Fact>
    Public Sub ClienteCST0021_ResumoFinanceiroEGrupoDeRubricas_AbremAsVariantesDoCliente()
        Programa.Entra(FolhaSelecionada.Concat({
            "INSERT INTO GRUPO (grpCodEmpresa, grpCodGrupo, grpDenominacao) VALUES ('001',20,'Resumo geral')",
            "INSERT INTO GRUPAMENTO (gsgCodEmpresa, gsgCodGrupo, gsgCodSubGrupo, gsgDenomGrupamento) VALUES ('001',20,1,'Proventos')"}).ToArray())
        ' The customer ID is set before the main window opens. It is still in effect when the
        ' window is reopened below, so both menu items open the customer's form types.
        HSIS.CustomID = "CST0021"
        Dim m = Programa.AbreMDIComEmpresa()
        ' Item 006 opens f76ResumoFinanceiroNvImp2 here, instead of f76ResumoFinanceiroNvImp as in
        ' the test without a customer ID.
        Dim f = ClicaRelatorio(Of f76ResumoFinanceiroNvImp2)(m, "006")
        Digita(f.txeCompet(0), "2024/01")
        Digita(f.txeCompet(1), "2024/03")
        f.lstTpFol.Selected(0) = True
        Imprime(f.CRTBAR1)
        Dim r = Requisicao()
        Assert.Contains("Relatório: rrrfcrSch", r)
        Assert.Contains("AND {FICHAFINANC_HEADER.fihDataCompet} >= 202401 AND {FICHAFINANC_HEADER.fihDataCompet} <= 202403 AND ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0101')", r)
        ' Competence 202403 is shown in this variant as 'Mar/2024'.
        Assert.Contains("[13] Cp3 = 'Mar/2024'", r)
        ' Closes the forms and reopens the main window without calling Programa.Entra again, so
        ' the database and the customer ID are kept.
        Programa.FechaTudo()

        m = Programa.AbreMDIComEmpresa()
        ' Item 007 opens f76ResumosGrupoRubricasImp3 for this customer.
        Dim g = ClicaRelatorio(Of f76ResumosGrupoRubricasImp3)(m, "007")
        Digita(g.txeCompet(0), "2024/03")
        Digita(g.txeCompet(1), "2024/03")
        Clica(g.cmdBuscaFolhas)
        Programa.ClicaCelula(g.grCot, 1, 2)
        EscolheNaLista(0)
        Clica(g.cmdPLst(4))
        Imprime(g.CRTBAR1)
        r = Requisicao()
        Assert.Contains("Relatório: rrrgrrSch", r)
        Assert.Contains("Fórmula de seleção: {FICHAFINANC_HEADER.fihCodEmpresa} = '001' AND {GRUPAMENTO_RUBRICA.grrCodGrupo} = 20", r)
        Assert.Contains("[101] Cabec01 = 'Proventos'", r)
        ' The customer ID itself is also passed to the report as a parameter.
        Assert.Contains("[702] P_CstGlb = 'CST0021'", r)
    End Sub

    <Fact>
    Public Sub MenuRelatorios_SemFolhaSelecionada_AvisaENaoAbreORelatorio()
        ' No rows at all, so no payroll is selected for the user.
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        ' The menu is clicked directly because ClicaRelatorio would fail when no form opens, which
        ' is the expected outcome here.
        CType(m.mnuRelat.DropDownItems("mnuRelatOpc_002"), ToolStripMenuItem).PerformClick()
        Application.DoEvents()
        ' The refusal is recognised by its message containing "131".
        Assert.Contains(Programa.Mensagens, Function(x) x.Contains("131"))
        Assert.Empty(Application.OpenForms.OfType(Of f76RetencaoIRRFImp)())
    End Sub

End Class
