Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Reflection
Imports CR77LibLogin

''' <summary>
''' Pagamentos › Folha (calculation and payroll documents), Manutenção da Ficha Financeira,
''' Consignado Linx, and the calculation runs of Férias, Rescisão and the toolbar, through the
''' main window's menus and toolbar.
''' </summary>
Public Class MenuFolhaTests
    Implements IDisposable

    ''' <summary>
    ''' A payroll 01.01 of 03/2024 of the given type selected by ADMIN in company 001 (pclReserva
    ''' "1" = closed), with person type 01 and two employees: 150 Ana Souza (1001) and 151 Bruno
    ''' Lima (1002), both in branch 1.
    ''' </summary>
    Private Shared Function Folha(Optional tipo As Integer = 1, Optional reserva As String = "0") As String()
        ' Builds the seed rows for one open payroll 0101 of competence 202403, valid 01/03–31/03
        ' and paid 05/04/2024, and the two registrations 150 and 151 that map to people 1001 and
        ' 1002. tipo is concatenated unquoted into tflTipoFolha and reserva quoted into
        ' pclReserva, so Folha(tipo:=2, reserva:="1") ends the first insert with ", 2)" and the
        ' PARAMCALC insert with ", '1')". The tests pass 2 for the vacation run and 3 for the
        ' termination run.
        Return {
            "INSERT INTO TIPOFOLHA (tflCodEmpresa, tflCodFolha, tflDenominFolha, tflDenominRotina, tflHabilitado, tflTipoFolha) VALUES ('001', '0101', 'Folha Mensal', 'Folha Mensal', 0, " & tipo & ")",
            "INSERT INTO TIPO_PESSOA (tppCodTipoPessoa, tppDenominacao, tppCodAgrupMatr, tppPesFisCadastro, tppTipoFisJur) VALUES ('01', 'Empregado', '01', 1, 1)",
            "INSERT INTO TIPOFOLHA_TIPOPESSOA (ttpCodEmpresa, ttpTipoFolha, ttpTipoPessoa) VALUES ('001', '0101', '01')",
            "INSERT INTO PARAMCALC (pclCodEmpresa, pclCodFolha, pclDataCompetencia, pclDtInicVigencia, pclDtFimVigencia, pclCaracFolha, pclDataPagto, pclValidFolha, pclReserva) VALUES ('001', '0101', 202403, '2024-03-01', '2024-03-31', 0, '2024-04-05', 0, '" & reserva & "')",
            "INSERT INTO SIS_PARAMCALC_USUARIO (pcuCodUsuario, pcuCodEmpresa, pcuCodFolha, pcuDataCompetencia, pcuDtInicVigencia, pcuCaracFolha, pcuTipoFolhaApr) VALUES ('ADMIN', '001', '0101', 202403, '2024-03-01', 0, '0101')",
            "INSERT INTO PESSOA_PESS (pesCodPessoa, pesNomeExtenso, pesNomeReduzido, pesTipoPessoa, pesNroFilial, pesMatrExterna, pesEmail) VALUES (1001, 'Ana Souza', 'Ana', '01', 1, 150, 'ana@empresa.com.br'), (1002, 'Bruno Lima', 'Bruno', '01', 1, 151, 'bruno@empresa.com.br')",
            "INSERT INTO MATRICULA_EXTERNA (mteCodEmpresa, mteNroFilial, mteCodAgrupMatr, mteCandidato, mteCodPessoa, mteNomeExtenso, mteNroMatrExterno, mteUltSituacao) VALUES ('001', 1, '01', 0, 1001, 'Ana Souza', 150, '01'), ('001', 1, '01', 0, 1002, 'Bruno Lima', 151, '01')"}
    End Function

    ''' <summary>The header of 1001's financial record in the selected payroll, and its net pay (rubric 999) when given.</summary>
    Private Shared Function Ficha(Optional liquido As String = Nothing) As String()
        ' The header row is always written. It copies the payroll key of Folha (0101/0101, 202403,
        ' 01/03–31/03, carac 0) so the financial-record screens and the cheque run find it under
        ' the selected payroll.
        Dim l As New List(Of String) From {
            "INSERT INTO FICHAFINANC_HEADER (fihCodPessoa, fihCodEmpresa, fihNroFilial, fihTipoFolha, fihTipoFolhaSecund, fihDataCompet, fihDtInicVigencia, fihDtFimVigencia, fihCaracFolha, fihDataPagto, fihNomeExtenso, fihNroMatrExterno, fihTipoPessoa, fihCodAgrupMatr, fihCodLotacao, fihCodGRPS) " &
            "VALUES (1001, '001', 1, '0101', '0101', 202403, '2024-03-01', '2024-03-31', 0, '2024-04-05', 'Ana Souza', 150, '01', '01', '01', 1)"}
        ' A detail line is added only when liquido is passed. The text is pasted into SQL as a
        ' numeric literal, so it must use a dot as the decimal separator, as in "2500.00". Without
        ' it the header has no lines, and the callers add their own.
        If liquido IsNot Nothing Then
            l.Add("INSERT INTO FICHAFINANC_DETALHE (finCodPessoa, finTipoFolha, finTipoFolhaSecund, finDataCompet, finDtInicVigencia, finDtFimVigencia, finCaracFolha, finCodigoRubrica, finValorReferencia, finValorMonetario) " &
                  "VALUES (1001, '0101', '0101', 202403, '2024-03-01', '2024-03-31', 0, 999, 0, " & liquido & ")")
        End If
        ' Returned as an array so it can be passed to Juntas with the other seed arrays.
        Return l.ToArray()
    End Function

    ''' <summary>
    ''' Two payment agencies, 0010001 and 2370002, and the paying agency of each person: 1001 is
    ''' paid through 0010001 and 1002 through 2370002. lstBancos lists them in that order, so index
    ''' 0 selects 1001's agency and index 1 selects 1002's, as the formulas asserted later show.
    ''' </summary>
    Private Shared ReadOnly Bancos As String() = {
        "INSERT INTO BANCO_AGENCIA (bcoCodBanco, bcoCodBancoAgencia, bcoHabilitado, bcoNomeAgencia, bcoNomeBanco, bcoTipoBancoAgencia) VALUES ('001', '0010001', 0, 'Centro', 'Banco do Brasil', 1), ('237', '2370002', 0, 'Paulista', 'Bradesco', 1)",
        "INSERT INTO PESSOA_FUNC (pfuCodPessoa, pfuCodBancoPgto, pfuDtInicioContrato) VALUES (1001, '0010001', '2020-02-01'), (1002, '2370002', '2021-05-03')"}

    ''' <summary>
    ''' Flattens the seed arrays in argument order. Folha's rows therefore always precede the extra
    ''' rows a test appends.
    ''' </summary>
    Private Shared Function Juntas(ParamArray listas()() As String) As String()
        Return listas.SelectMany(Function(l) l).ToArray()
    End Function

    ''' <summary>
    ''' Pumps the message loop once so a form opened by the preceding click is registered in
    ''' Application.OpenForms. Returns the first open form of type T, or Nothing. The tests use that
    ''' Nothing to assert that a form did not open.
    ''' </summary>
    Private Shared Function Aberto(Of T As Form)() As T
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

    ''' <summary>Runs the message loop until cond holds or the time is up.</summary>
    Private Shared Function Espera(cond As Func(Of Boolean), Optional segundos As Integer = 15) As Boolean
        ' The deadline is fixed once, before the loop. The condition is tested before each pump,
        ' so a condition that already holds returns True at once with no wait. On timeout the
        ' function returns False instead of throwing, and each caller wraps it in Assert.True with
        ' its own failure text.
        Dim fim = Now.AddSeconds(segundos)
        Do Until cond()
            If Now > fim Then Return False
            ' Pumping lets forms, timers and background completions post their results. The 20 ms
            ' sleep keeps the wait from spinning a core.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    Private Shared Function Msgs() As String
        ' Joins every captured message into one line. Failure texts use it to show what the
        ' program said instead of what the test expected.
        Return String.Join(" | ", Programa.Mensagens)
    End Function




    ''' <summary>The request text the report manager wrote last.</summary>
    Private Shared Function Requisicao() As String
        ' UltimoArquivo is the path of the last request file. An empty path or a missing file
        ' fails the test with the messages attached, rather than with a file-not-found exception.
        Dim arq = CRRelMgr80.CRGerenciadorRelatorios.UltimoArquivo
        Assert.True(arq <> "" AndAlso File.Exists(arq), "no report request; messages: " & Msgs())
        Return File.ReadAllText(arq)
    End Function

    ''' <summary>Presses IMPRIME on the form's toolbar; a new request must be written.</summary>
    Private Shared Function Imprime(f As Object) As String
        ' The path is captured before the click, so the assertion below proves that this click
        ' produced a new request and not one left by an earlier print.
        Dim antes = CRRelMgr80.CRGerenciadorRelatorios.UltimoArquivo
        ' f is typed Object and Option Strict is Off, so CRTBAR1 is resolved late. Any form
        ' exposing that toolbar can be passed.
        f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME)
        Application.DoEvents()
        Assert.True(CRRelMgr80.CRGerenciadorRelatorios.UltimoArquivo <> antes, "nothing printed; messages: " & Msgs())
        Return Requisicao()
    End Function

    ''' <summary>Waits for a message (MsgBox6 or, through the harness, the runtime's MsgBox) containing texto.</summary>
    Private Shared Function Mensagem(texto As String) As Boolean
        ' A substring match waited on for up to 5 seconds. It returns a Boolean so the caller
        ' decides the failure text.
        Return Espera(Function() Programa.Mensagens.Any(Function(x) x.Contains(texto)), 5)
    End Function

    ''' <summary>
    ''' xUnit creates and disposes one instance per test, so this runs after every test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The hook is cleared so that nothing installed for a list choice outlives the test.
        CRPLst80.PL.EscolhaHook = Nothing
        ' Closes the windows the test opened.
        Programa.FechaTudo()
        ' Resets the custom ID set by PagamentoAutonomo, so its extra menu does not appear in
        ' later tests.
        HSIS.CustomID = ""
    End Sub

    '--- Calculation ------------------------------------------------------------------------

    ''' <summary>Opens the calculation dialog, lets it poll every 2 s, presses the button and waits for the end message.</summary>
    Private Shared Function Calcula(botao As Func(Of f77DialogoCalculoSelEmp, Button), fim As String, Optional preenche As Action(Of f77DialogoCalculoSelEmp) = Nothing) As f77DialogoCalculoSelEmp
        ' Fails with the messages when the menu did not open the dialog, for instance because a
        ' payroll rule refused it.
        Dim d = Aberto(Of f77DialogoCalculoSelEmp)()
        Assert.True(d IsNot Nothing, "no calculation dialog; messages: " & Msgs())
        ' The slider value is set before preenche and before the click, so the run starts under
        ' this setting.
        d.Slider1.Value = 1
        ' preenche runs after the slider and before the button press. The fields it fills are
        ' therefore in place when the button handler reads them.
        If preenche IsNot Nothing Then preenche(d)
        botao(d).PerformClick()
        ' Calculation runs take longer than other messages, so the wait is 20 seconds instead of
        ' the 5 that Mensagem uses. The dialog is returned so a second operation can be started in
        ' it.
        Assert.True(Espera(Function() Programa.Mensagens.Any(Function(s) s.Contains(fim)), 20), Msgs())
        Return d
    End Function

    Private Shared Function Controle(campo As String) As Object
        ' campo is concatenated into the SQL, so only column names may be passed. The tests expect
        ' Nothing when station 1 has no control row, which is how DialogoCalculo proves no run
        ' started.
        Return TestDb.Valor("SELECT " & campo & " FROM REM_CONTROLE_CALCULO WHERE NroEstacao = 1")
    End Function

    <Fact>
    Public Sub Calculos_FolhaSelecionada_CtrPdr80ConcluiEMostraSucesso()
        Programa.Entra(Folha())
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuPagOpcFol_000.PerformClick()
        Dim d = Calcula(Function(x) x.cmdCalcula, "Operação concluída com sucesso!")
        Assert.Equal(3, CInt(Controle("Status")))
        Assert.Equal("0101", Controle("CodFolha"))
        Assert.Equal(202403, CInt(Controle("Competencia")))
        Assert.Equal(1, CInt(Controle("SelTipoCalculo")))
        ' The count of two matches the two registrations Folha seeds, both in branch 1.
        Assert.StartsWith("2 matrícula(s)", CStr(Controle("ProgProcesso")))
        ' After the run the dialog shows the calculate button again and hides the cancel button,
        ' so it is ready for another operation.
        Assert.True(d.cmdCalcula.Visible)
        Assert.False(d.cmdCancelaOperacao.Visible)
        ' A second operation in the same dialog: the run left the registration range at "0".
        Programa.Mensagens.Clear()
        Calcula(Function(x) x.cmdVerifTotal, "Operação concluída com sucesso!")
        ' The Operacao value written by the totality check is the same one the toolbar test reads.
        Assert.Equal(2, CInt(Controle("Operacao")))
    End Sub

    <Fact>
    Public Sub Calculos_AlteracaoSalarialProgramada_PendenciasAntesDoDialogo()
        ' A single pending salary change for 1001 in 202403 makes the pendencies form appear
        ' before the dialog.
        Programa.Entra(Juntas(Folha(), {"INSERT INTO CES_SALARIO_ALTPROG (CodEmpresa, CodPessoa, CodServico, Competencia, Executado, SalarioAtual, SalarioProposto) VALUES ('001', 1001, 1, 202403, 0, 3000.00, 3500.00)"}))
        Dim m = Programa.AbreMDIComEmpresa()
        Dim lista As String() = Nothing
        ' Cancela stops before the dialog; Continua goes on to it.
        Programa.QuandoAbrir(Of f76PendenciasCalculo)(Sub(p)
                                                            lista = p.List1.Items.Cast(Of Object)().Select(Function(x) x.ToString()).ToArray()
                                                            p.cmdCancela.PerformClick()
                                                        End Sub)
        m.mnuPagOpcFol_000.PerformClick()
        ' The counts match the seed: one salary change row gives "001", and no benefit changes
        ' gives "000".
        Assert.Equal({"001 Alteração salarial programada", "000 Alterações benefícios programadas"}, lista)
        Assert.Null(Aberto(Of f77DialogoCalculoSelEmp)())
        ' Registering again replaces the reaction. Continua is now pressed, and the same menu
        ' reaches the dialog.
        Programa.QuandoAbrir(Of f76PendenciasCalculo)(Sub(p) p.cmdContinua.PerformClick())
        m.mnuPagOpcFol_000.PerformClick()
        Assert.NotNull(Aberto(Of f77DialogoCalculoSelEmp)())
    End Sub

    <Fact>
    Public Sub Ferias_Calculos_IntervaloDeFeriasVaiAoCtrPdr80()
        ' A type-2 payroll is the one the vacation menu accepts. Calculos_RegrasDaFolha shows the
        ' other menus refusing it.
        Programa.Entra(Folha(tipo:=2))
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuPagOpcFer_004.PerformClick()
        Calcula(Function(x) x.cmdCalcula, "Operação concluída com sucesso!",
                Sub(d)
                    ' The vacation frame is enabled only because the dialog was opened from the
                    ' vacation menu.
                    Assert.True(d.frFerias.Enabled)
                    ' The date range counts only with this box checked. The dd/MM/yyyy texts come
                    ' back unchanged in SelDtInicio and SelDtFinal.
                    d.chkFerData.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
                    d.txeDataIniFer.Text = "04/03/2024"
                    d.txeDataFimFer.Text = "18/03/2024"
                End Sub)
        ' The termination run writes 3 here. The plain payroll run writes 1, so this value shows
        ' which menu opened the dialog.
        Assert.Equal(2, CInt(Controle("SelTipoCalculo")))
        Assert.Equal("04/03/2024", Controle("SelDtInicio"))
        Assert.Equal("18/03/2024", Controle("SelDtFinal"))
        Assert.Equal(3, CInt(Controle("Status")))
    End Sub

    <Fact>
    Public Sub Rescisao_Calculos_UmaMatriculaComDatasDeRescisao()
        Programa.Entra(Folha(tipo:=3))
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuPagOpcRes_002.PerformClick()
        Calcula(Function(x) x.cmdCalcula, "Operação concluída com sucesso!",
                Sub(d)
                    Assert.True(d.frRescisao.Enabled)
                    ' In this dialog list index 1 stands for branch 1, as the NroFilial assertion
                    ' shows. The payroll-document forms use index 0 for the same branch.
                    d.cbFilial.ListIndex = 1
                    ' Only the initial registration is typed, yet SelMatrFinal is also 151. The
                    ' run covers exactly one registration, hence "1 matrícula(s)".
                    d.txMatrI.Text = "151"
                    d.chkResData.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
                    d.txeDataIniRsc.Text = "01/03/2024"
                    d.txeDataFimRsc.Text = "31/03/2024"
                End Sub)
        Assert.Equal(3, CInt(Controle("SelTipoCalculo")))
        Assert.Equal(151, CInt(Controle("SelMatrInicial")))
        Assert.Equal(151, CInt(Controle("SelMatrFinal")))
        Assert.Equal(1, CInt(Controle("NroFilial")))
        Assert.StartsWith("1 matrícula(s)", CStr(Controle("ProgProcesso")))
    End Sub

    <Fact>
    Public Sub ToolbarCalculo_VerificaTotalidade_ConcluiPeloCtrPdr80()
        Programa.Entra(Folha())
        Dim m = Programa.AbreMDIComEmpresa()
        ' Toolbar button 18 opens the same calculation dialog as the menu.
        m.Toolbar_Button18.PerformClick()
        Calcula(Function(x) x.cmdVerifTotal, "Operação concluída com sucesso!")
        Assert.Equal(2, CInt(Controle("Operacao")))
        Assert.Equal("Verificação de totalidade concluído", Controle("ProgFase"))
        ' The text is built from payroll 0101 shown as 01.01 and competence 202403 shown as
        ' 2024/03.
        Assert.Contains(Programa.Mensagens, Function(s) s.StartsWith("Verificação de Totalidade: Folha 01.01 Compet. 2024/03"))
    End Sub

    <Fact>
    Public Sub DialogoCalculo_ParametrosFaltandoOuErrados_NaoDisparaCalculo()
        Programa.Entra(Folha())
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuPagOpcFol_000.PerformClick()
        Dim d = Aberto(Of f77DialogoCalculoSelEmp)()
        ' A final registration before the first one.
        d.cbFilial.ListIndex = 1
        d.txMatrI.Text = "151"
        d.txMatrF.Text = "150"
        d.cmdCalcula.PerformClick()
        Assert.Contains("Mensagem nº 143.", Programa.Mensagens)
        ' A final lotação without the first one.
        d.txMatrI.Text = ""
        d.txLotacFinal.Text = "0102"
        d.cmdCalcula.PerformClick()
        Assert.Contains("Informe a lotação inicial!", Programa.Mensagens)
        ' No control row was written, so neither refused click started a run. The calculate button
        ' stays visible as after a normal run.
        Assert.Null(Controle("Status"))
        Assert.True(d.cmdCalcula.Visible)
    End Sub

    <Fact>
    Public Sub Calculos_RegrasDaFolha_TipoErradoFechadaOuSemSelecao()
        ' A vacation payroll (type 2) is refused by Folha › Cálculos and by Rescisão › Cálculos.
        Programa.Entra(Folha(tipo:=2))
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuPagOpcFol_000.PerformClick()
        m.mnuPagOpcRes_002.PerformClick()
        ' The assertions compare the whole message list, so the list must hold only messages
        ' issued since the latest Programa.Entra. Each refusal adds exactly one message and opens
        ' no dialog.
        Assert.Equal({"Mensagem nº 121.", "Mensagem nº 121."}, Programa.Mensagens.ToArray())
        Assert.Null(Aberto(Of f77DialogoCalculoSelEmp)())
        ' A closed payroll refuses every calculation, also from the toolbar.
        Programa.Entra(Folha(reserva:="1"))
        m = Programa.AbreMDIComEmpresa()
        Assert.Equal("Encerrada", m.stBar_Panel6.Text)
        m.mnuPagOpcFol_000.PerformClick()
        m.Toolbar_Button18.PerformClick()
        Assert.Equal({"Mensagem nº 462.", "Mensagem nº 462."}, Programa.Mensagens.ToArray())
        ' No payroll selected.
        Programa.Entra()
        m = Programa.AbreMDIComEmpresa()
        m.mnuPagOpcFer_004.PerformClick()
        Assert.Equal({"Mensagem nº 131."}, Programa.Mensagens.ToArray())
        Assert.Null(Aberto(Of f77DialogoCalculoSelEmp)())
    End Sub

    '--- Payroll documents ---------------------------------------------------------------

    <Fact>
    Public Sub RecibosDePagamento_ModeloEFilial_ImprimeRecibo()
        ' The RELDOC_DETAL row with code 01 is the model that Escolhe("01") picks from the list
        ' opened by cmdPLst(1). Its name fills txNmRel, and its file name, rrrcpg01, becomes the
        ' report.
        Programa.Entra(Juntas(Folha(), {"INSERT INTO RELDOC_DETAL (rldCodIdent, rldCodDetal, rldDenominacao, rldNomeArquivo) VALUES ('RECPAGTO', '01', 'Recibo padrão', 'rrrcpg01')"}))
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuPagOpcFol_002.PerformClick()
        Dim f = Aberto(Of f76ReciboPagtoImp)()
        ' The choice is prepared before the list button is pressed, because the list is answered
        ' while PerformClick runs.
        Escolhe("01")
        f.cmdPLst(1).PerformClick()
        Assert.Equal("Recibo padrão", f.txNmRel.Text)
        f.optOpc(1).Value = True
        f.cbFilial.ListIndex = 0
        f.txMens1.Text = "Bom trabalho"
        Dim r = Imprime(f)
        Assert.Contains("Relatório: rrrcpg01", r)
        ' Every term comes from the seed. Company 001, competence 202403, payroll 0101 and carac 0
        ' come from PARAMCALC, branch 1 comes from list index 0, and the vigência bounds are 01/03
        ' and 31/03/2024.
        Assert.Contains("Fórmula de seleção: {FICHAFINANC_HEADER.fihCodEmpresa} = '001' AND {FICHAFINANC_HEADER.fihDataCompet} =202403 and {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0101'  and {FICHAFINANC_HEADER.fihCaracFolha} = 0 and {FICHAFINANC_HEADER.fihNroFilial} = 1 and {FICHAFINANC_HEADER.fihDtInicVigencia} >= Date(2024,3,1)  and {FICHAFINANC_HEADER.fihDtFimVigencia} <= Date(2024,3,31)", r)
        Assert.Contains("[0] NomEmpr = 'Empresa Modelo Ltda'", r)
        Assert.Contains("[14] DtCompetAux = '202403'", r)
        ' The message typed in txMens1 travels as formula 15 of the request.
        Assert.Contains("[15] FMens1 = 'Bom trabalho'", r)
    End Sub

    <Fact>
    Public Sub RelacaoDeCredito_BancoEFilialEscolhidos_ImprimeRelacaoEGravaReserva()
        Programa.Entra(Juntas(Folha(), Bancos))
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuPagOpcFol_003.PerformClick()
        Dim f = Aberto(Of f76RelBancImpNew)()
        ' This option loads both seeded agencies into lstBancos, hence the count of 2.
        f.opTpBanco(0).PerformClick()
        Assert.Equal(2, f.lstBancos.ListCount)
        ' Index 1 is agency 2370002, which is the only agency in the selection formula.
        f.lstBancos.Selected(1) = True
        f.cbFilial.ListIndex = 1
        f.chkQbrPagAgencia.Value = CheckState.Checked
        Dim r = Imprime(f)
        Assert.Contains("Relatório: rrrban", r)
        Assert.Contains("and {FICHAFINANC_HEADER.fihNroFilial} =1", r)
        Assert.Contains("AND ({BANCO_AGENCIA.bcoCodBancoAgencia} = '2370002') AND {BANCO_AGENCIA.bcoTipoBancoAgencia} = 1", r)
        Assert.Contains("[2] Periodo = 'Filial: 1'", r)
        ' Printing writes bcoReserva on the chosen agency. A non-null value there proves that the
        ' print reached the database and not only the report.
        Assert.False(IsDBNull(TestDb.Valor("SELECT bcoReserva FROM BANCO_AGENCIA WHERE bcoCodBancoAgencia = '2370002'")))
    End Sub

    <Fact>
    Public Sub ChequesDePagamento_LiquidoDesdobrado_GravaChequesEImprime()
        ' Net pay 2500.00 split into cheques of at most 1000 gives 1000, 1000 and 500. Numbered
        ' from 100, they become cheques 100, 101 and 102, and the 500 remainder is the third.
        Programa.Entra(Juntas(Folha(), Bancos, Ficha("2500.00"), {"INSERT INTO RELDOC_DETAL (rldCodIdent, rldCodDetal, rldDenominacao, rldNomeArquivo) VALUES ('CHQPAGTO', '01', 'Cheque BB', 'rrchbb')"}))
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuPagOpcFol_004.PerformClick()
        Dim f = Aberto(Of f76ChequePagImp)()
        ' Index 0 is agency 0010001, the paying agency of 1001. That puts the record seeded with
        ' the net pay inside the selection.
        f.lstBancos.Selected(0) = True
        f.txVlrDesdbr.Text = "1000"
        f.txNroPrimChq.Text = "100"
        Escolhe("01")
        f.cmdPlst(1).PerformClick()
        f.cbFilial.ListIndex = 0
        ' cmdImprime is pressed directly instead of through the toolbar. Requisicao then reads the
        ' latest request without the before/after check that Imprime makes.
        f.cmdImprime.PerformClick()
        Application.DoEvents()
        Assert.Equal(3L, CLng(TestDb.Valor("SELECT COUNT(*) FROM CHEQUE_PAGTO WHERE chqCodPessoa = 1001")))
        ' GROUP_CONCAT ordered by chqNroSeq shows the numbers are consecutive in the order the
        ' cheques were split.
        Assert.Equal("100,101,102", CStr(TestDb.Valor("SELECT GROUP_CONCAT(chqNroCheque ORDER BY chqNroSeq) FROM CHEQUE_PAGTO")))
        Assert.Equal(500D, CDec(TestDb.Valor("SELECT chqValorMonetario FROM CHEQUE_PAGTO WHERE chqNroSeq = 3")))
        Dim r = Requisicao()
        Assert.Contains("Relatório: rrchbb", r)
        Assert.Contains("Fórmula de seleção: {CHEQUE_PAGTO.chqCodEmpresa} = '001' and {LOTACAO.lotCodEmpresa} in ['001', ''] and {CHEQUE_PAGTO.chqDataCompet} =202403 and {CHEQUE_PAGTO.chqTipoFolhaSecund} = '0101'  and  {CHEQUE_PAGTO.chqDtInicVigencia} >= Date(2024,3,1) and {CHEQUE_PAGTO.chqCaracFolha} = 0 AND {FICHAFINANC_HEADER.fihNroFilial} = 1 AND {CHEQUE_PAGTO.chqDtFimVigencia} <= Date(2024,3,31) AND ({PESSOA_FUNC.pfuCodBancoPgto} = '0010001')", r)
    End Sub

    <Fact>
    Public Sub ImagemDaFolha_QuebraPorGPSNaFilial_ImprimeComMascaras()
        Programa.Entra(Folha())
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuPagOpcFol_005.PerformClick()
        Dim f = Aberto(Of f76FolhaPagImprime)()
        ' The second break option is the one whose request carries the branch and CEI masks
        ' asserted below.
        f.optQuebra(1).Value = True
        f.optOpc(1).Value = True
        f.cbFilial.ListIndex = 0
        Dim r = Imprime(f)
        Assert.Contains("Relatório: rrflgr", r)
        Assert.Contains("{FICHAFINANC_HEADER.fihCaracFolha} = 0 AND {FICHAFINANC_HEADER.fihNroFilial} = 1 AND {FICHAFINANC_HEADER.fihDtFimVigencia} <= Date(2024,3,31)", r)
        Assert.Contains("[2] maskImpFilial = 'XX.XXX.XXX/XXXX-XX'", r)
        Assert.Contains("[3] maskImpCEI = 'XX.XXX.XXXXX/XX'", r)
    End Sub

    <Fact>
    Public Sub MemoriaDeCalculo_PorGrupoDeRubricas_ImprimeComSubRelatorio()
        Programa.Entra(Folha())
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuPagOpcFol_006.PerformClick()
        Dim f = Aberto(Of f76MemoriaCalculoImp)()
        ' The group-of-rubrics option adds the group filter to the main formula and to the
        ' InfCompl sub-report.
        f.opTpRel(1).Value = True
        Dim r = Imprime(f)
        Assert.Contains("Relatório: rrmemn", r)
        Assert.Contains("{MEMORIA_CALCULO.memDataCompet} =202403 and{MEMORIA_CALCULO.memTipoFolhaSecund} = '0101'", r)
        Assert.Contains("AND {GRUPAMENTO_RUBRICA.GRRCODGRUPO}  = 15", r)
        Assert.Contains("Sub-relatório: InfCompl", r)
        Assert.Contains("Fórmula de seleção: {GRUPAMENTO_RUBRICA.GRRCODGRUPO} = 15", r)
    End Sub

    <Fact>
    Public Sub PagamentoAutonomo_FolhaMarcadaNaCompetencia_ImprimeRecibo()
        Programa.Entra(Juntas(Folha(), {"INSERT INTO RELDOC_DETAL (rldCodIdent, rldCodDetal, rldDenominacao, rldNomeArquivo) VALUES ('RECPAGTO', '02', 'Recibo de autônomo', 'rrrcau')"}))
        ' The custom ID is set before the window opens, because the menu's Available state is
        ' checked right after. Dispose resets it.
        HSIS.CustomID = "CST0200"
        Dim m = Programa.AbreMDIComEmpresa()
        Assert.True(m.mnuPagOpcFol_007.Available)
        m.mnuPagOpcFol_007.PerformClick()
        Dim f = Aberto(Of f76RecPagAutonomos)()
        f.txeCompet.Text = "202403"
        ' Searching competence 202403 lists the seeded payroll as 01.01 in row 1.
        f.cmdBuscaFolhas.PerformClick()
        Assert.Equal("01.01", f.grCot.get_TextMatrix(1, 0))
        ' Clicking column 2 of that row marks the payroll. Its key then forms the parenthesised
        ' group at the end of the formula.
        ClicaCelula(f.grCot, 1, 2)
        Escolhe("02")
        f.cmdPlst(1).PerformClick()
        ' Registration 150 is translated to person 1001, which is the value that appears in
        ' fihCodPessoa.
        f.txMatric.Text = "150"
        Dim r = Imprime(f)
        Assert.Contains("Relatório: rrrcau", r)
        Assert.Contains("Fórmula de seleção: {FICHAFINANC_HEADER.fihCodEmpresa} = '001' AND {FICHAFINANC_HEADER.fihDataCompet} =202403 and {FICHAFINANC_HEADER.fihCodPessoa} =1001 AND (({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0101' AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(2024,3,1) AND {FICHAFINANC_HEADER.fihDtFimVigencia} = Date(2024,3,31) AND {FICHAFINANC_HEADER.fihCaracFolha} = 0))", r)
        ' General: every worker, still of the current company only.
        f.optOpcRel(0).Value = True
        Assert.Contains("Fórmula de seleção: {FICHAFINANC_HEADER.fihCodEmpresa} = '001' AND {FICHAFINANC_HEADER.fihDataCompet} =202403 AND ((", Imprime(f))
    End Sub

    <Fact>
    Public Sub SolicitacaoAdiantamento13_Calcular_AprovaSolicitacaoEAbreCalculo()
        ' Request 7 asks for 50% for person 1001 and starts with Status 0.
        Programa.Entra(Juntas(Folha(), {"INSERT INTO REM_SOLICITACAO_ADTO13 (CodEmpresa, NroSolicitacao, CodPessoaAdto13, CodSolicitante, DataInclusao, PercentualAdto13, OrigemSolicitacao, Status, DataPagamento) VALUES ('001', 7, 1001, 1002, '2024-03-10', 50, 0, 0, '2024-03-20')"}))
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuPagOpcFol_008.PerformClick()
        Dim f = Aberto(Of f77CadSolicAdto13)()
        ' Column 2 shows the registration and name of the requested person, 150 for 1001.
        Assert.Equal("150-Ana Souza", f.grGrid.get_TextMatrix(1, 2))
        ' Selecting the row is what enables cmdEfetiva.
        ClicaCelula(f.grGrid, 1, 0)
        Assert.True(f.cmdEfetiva.Enabled)
        f.cmdEfetiva.PerformClick()
        ' Confirming moves the status from 0 to 1, leaves the percentage at 50, and opens the
        ' calculation dialog.
        Assert.Equal(1, CInt(TestDb.Valor("SELECT Status FROM REM_SOLICITACAO_ADTO13 WHERE NroSolicitacao = 7")))
        Assert.Equal(50, CInt(TestDb.Valor("SELECT PercentualAdto13 FROM REM_SOLICITACAO_ADTO13 WHERE NroSolicitacao = 7")))
        Assert.NotNull(Aberto(Of f77DialogoCalculoSelEmp)())
    End Sub

    '--- Financial record -------------------------------------------------------------------

    <Fact>
    Public Sub FichaFinanceira_ColaboradorEscolhido_GravaOcorrencia()
        ' Rubric 20 has two lines of the same item: from 01/03 (100,00) and from 16/03 (200,00). The form
        ' takes the start date of the first line shown: rubric 1, from 01/03, comes first.
        Programa.Entra(Juntas(Folha(), Ficha(), {"INSERT INTO RUBRICA (rubCodEmpresa, rubCodigoRubrica, rubDenominacao, rubNomeReduzido, rubTipo, rubHabilitada) VALUES ('001', 10, 'Salário', 'Salário', 'P', 0), ('001', 1, 'Dias Trabalhados', 'Dias', 'P', 0), ('001', 20, 'Horas Extras', 'H.Extras', 'P', 0)",
            "INSERT INTO FICHAFINANC_DETALHE (finCodPessoa, finTipoFolha, finTipoFolhaSecund, finDataCompet, finDtInicVigencia, finDtFimVigencia, finCaracFolha, finCodigoRubrica, finValorReferencia, finValorMonetario) " &
            "VALUES (1001, '0101', '0101', 202403, '2024-03-01', '2024-03-31', 0, 1, 30, 0), (1001, '0101', '0101', 202403, '2024-03-01', '2024-03-31', 0, 20, 0, 100), (1001, '0101', '0101', 202403, '2024-03-16', '2024-03-31', 0, 20, 0, 200)"}))
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuPagOpc_009.PerformClick()
        Dim f = Aberto(Of f76FichaFinanceira)()
        Assert.Equal("01.01", f.txeTpFol.Text)
        ' Choosing registration 150 in the record opens the occurrence form for person 1001.
        EscolheMatricula(f.CRMATR1, "150")
        Dim o = Aberto(Of f76FichaFinancOcorrencia)()
        Assert.True(o IsNot Nothing, "no occurrence form; messages: " & Msgs())
        o.txRub.Text = "10"
        o.txRef.Text = "30"
        ' The form takes the comma as the decimal separator, while the SQL seeds use a dot.
        o.txVal.Text = "3500,00"
        o.cmdGrava.PerformClick()
        Assert.Equal(3500D, CDec(TestDb.Valor("SELECT finValorMonetario FROM FICHAFINANC_DETALHE WHERE finCodPessoa = 1001 AND finCodigoRubrica = 10 AND finDataCompet = 202403 AND finTipoFolhaSecund = '0101'")))
        ' The reference value is saved alongside the amount.
        Assert.Equal(30D, CDec(TestDb.Valor("SELECT finValorReferencia FROM FICHAFINANC_DETALHE WHERE finCodPessoa = 1001 AND finCodigoRubrica = 10")))
        ' Deleting the 01/03 line of rubric 20 (the row showing 100) keeps its 16/03 line.
        ClicaCelula(o.Grid1, Enumerable.Range(1, 4).First(Function(r) o.Grid1.get_TextMatrix(r, 4).StartsWith("100,")), 0)
        ' Selecting a row loads its rubric into the entry fields, so the delete acts on that line.
        Assert.Equal("20", o.txRub.Text)
        o.cmdExclui.PerformClick()
        ' The message confirms the deletion.
        Assert.Contains("Mensagem nº 12.", Programa.Mensagens)
        Assert.Equal(0L, CLng(TestDb.Valor("SELECT COUNT(*) FROM FICHAFINANC_DETALHE WHERE finCodigoRubrica = 20 AND finDtInicVigencia = '2024-03-01'")))
        Assert.Equal(200D, CDec(TestDb.Valor("SELECT finValorMonetario FROM FICHAFINANC_DETALHE WHERE finCodigoRubrica = 20 AND finDtInicVigencia = '2024-03-16'")))
    End Sub

    <Fact>
    Public Sub FichaFinanceira_SemCabecalho_RecusaLancamentoAteGravarCabecalho()
        Programa.Entra(Juntas(Folha(), {"INSERT INTO RUBRICA (rubCodEmpresa, rubCodigoRubrica, rubDenominacao, rubNomeReduzido, rubTipo, rubHabilitada) VALUES ('001', 10, 'Salário', 'Salário', 'P', 0)"}))
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuPagOpc_009.PerformClick()
        EscolheMatricula(Aberto(Of f76FichaFinanceira)().CRMATR1, "150")
        Dim o = Aberto(Of f76FichaFinancOcorrencia)()
        ' Person 1001 has no header in this seed, so the form warns as soon as it opens.
        Assert.Contains("Mensagem nº 341.", Programa.Mensagens)
        ' An unknown rubric, then a known one without the header.
        o.txRub.Text = "99"
        o.cmdGrava.PerformClick()
        Assert.Contains("Mensagem nº 93.", Programa.Mensagens)
        o.txRub.Text = "10"
        o.txVal.Text = "100,00"
        o.cmdGrava.PerformClick()
        Assert.Contains("Mensagem nº 338.", Programa.Mensagens)
        ' Neither refused attempt wrote a line.
        Assert.Equal(0L, CLng(TestDb.Valor("SELECT COUNT(*) FROM FICHAFINANC_DETALHE")))
        ' Cabeçalho: a header typed in (No to "from the register"), saved with Sai.
        Programa.Respostas.Enqueue(MsgBoxResult.No)
        Programa.QuandoAbrir(Of f76FichaFinancCabec)(
            Sub(c)
                c.txNome.Text = "Ana Souza"
                c.txeDataPagto.Text = "05/04/2024"
                c.txCdReceb.Text = "1" : c.txCdMObra.Text = "1" : c.txCdGRPS.Text = "1" : c.txTpSal.Text = "M"
                c.txCodEmpresa.Text = "001" : c.txNroFilial.Text = "1" : c.txNroMatric.Text = "150"
                c.txCdCargo.Text = "C1" : c.txSalario.Text = "3500" : c.txDepSF.Text = "0" : c.txDepIR.Text = "1"
                c.txCdHor.Text = "H1" : c.txHsFis.Text = "220" : c.txHsDia.Text = "8" : c.txNroReg.Text = "15"
                c.txTpBenef.Text = "1" : c.txCdLotac.Text = "01" : c.txCdSind.Text = "1"
                ' The handler fills every header field before saving, so the header is saved with
                ' the values asserted below.
                c.CRTBAR1.CR_ClicaBotao(1)
            End Sub)
        o.cmdDadosFunc.PerformClick()
        ' The header now exists under the selected payroll, and the entry refused earlier is
        ' accepted.
        Assert.Equal("Ana Souza", TestDb.Valor("SELECT fihNomeExtenso FROM FICHAFINANC_HEADER WHERE fihCodPessoa = 1001 AND fihDataCompet = 202403 AND fihTipoFolhaSecund = '0101'"))
        Assert.Equal("C1", TestDb.Valor("SELECT fihCodCargo FROM FICHAFINANC_HEADER WHERE fihCodPessoa = 1001"))
        o.txRub.Text = "10"
        o.txVal.Text = "100,00"
        o.cmdGrava.PerformClick()
        Assert.Equal(100D, CDec(TestDb.Valor("SELECT finValorMonetario FROM FICHAFINANC_DETALHE WHERE finCodPessoa = 1001 AND finCodigoRubrica = 10")))
    End Sub

    '--- Consignado Linx (menu hidden) -------------------------------------------------------

    Private Shared ReadOnly ParametrosLinx As String() = {
        "INSERT INTO PARAMETRO_INSTALACAO (parInsNroSequencial, parInsNomeParametro, parInsConteudoParam) VALUES (99, 'Token ConsigaLinx', 'tok-123')",
        "INSERT INTO PARAMETRO_EMPRESA (parEmpCodEmpresa, parEmpNroSequencial, parEmpConteudoParam) VALUES ('001', 87, '1')"}

    <Fact>
    Public Sub ConsignadoLinx_ExportaColaboradores_MostraRecusaDoServico()
        ' The rows provide a token, the company parameter and a CPF for each employee. The test
        ' expects the service to be unreachable and checks only how that failure is reported.
        Programa.Entra(Juntas(Folha(), Bancos, ParametrosLinx, {"INSERT INTO PESSOA_FISICA (pfiCodPessoa, pfiCPFNumeroDigito) VALUES (1001, '52998224725'), (1002, '11144477735')"}))
        Dim m = Programa.AbreMDIComEmpresa()
        ' The parent menu is hidden, yet PerformClick on its item still opens the export form.
        Assert.False(m.mnuPagOpc_010.Available)
        m.mnuConsgLinxOpcLicP_001.PerformClick()
        Dim f = Aberto(Of f77ConsigaLinxExportaColaborador)()
        Assert.True(f IsNot Nothing, "no export form; " & Msgs())
        ' Each of the two seeded employees gets one row.
        Assert.True(2 = f.grGrid.Rows.Count, Msgs())
        f.btnSelecionarTodos.PerformClick()
        f.btnExportar.PerformClick()
        Assert.True(Mensagem("Processo concluído com erros, revise o campo Status"), Msgs())
        ' The service error is written into the StatusAPI cell of the row.
        Assert.Contains("Serviço ConsigaLinx não pode ser acessado", CStr(f.grGrid.Rows(0).Cells("StatusAPI").Value))
    End Sub

    <Fact>
    Public Sub ConsignadoLinx_SemToken_AvisaEFechaExportacao()
        Programa.Entra(Folha())
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuConsgLinxOpcLicP_001.PerformClick()
        Assert.True(Mensagem("É necessário informar o código Token para continuar."), Msgs())
        ' Without the token rows the form warns and then closes itself, which the wait observes.
        Assert.True(Espera(Function() Aberto(Of f77ConsigaLinxExportaColaborador)() Is Nothing, 5))
    End Sub

    <Fact>
    Public Sub ConsignadoLinx_VisualizarParcelas_MostraParcelasRecusaNotificacaoEImprime()
        ' Lot L77 of competence 202403 holds one parcel of 100.00 for person 1001.
        Programa.Entra(Juntas(Folha(), ParametrosLinx, {
            "INSERT INTO CONSIGALINX_INFORME_HEADER (IPHCODEMPRESA, IPHCOMPETENCIA, iphIdLote, iphTotalPrevisto) VALUES ('001', 202403, 'L77', 100.00)",
            "INSERT INTO CONSIGALINX_INFORME_PARCELA (ipdIdLote, ipdIdParcela, ipdCodPessoa, ipdIdContrato, ipdDataVencimento, ipdValor, ipdValorIncluidoNaFolha, ipdStatusDesconto, ipdStatusNotifRepasse) VALUES ('L77', 'P1', 1001, 'C-9', '2024-03-31', 100.00, 100.00, 1, 1)"}))
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuConsgLinxOpcLicP_002.PerformClick()
        Dim f = Aberto(Of f77ConsigaLinxVisualizarParcelas)()
        Assert.True(Espera(Function() f.grGrid.Rows.Count > 0, 5), Msgs())
        ' Column 1 shows the name of the person behind ipdCodPessoa.
        Assert.Equal("Ana Souza", f.grGrid.Rows(0).Cells(1).Value)
        Assert.Equal("L77", f.lblIdLote.Text)
        Assert.True(Mensagem("Existe 1 parcela não descontada ou descontada parcialmente."), Msgs())
        f.btnEnviarNotificacoes.PerformClick()
        Assert.True(Mensagem("Ocorreu um erro ao tentar repassar a confirmação das parcelas"), Msgs())
        ' The generic error message comes first, and the service error follows as the last
        ' message.
        Assert.Contains("Serviço ConsigaLinx não pode ser acessado", Programa.Mensagens.Last())
        Dim r = Imprime(f)
        Assert.Contains("Relatório: rrclParcelas", r)
        Assert.Contains("Fórmula de seleção: {CONSIGALINX_INFORME_HEADER.IPHCODEMPRESA} = '001' And {CONSIGALINX_INFORME_HEADER.IPHCOMPETENCIA} = 202403", r)
    End Sub

    <Fact>
    Public Sub ConsignadoLinx_Relatorios_AnaliseDeCreditoImprimeColaboradores()
        ' The salaries belong to both employees, and both codes appear in the IN list of the
        ' credit-analysis formula.
        Programa.Entra(Juntas(Folha(), Bancos, {"INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa, pffValorSalario) VALUES (1001, 3500.00), (1002, 4200.00)"}))
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuConsgLinxOpcLicP_003.PerformClick()
        Dim f = Aberto(Of f77ConsigaLinxRelatorio)()
        Assert.True(f IsNot Nothing, Msgs())
        Dim r = Imprime(f)
        Assert.Contains("Relatório: rrclac", r)
        Assert.Contains("Fórmula de seleção: {MATRICULA_EXTERNA.mteCodPessoa} IN [1001,1002]", r)
    End Sub

End Class
