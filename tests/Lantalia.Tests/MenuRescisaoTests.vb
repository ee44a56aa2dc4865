Option Strict Off
Option Explicit On

Imports CR77LibLogin

''' <summary>Pagamentos › Rescisão: selection, collective selection, documents, GRRF, requests.</summary>
Public Class MenuRescisaoTests

    ''' <summary>An employee of company 001, branch 1, type 01 (admitted 01/03/2020, hours H1).</summary>
    Private Shared Function Colaborador(cod As Integer, matr As Integer, nome As String, Optional lotacao As String = "0101", Optional admissao As String = "2020-03-01") As String()
        ' Returns four inserts that share one person code, cod: external registration, person,
        ' employment contract and personal employment data. Every row uses company 001, branch 1
        ' and grouping 01, which match the rows in Base and Folha. nome, lotacao and admissao go
        ' into the SQL verbatim inside single quotes. A test that needs another workplace or
        ' admission date passes lotacao or admissao. For example, admissao:="2024-06-10" yields
        ' someone admitted after a May termination.
        Return {
            $"INSERT INTO MATRICULA_EXTERNA (mteCandidato, mteCodAgrupMatr, mteCodEmpresa, mteCodPessoa, mteNomeExtenso, mteNroFilial, mteNroMatrExterno, mteUltSituacao) VALUES (0, '01', '001', {cod}, '{nome}', 1, {matr}, '01')",
            $"INSERT INTO PESSOA_PESS (pesCodPessoa, pesNomeExtenso, pesTipoPessoa, pesNroFilial, pesMatrExterna) VALUES ({cod}, '{nome}', '01', 1, {matr})",
            $"INSERT INTO PESSOA_FUNC (pfuCodPessoa, pfuDtInicioContrato, pfuCodLotacao, pfuCodGRPS, pfuTipoContrato) VALUES ({cod}, '{admissao}', '{lotacao}', 1, '1')",
            $"INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa, pffCodHorario, pffPerAquisitivo, pffCodCargo, pffCodSindicato) VALUES ({cod}, 'H1', '2024-03-01', '10', '')"}
    End Function

    ''' <summary>
    ''' Rows every scenario needs: person type 01 with grouping 01, as used by Colaborador; hours
    ''' group G1 (44 weekly, 220 monthly, 8 daily); hours H1 inside G1, which is the schedule
    ''' Colaborador assigns; and vacation parameter 5 set to '0'.
    ''' </summary>
    Private Shared ReadOnly Base As String() = {
        "INSERT INTO TIPO_PESSOA (tppCodTipoPessoa, tppDenominacao, tppPesFisCadastro, tppTipoFisJur, tppCodAgrupMatr) VALUES ('01', 'Empregado', 1, 1, '01')",
        "INSERT INTO RGL_GRUPO_HORARIO (CHSemanal, CodEmpresa, CodGrupo, CHMensal, CHDiaria) VALUES (44, '001', 'G1', 220, 8)",
        "INSERT INTO RGL_HORARIO (CodEmpresa, CodGrupo, CodHorario, Descricao, Habilitado, TipoJornada) VALUES ('001', 'G1', 'H1', 'Comercial', 1, 0)",
        "INSERT INTO PARAMETRO_FERIAS (parFerNroParametro, parFerNroOcorPar, parFerDescricao, parFerValor) VALUES (5, 1, 'Deduz faltas', '0')"}

    ''' <summary>Payrolls 0101 (monthly, type 1) and 0301 (termination, type 3) of 2024/05, and the user's selected one (folha).</summary>
    Private Shared Function Folha(folhaSelecionada As String) As String()
        ' Both payrolls share the 2024/05 competence and period, and they differ in payment date.
        ' Only the SIS_PARAMCALC_USUARIO row depends on the argument, so a test chooses which
        ' payroll user ADMIN has selected. "0301" enables the termination documents, while "0101"
        ' is used to prove they are refused.
        Return {
            "INSERT INTO TIPOFOLHA (tflCodEmpresa, tflCodFolha, tflDenominRotina, tflTipoFolha, tflHabilitado) VALUES ('001', '0101', 'Mensal', 1, 1), ('001', '0301', 'Rescisão', 3, 1)",
            "INSERT INTO PARAMCALC (pclCodEmpresa, pclCodFolha, pclDataCompetencia, pclDtInicVigencia, pclDtFimVigencia, pclCaracFolha, pclValidFolha, pclDataPagto) VALUES " &
                "('001', '0101', 202405, '2024-05-01', '2024-05-31', 0, 0, '2024-06-05'), ('001', '0301', 202405, '2024-05-01', '2024-05-31', 0, 0, '2024-06-10')",
            $"INSERT INTO SIS_PARAMCALC_USUARIO (pcuCodUsuario, pcuCodEmpresa, pcuCodFolha, pcuDataCompetencia, pcuDtInicVigencia, pcuCaracFolha) VALUES ('ADMIN', '001', '{folhaSelecionada}', 202405, '2024-05-01', 0)"}
    End Function

    ''' <summary>
    ''' Builds the seed script for Programa.Entra from Base followed by each group in argument
    ''' order. Linhas() with no groups seeds only Base. Order matters because later UPDATEs in a
    ''' group rely on the rows that earlier groups inserted.
    ''' </summary>
    Private Shared Function Linhas(ParamArray grupos As String()()) As String()
        ' SelectMany flattens the jagged ParamArray. A group's statements therefore keep their
        ' relative order and follow the groups passed before them.
        Return Base.Concat(grupos.SelectMany(Function(g) g)).ToArray()
    End Function

    ''' <summary>
    ''' Holds the failure from the last form action registered through QuandoAbrir, or a "still
    ''' open" error. It is shared by QuandoAbrir and VerificaModal, and each new registration resets
    ''' it.
    ''' </summary>
    Private mErroModal As Exception

    ''' <summary>Acts on form T when it shows (also modal); a failure is kept and the form closed so the test goes on.</summary>
    Private Sub QuandoAbrir(Of T As Form)(acao As Action(Of T))
        ' Clearing here means VerificaModal reports only the outcome of the action registered now,
        ' not one from an earlier form.
        mErroModal = Nothing
        ' The handler must be registered before the click that shows the form, because the modal
        ' form runs inside that click. The test therefore cannot act on the form after the click
        ' returns.
        Programa.QuandoAbrir(Of T)(Sub(f)
                                       Try
                                           ' Exceptions, including failed Asserts, are caught so
                                           ' that they do not escape the modal loop. They are kept
                                           ' in mErroModal and rethrown later by VerificaModal.
                                           acao(f)
                                       Catch ex As Exception
                                           ' Only the first failure is kept. A later "still open"
                                           ' error does not overwrite it, because of the Is
                                           ' Nothing check below.
                                           mErroModal = ex
                                       End Try
                                       ' A form counts as still open only if it is not disposed,
                                       ' still visible and has no DialogResult. A modal form whose
                                       ' DialogResult has been set is already closing and is left
                                       ' alone.
                                       If Not f.IsDisposed AndAlso f.Visible AndAlso f.DialogResult = DialogResult.None Then
                                           ' Still open (a failure, or the action did not leave): closed without saving.
                                           If mErroModal Is Nothing Then mErroModal = New Exception(f.Name & " ficou aberta")
                                           ' Stale queued answers are dropped so that the single
                                           ' No queued next is the only reply left when the form
                                           ' closes.
                                           Programa.Respostas.Clear()
                                           Programa.Respostas.Enqueue(MsgBoxResult.No)
                                           ' Closing here ends the modal loop, so the click that
                                           ' opened the form returns and the test can reach
                                           ' VerificaModal.
                                           f.Close()
                                       End If
                                   End Sub)
    End Sub

    ''' <summary>
    ''' Call this after the click that opened a form handled by QuandoAbrir. Otherwise a failure
    ''' inside the form would pass unnoticed.
    ''' </summary>
    Private Sub VerificaModal()
        ' The rethrown message joins the kept error with every message the program showed,
        ' separated by " / ". The original exception is kept as the inner one for its stack trace.
        If mErroModal IsNot Nothing Then Throw New Exception("Na janela: " & mErroModal.Message & " | " & String.Join(" / ", Programa.Mensagens), mErroModal)
    End Sub

    ''' <summary>Opens Seleção for 2024/05 and, through Inclui, the editor (acao runs on it).</summary>
    Private Function AbreGuiaEInclui(acao As Action(Of f76SelRescisaoEditaNew)) As f76SelRescisaoGuia
        ' Opens the MDI with the company chosen, then the Seleção de rescisão guide from its menu
        ' item.
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuPagOpcRes_000.PerformClick()
        ' Lets the menu click's form creation and showing run before the guide is looked up.
        Application.DoEvents()
        ' Single fails the test if the menu opened no guide or more than one.
        Dim g = Application.OpenForms.OfType(Of f76SelRescisaoGuia)().Single()
        ' The competence is typed as year/month and the search runs before Inclui, so the new
        ' selection belongs to 2024/05.
        g.txeDataCompet.Text = "2024/05"
        g.cmdBusca.PerformClick()
        QuandoAbrir(acao)
        ' Inclui opens the editor modally. The action registered just above runs inside this call.
        g.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBInclui)
        VerificaModal()
        Return g
    End Function

    ''' <summary>Fills, in either editor, a termination on 31/05/2024 (30 days' notice from 02/05) for pessoa and verifies it.</summary>
    Private Shared Sub Preenche(e As Object, pessoa As Integer)
        ' CR_SetPessoa must return 0 as a Short. The assert fails on any other return before the
        ' remaining fields are typed for a wrong person.
        Assert.Equal(0S, e.CRMATR1.CR_SetPessoa(pessoa))
        e.txCausaResc.Text = "SJ2"
        e.txMotSaida.Text = "11"
        e.txDias.Text = "30"
        e.txDtIniAvi.Text = "02/05/2024"
        ' Verifica derives the termination date from the notice start and the number of days.
        ' Starting on the 2nd and counting the start day, 30 days end on the 31st, which the first
        ' test reads back from txDtResc.
        e.cmdVerifica.PerformClick()
        ' The payment date is typed after Verifica, so the value saved is this one. The first test
        ' checks it in rscDataPagamento and in the editor's read-back.
        e.txDtPagto.Text = "10/06/2024"
    End Sub

    ''' <summary>
    ''' Saves one termination through the editor and checks the stored columns and the tree node. It
    ''' then reopens the selection for reading, and finally checks the premium-leave counts in the
    ''' CST0139 editor for a worker on long unpaid leave.
    ''' </summary>
    <Fact>
    Public Sub Selecao_IncluiRescisaoEGravaSelecao()
        ' Worker 102 gets a premium-leave period start and a leave of type 05 that spans the
        ' termination. Only the CST0139 part of the test uses them.
        Programa.Entra(Linhas(Colaborador(101, 1001, "Ana Souza"), Colaborador(102, 1002, "Bruno Lima"),
            {"UPDATE PESSOA_FIS_FUNC SET pffPerAquisitivoLP = '2023-12-01' WHERE pffCodPessoa = 102",
             "INSERT INTO HIST_AFASTAMENTO (hafCodPessoa, hafDataInicioAfast, hafDataRetorno, hafTipoAfastamento) VALUES (102, '2024-02-01', '2024-10-01', '05')"}))
        Try
            Dim g = AbreGuiaEInclui(Sub(e)
                                        Preenche(e, 101)
                                        ' Salva writes the selection. The asserts below read
                                        ' SELECAO_RESCISAO, so they depend on this click having
                                        ' completed inside the modal.
                                        e.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
                                        ' Every editor action in this file ends with this click.
                                        ' If the editor were still open afterwards, QuandoAbrir
                                        ' would close it and record an error.
                                        e.CRTBAR1.CR_ClicaBotao(1)
                                    End Sub)
            ' No message may appear while saving; a validation message would mean the data above
            ' was rejected.
            Assert.Empty(Programa.Mensagens)
            Assert.Equal(#5/31/2024#, CDate(TestDb.Valor("SELECT rscDataRescisao FROM SELECAO_RESCISAO WHERE rscCodPessoa = 101")))
            Assert.Equal(#6/10/2024#, CDate(TestDb.Valor("SELECT rscDataPagamento FROM SELECAO_RESCISAO WHERE rscCodPessoa = 101")))
            ' The competence is stored as the number 202405 (yyyymm), taken from the guide's
            ' 2024/05 search.
            Assert.Equal(202405, CInt(TestDb.Valor("SELECT rscCompetRescisao FROM SELECAO_RESCISAO WHERE rscCodPessoa = 101")))
            Assert.Equal("SJ2", TestDb.Valor("SELECT rscCausaRescisao FROM SELECAO_RESCISAO WHERE rscCodPessoa = 101"))
            ' The notice days are kept as typed; the termination date checked above was derived
            ' from them.
            Assert.Equal(30, CInt(TestDb.Valor("SELECT rscNroDiasAviso FROM SELECAO_RESCISAO WHERE rscCodPessoa = 101")))
            ' No leave in the year: the 13th-salary months are all counted.
            Assert.Equal(5, CInt(TestDb.Valor("SELECT rscAvos13Salario FROM SELECAO_RESCISAO WHERE rscCodPessoa = 101")))
            ' The list shows the new selection under the root; chosen and edited, it is read back.
            Assert.Equal(2, g.TWSRsc.Nodes.Count)
            ' With a count of 2 (the root and the new selection), index 2 is taken as the
            ' selection node, so this collection is read from 1.
            Dim no = g.TWSRsc.Nodes(2)
            ' The node text is the external registration number, " - " and the name, as inserted
            ' by Colaborador.
            Assert.Equal("1001 - Ana Souza", no.Text)
            ' NodeMouseClick cannot be raised from outside a TreeView, so the protected
            ' OnNodeMouseClick is invoked through reflection. It receives a left single click on
            ' the node, which makes that selection the current one before Edita.
            GetType(TreeView).GetMethod("OnNodeMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                Invoke(g.TWSRsc, {New TreeNodeMouseClickEventArgs(no, MouseButtons.Left, 1, 0, 0)})
            ' Collects the editor's field values inside the modal. The comparison is made after
            ' the form has closed, where an assert failure surfaces directly.
            Dim lido As New List(Of String)
            QuandoAbrir(Of f76SelRescisaoEditaNew)(
                Sub(e)
                    ' The dates are read through FormattedText so that they compare in dd/MM/yyyy
                    ' form. The termination date here is the one derived by Verifica, not a typed
                    ' value.
                    lido.AddRange({e.txCausaResc.Text, e.txMotSaida.Text, e.txDtIniAvi.FormattedText, e.txDtResc.FormattedText, e.txDtPagto.FormattedText, e.txDias.Text})
                    e.CRTBAR1.CR_ClicaBotao(1)
                End Sub)
            ' Edita opens the same editor class for the chosen node, so the handler registered
            ' above receives it.
            g.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBEdita)
            VerificaModal()
            ' The order of the expected values matches the order of AddRange above: cause, exit
            ' reason, notice start, termination date, payment date, days.
            Assert.Equal({"SJ2", "11", "02/05/2024", "31/05/2024", "10/06/2024", "30"}, lido)
            ' CST0139 edits in the premium-leave form: 102's period from 01/12/2023 has 5 months up to
            ' the termination and 8 months of unpaid leave (01/02 to 01/10/2024), so none is left unsettled.
            HSIS.CustomID = "CST0139"
            ' With CST0139 set, Inclui opens f76SelRescisaoEditaNewDP instead of the usual editor.
            ' Preenche works on either one because it takes Object and binds late under Option
            ' Strict Off.
            QuandoAbrir(Of f76SelRescisaoEditaNewDP)(
                Sub(e)
                    ' The tab is switched before the fields are filled, so the premium-leave
                    ' counts are read after Verifica has run with that tab showing.
                    e.SSTab1.Tab = 1
                    Preenche(e, 102)
                    ' lido is replaced rather than appended to, so only the two premium-leave
                    ' counts take part in the comparison below.
                    lido = New List(Of String) From {e.txAvosApurLP.Text, e.txAvosNaoApurLP.Text}
                    e.CRTBAR1.CR_ClicaBotao(1)
                End Sub)
            ' Inclui is clicked again on the same guide; no reopen or search is needed between the
            ' two selections.
            g.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBInclui)
            VerificaModal()
            Assert.Equal({"0", "0"}, lido)
        Finally
            ' CustomID is shared state. Resetting it here keeps CST0139 from leaking into the next
            ' test, even when an assert fails.
            HSIS.CustomID = ""
            ' Closes every form, including a modal one left open by a failure, so the next test
            ' starts from a single MDI.
            Programa.FechaTudo()
        End Try
    End Sub

    ''' <summary>
    ''' Terminates a worker who supervises someone else and checks that the subordinate moves to the
    ''' new supervisor. The move must show in the contract, the supervision history and the
    ''' hierarchy structure.
    ''' </summary>
    <Fact>
    Public Sub Regras_SupervisorDesligadoSaiDaEstruturaDeChefias()
        ' 100 heads 101, who heads 102; 101 is terminated and 100 takes over 102 (CST0004).
        Programa.Entra(Linhas(Colaborador(100, 1000, "Chefe Geral"), Colaborador(101, 1001, "Ana Souza"), Colaborador(102, 1002, "Bruno Lima"),
            {"UPDATE PESSOA_FUNC SET pfuCodPessoaSuperv = 100 WHERE pfuCodPessoa = 101",
             "UPDATE PESSOA_FUNC SET pfuCodPessoaSuperv = 101 WHERE pfuCodPessoa = 102",
             "INSERT INTO ESTRUTURA_CHEFIAS (CodPessoa, CodEmpresa, NroFilial, NivelChefia, EstrutEspecifica) VALUES (102, '001', 1, 3, '000000000102000000000101000000000100')"}))
        ' The setting is made before Try and must stay active for the whole editor session that
        ' follows.
        HSIS.CustomID = "CST0004"
        Try
            AbreGuiaEInclui(Sub(e)
                                Preenche(e, 101)
                                e.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
                                ' With a subordinate present, Salva shows the new-supervisor frame
                                ' instead of saving. The next line proves that nothing has been
                                ' written yet.
                                Assert.True(e.frNovoSuperv.Visible)
                                Assert.Null(TestDb.Valor("SELECT rscCodPessoa FROM SELECAO_RESCISAO"))
                                ' The new supervisor is chosen in the frame's second registration
                                ' control before the editor is left; the save completes with that
                                ' choice.
                                e.CRMATR2.CR_SetPessoa(100)
                                e.CRTBAR1.CR_ClicaBotao(1)
                            End Sub)
            Assert.Contains("O colaborador é supervisor! Deseja substituir sua chefia?", Programa.Mensagens)
            ' The subordinate's contract now points to person 100 instead of the terminated 101.
            Assert.Equal(100, CInt(TestDb.Valor("SELECT pfuCodPessoaSuperv FROM PESSOA_FUNC WHERE pfuCodPessoa = 102")))
            Assert.Equal(100, CInt(TestDb.Valor("SELECT CodPessoaSuperv FROM HIST_CHEFIAS WHERE CodPessoa = 102")))
            ' The level drops from 3 to 2 because one link of the chain is removed.
            Assert.Equal(2, CInt(TestDb.Valor("SELECT NivelChefia FROM ESTRUTURA_CHEFIAS WHERE CodPessoa = 102")))
            ' The structure holds 12-digit person codes from the worker upwards. The code 102,
            ' 101, 100 becomes 102, 100 followed by zeros, so the terminated supervisor is taken
            ' out and the rest move up.
            Assert.StartsWith("000000000102000000000100000000000000", CStr(TestDb.Valor("SELECT EstrutEspecifica FROM ESTRUTURA_CHEFIAS WHERE CodPessoa = 102")))
            ' The termination itself is still saved after the supervisor change.
            Assert.Equal(202405, CInt(TestDb.Valor("SELECT rscCompetRescisao FROM SELECAO_RESCISAO WHERE rscCodPessoa = 101")))
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the collective selection for workplace 0101 and marks every listed worker. It checks
    ''' which workers are listed and which are saved once the programming runs.
    ''' </summary>
    <Fact>
    Public Sub SelecaoColetiva_ListaSoOsCandidatosDoFiltroEProgramaOsMarcados()
        ' In 0101: 101 active, 102 on sick leave, 106 admitted after the termination; 103 works in 0202, 104 is already terminated, 105 is a candidate.
        Programa.Entra(Linhas(Colaborador(101, 1001, "Ana Souza"), Colaborador(102, 1002, "Bruno Lima"), Colaborador(103, 1003, "Carla Dias", "0202"),
            Colaborador(104, 1004, "Davi Reis"), Colaborador(105, 1005, "Eva Cruz"), Colaborador(106, 1006, "Gil Rocha", admissao:="2024-06-10"),
            {"UPDATE MATRICULA_EXTERNA SET mteUltSituacao = '5' WHERE mteCodPessoa = 102",
             "UPDATE MATRICULA_EXTERNA SET mteUltSituacao = '3' WHERE mteCodPessoa = 104",
             "UPDATE MATRICULA_EXTERNA SET mteCandidato = 1 WHERE mteCodPessoa = 105"}))
        ' Unlike AbreGuiaEInclui, no competence is searched here; the collective window is reached
        ' directly from the guide.
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            m.mnuPagOpcRes_000.PerformClick()
            Application.DoEvents()
            Dim g = Application.OpenForms.OfType(Of f76SelRescisaoGuia)().Single()
            Dim lista As New List(Of String)
            Dim resumo As String = ""
            ' The collective window is modal, so its whole session (filter, marking, causes,
            ' dates, programming and leaving) runs inside this handler.
            QuandoAbrir(Of f76SelRescisaoColetivaNew)(
                Sub(c)
                    ' Only workplace 0101 is filtered. 103 in 0202, terminated 104 (situation '3')
                    ' and candidate 105 do not appear in the list checked after the window closes.
                    c.txLotacI.Text = "0101"
                    c.cmdExecSelec.PerformClick()
                    ' List1 is read by index from 0 to ListCount - 1, and its entries are copied
                    ' while the window is still open.
                    For i = 0 To c.List1.ListCount - 1
                        lista.Add(c.List1.List(i))
                    Next
                    ' All three listed workers are marked, including 106, whose admission falls
                    ' after the termination date. This forces the rejection reported in the
                    ' summary.
                    c.cmdSelTodos.PerformClick()
                    c.txCausaResc.Text = "SJ2" : c.txCausaFGTS.Text = "I1" : c.txCausaRAIS.Text = "11" : c.txCausaCAGED.Text = "31"
                    c.txMotSaida.Text = "11" : c.txTipoContrTRCT.Text = "1" : c.txCausaHomologNet.Text = "SJ2" : c.txESCausaESocial.Text = "02"
                    ' The notice-period box is left unchecked, so no notice days are required for
                    ' the batch.
                    c.chkAvisoPrevio.Value = 0
                    c.txDtResc.Text = "31/05/2024"
                    c.txDtPagto.Text = "05/06/2024"
                    ' The batch id is stored as rscIdSelecao; the count query below filters on it.
                    c.txIdProc.Text = "LOTE1"
                    ' Programa.QuandoAbrir is called directly, not through this class's
                    ' QuandoAbrir. The wrapper would set mErroModal to Nothing and discard a
                    ' failure already recorded for the collective window.
                    Programa.QuandoAbrir(Of f76Resumo)(Sub(r)
                                                          ' The summary text is copied before the form closes;
                                                          ' the rejection of 106 is asserted on this copy.
                                                          resumo = r.txResumo.Text
                                                          r.Close()
                                                      End Sub)
                    ' Programming writes the accepted selections and then shows the summary form
                    ' handled just above.
                    c.cmdPrograma.PerformClick()
                    c.CRTBAR1.CR_ClicaBotao(1)
                End Sub)
            ' The click returns only when the collective window has closed, which is after the
            ' whole handler above has run.
            g.cmdSelColetiva.PerformClick()
            VerificaModal()
            ' Each entry shows the registration number, the name and the situation in parentheses.
            ' Situation '5' shows as sick leave, and 01 as active.
            Assert.Equal({"1001 - Ana Souza  -  (Ativo)", "1002 - Bruno Lima  -  (Aux.Doença)", "1006 - Gil Rocha  -  (Ativo)"}, lista)
            ' 106 was admitted in June, after the May termination date, so the summary names it
            ' and it is not saved.
            Assert.Contains("Demissão não pode ser anterior à admissão!! (1006 - Gil Rocha)", resumo)
            Assert.Equal(2L, CLng(TestDb.Valor("SELECT COUNT(*) FROM SELECAO_RESCISAO WHERE rscIdSelecao = 'LOTE1' AND rscCompetRescisao = 202405 AND rscCodPessoa IN (101, 102)")))
            ' The total is also 2, so the rejected 106 left no row behind.
            Assert.Equal(2L, CLng(TestDb.Valor("SELECT COUNT(*) FROM SELECAO_RESCISAO")))
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    ''' <summary>The text of the last report request (CRRelMgr80).</summary>
    Private Shared Function Requisicao() As String
        ' Returns the whole text of the request file that the report manager wrote last. Call it
        ' right after the print click whose request is being checked.
        Return IO.File.ReadAllText(CRRelMgr80.CRGerenciadorRelatorios.UltimoArquivo)
    End Function

    ''' <summary>
    ''' Prints the calculation record (rrmemn) for batch LOTE1 within a date range and checks each
    ''' selection formula built into the report request.
    ''' </summary>
    <Fact>
    Public Sub MemoriaDeCalculo_PedeRrmemnDasRescisoesDoLoteNoPeriodo()
        ' Only payroll 0301 is selected, with no workers; the test checks only the request built
        ' from the filter fields.
        Programa.Entra(Linhas(Folha("0301")))
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            m.mnuPagOpcRes_009.PerformClick()
            Application.DoEvents()
            Dim f = Application.OpenForms.OfType(Of f76MemoriaCalculoImp)().Single()
            ' The start date defaults to the beginning of the selected payroll's period; only the
            ' end date is typed.
            Assert.Equal("01/05/2024", f.txeDataInicio.FormattedText)
            f.txeDataFinal.Text = "20/05/2024"
            f.txIdProc.Text = "LOTE1"
            f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME)
            Assert.Empty(Programa.Mensagens)
            Dim r = Requisicao()
            ' Grouped model (the default) with no group picked: group 15, also in the InfCompl sub-report.
            Assert.Contains("Relatório: rrmemn", r)
            ' Contains is an exact substring check, so the spacing inside each expected formula,
            ' such as the two spaces before "= 15", must match the request character for
            ' character.
            Assert.Contains("{GRUPAMENTO_RUBRICA.GRRCODGRUPO}  = 15", r)
            ' Carriage returns are removed so that the two-line expectation, joined by vbLf,
            ' matches whether the file uses CRLF or LF line ends.
            Assert.Contains("Sub-relatório: InfCompl" & vbLf & "    Fórmula de seleção: {GRUPAMENTO_RUBRICA.GRRCODGRUPO} = 15", r.Replace(vbCr, ""))
            ' The end of the range is the date typed in txeDataFinal, not the end of the payroll
            ' period.
            Assert.Contains("{SELECAO_RESCISAO.rscDataRescisao} in Date(2024,5,1) to  Date(2024,5,20)", r)
            Assert.Contains("{SELECAO_RESCISAO.rscIdSelecao} = 'LOTE1'", r)
            ' The selected payroll code 0301 filters the calculation record, and its competence is
            ' passed as the text '202405'.
            Assert.Contains("{MEMORIA_CALCULO.memTipoFolhaSecund} = '0301'", r)
            Assert.Contains("DtCompetAux = '202405'", r)
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    ''' <summary>
    ''' Shows two refusals: with no payroll selected, the calculation asks for one; with a monthly
    ''' payroll selected, each termination document and the calculation refuse and open no window.
    ''' </summary>
    <Fact>
    Public Sub Regras_DocumentosECalculoExigemFolhaDeRescisao()
        ' With no payroll selected the calculation asks for one (131); HomologNet stays hidden.
        Programa.Entra(Linhas())
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            ' Checked before any click, since the menu's visibility is set when the MDI opens.
            Assert.False(m.mnuPagOpcRes_010.Visible)
            m.mnuPagOpcRes_002.PerformClick()
            ' The expected array holds exactly one message, so any other message shown makes the
            ' test fail.
            Assert.Equal({"Mensagem nº 131."}, Programa.Mensagens)
        Finally
            Programa.FechaTudo()
        End Try
        ' With the monthly payroll (type 1) selected, the calculation and documents refuse (121) and open nothing.
        Programa.Entra(Linhas(Folha("0101")))
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            ' Seven menu items are tried in turn, each with the same expectation.
            For Each item In {m.mnuPagOpcRes_002, m.mnuPagOpcRes_004, m.mnuPagOpcRes_005, m.mnuPagOpcRes_006, m.mnuPagOpcRes_008, m.mnuPagOpcRes_009, m.mnuPagOpcRes_012}
                ' The message list is cleared for each item, so every item must raise message 121
                ' itself.
                Programa.Mensagens.Clear()
                item.PerformClick()
                ' Lets any form that the click would open get created, so the next assert would
                ' see it.
                Application.DoEvents()
                Assert.Equal({"Mensagem nº 121."}, Programa.Mensagens)
                ' Only the MDI may remain open after the refusal.
                Assert.Equal({"MDILantalia"}, Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name))
            Next
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    ''' <summary>
    ''' Lists the worked notices in a date range and prints the worked-notice model for the marked
    ''' worker.
    ''' </summary>
    <Fact>
    Public Sub AvisoPrevio_ListaOsAvisosTrabalhadosDoPeriodoEPedeOModelo()
        ' 101: worked notice in May; 102: paid-in-lieu notice; 103: not selected for termination.
        Programa.Entra(Linhas(Colaborador(101, 1001, "Ana Souza"), Colaborador(102, 1002, "Bruno Lima"), Colaborador(103, 1003, "Carla Dias"),
            {"INSERT INTO SELECAO_RESCISAO (rscCodPessoa, rscCompetRescisao, rscDataRescisao, rscAvisoIndenizado, rscInicAvisoPrevio, rscFimAvisoPrevio) VALUES " &
                "(101, 202405, '2024-05-31', 0, '2024-05-02', '2024-05-31'), (102, 202405, '2024-05-20', 1, '2024-05-20', '2024-05-20')",
             "INSERT INTO RELDOC_DETAL (rldCodIdent, rldCodDetal, rldDenominacao, rldNomeArquivo) VALUES " &
                "('AVPREVTR', '1', 'Aviso trabalhado', 'avprtrab.rpt'), ('AVPREVIN', '1', 'Aviso indenizado', 'avprind.rpt')"}))
        ' 101's worked notice falls in May. 102's paid-in-lieu notice and 103, who has no
        ' selection, must not be listed.
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            m.mnuPagOpcRes_013.PerformClick()
            Application.DoEvents()
            Dim f = Application.OpenForms.OfType(Of f77ImpAvisoPrevio)().Single()
            ' The first branch and person type 01 narrow the list and also appear in the selection
            ' formula checked below.
            f.cbFilial.ListIndex = 0
            f.cbTpPes.Text = "01-Empregado"
            ' Choosing the first option switches the model to the AVPREVTR row, whose name is then
            ' shown in txNmRel.
            f.optOpc(0).Value = True
            Assert.Equal("Aviso trabalhado", f.txNmRel.Text)
            f.txeDataAvisoIni.Text = "01/05/2024"
            f.txeDataAvisoFim.Text = "30/06/2024"
            f.cmdExecSelec.PerformClick()
            ' Only the worked notice within the range is listed. The entry also carries the person
            ' type, 01, between the name and the situation.
            Assert.Equal({"1001 - Ana Souza - 01  -  (Ativo)"}, Enumerable.Range(0, f.List1.ListCount).Select(Function(i) f.List1.List(i)))
            ' Marking puts 101 into the IN list of the selection formula.
            f.cmdMarca(1).PerformClick()
            f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME)
            Assert.Empty(Programa.Mensagens)
            Dim r = Requisicao()
            ' The report name is the model's file name from RELDOC_DETAL without the .rpt
            ' extension.
            Assert.Contains("Relatório: avprtrab", r)
            ' The formula combines company, branch, grouping, the marked person codes and a filter
            ' that excludes candidates.
            Assert.Contains("Fórmula de seleção: {MATRICULA_EXTERNA.mteCodEmpresa} = '001' and {MATRICULA_EXTERNA.mteNroFilial} = 1 and {MATRICULA_EXTERNA.mteCodAgrupMatr} = '01' and {MATRICULA_EXTERNA.mteCodPessoa} IN [101] and {MATRICULA_EXTERNA.mteCandidato} = 0", r)
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    ''' <summary>
    ''' Records a termination request, then makes it effective through the selection editor, which
    ''' opens filled from the request. It finally checks that the request is marked approved.
    ''' </summary>
    <Fact>
    Public Sub Solicitacao_GravaPedidoEEfetivaNaSelecaoDeRescisao()
        ' Person 100 acts as requester and approver, and 101 is the worker being terminated.
        Programa.Entra(Linhas(Colaborador(100, 1000, "Chefe Geral"), Colaborador(101, 1001, "Ana Souza")))
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            m.mnuPagOpcRes_011.PerformClick()
            Application.DoEvents()
            Dim s = Application.OpenForms.OfType(Of f77CadSolicRescisao)().Single()
            ' Inclui starts a new request before the fields are filled; Salva below writes it with
            ' request number 1.
            s.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBInclui)
            s.CRMATR1.CR_SetPessoa(100)
            s.CRMATR2.CR_SetPessoa(101)
            s.CRMATR3.CR_SetPessoa(100)                 ' the approver
            ' The third notice-type option is stored as TipoAvisoPrevio 2, as the assert below
            ' shows.
            s.opTipoAvisoPrevio(2).Value = True
            s.txeDataInicioAviso.Text = "02/05/2024"
            s.txeDataRescisao.Text = "31/05/2024"
            s.txeDataPagamento.Text = "10/06/2024"
            s.txCausaResc.Text = "SJ2"
            s.txMotSaida.Text = "11"
            s.txJustificativa1.Text = "Reestruturação da área"
            s.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
            Assert.Empty(Programa.Mensagens)
            Assert.Equal(101, CInt(TestDb.Valor("SELECT CodPessoaRescisao FROM REM_SOLICITACAO_RESCISAO WHERE CodEmpresa = '001' AND NroSolicitacao = 1")))
            Assert.Equal(100, CInt(TestDb.Valor("SELECT CodSolicitante FROM REM_SOLICITACAO_RESCISAO")))
            Assert.Equal(100, CInt(TestDb.Valor("SELECT CodAprovador FROM REM_SOLICITACAO_RESCISAO")))
            Assert.Equal(2, CInt(TestDb.Valor("SELECT TipoAvisoPrevio FROM REM_SOLICITACAO_RESCISAO")))
            Assert.Equal(#5/2/2024#, CDate(TestDb.Valor("SELECT DataInicioAviso FROM REM_SOLICITACAO_RESCISAO")))
            Assert.Equal("Reestruturação da área", TestDb.Valor("SELECT Justificativa1 FROM REM_SOLICITACAO_RESCISAO"))
            ' A freshly saved request has Situacao 0; it changes to 1 only after it is made
            ' effective further down.
            Assert.Equal(0, CInt(TestDb.Valor("SELECT Situacao FROM REM_SOLICITACAO_RESCISAO")))

            ' The request listed is chosen and made effective: the editor opens filled from it.
            Programa.ClicaCelula(s.grGrid, 1, 1)
            Assert.Equal("1", s.txCodSolicitacao.Text)
            ' The editor opened by Efetiva already carries the cause and notice start from the
            ' request. The days and Verifica are still needed to derive the termination date
            ' before saving.
            QuandoAbrir(Of f76SelRescisaoEditaNew)(
                Sub(e)
                    Assert.Equal("SJ2", e.txCausaResc.Text)
                    Assert.Equal("02/05/2024", e.txDtIniAvi.FormattedText)
                    e.txDias.Text = "30"
                    e.cmdVerifica.PerformClick()
                    e.txDtPagto.Text = "10/06/2024"
                    e.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
                    e.CRTBAR1.CR_ClicaBotao(1)
                End Sub)
            ' Efetiva opens the editor modally; the handler above saves and leaves it before this
            ' click returns.
            s.cmdEfetiva.PerformClick()
            VerificaModal()
            Assert.Equal(#5/31/2024#, CDate(TestDb.Valor("SELECT rscDataRescisao FROM SELECAO_RESCISAO WHERE rscCodPessoa = 101")))
            ' The exit reason typed on the request reaches the selection through the editor.
            Assert.Equal("11", TestDb.Valor("SELECT rscCodMotivoSaida FROM SELECAO_RESCISAO WHERE rscCodPessoa = 101"))
            ' Back on the request when the editor closes, its Activated marks it approved.
            Assert.Equal(1, CInt(TestDb.Valor("SELECT Situacao FROM REM_SOLICITACAO_RESCISAO")))
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    ''' <summary>The termination payroll (0301, 2024/05) of pessoa, and its RemCaged (rubric 950) of March to May.</summary>
    Private Shared Function FichaRescisao(pessoa As Integer) As String()
        ' Three header rows: March and April on the monthly payroll 0101, and May on the
        ' termination payroll 0301, with salaries 2800, 2900 and 3000. Each month has rubric 950
        ' (RemCaged): 2800.50, 2900 and 3000. The function also sets the worker's termination data
        ' to cause 02, FGTS cause I1, notice not paid in lieu. It then adds a LOTE1 selection with
        ' 30 notice days. INSERT IGNORE is used for RUBRICA because one test may call this for two
        ' persons and insert rubric 950 twice.
        Return {
            "INSERT INTO FICHAFINANC_HEADER (fihCodEmpresa, fihCodPessoa, fihTipoFolha, fihTipoFolhaSecund, fihDataCompet, fihDtInicVigencia, fihDtFimVigencia, fihCaracFolha, fihNroFilial, fihCodLotacao, fihDataPagto, fihSalario, fihTipoSalario) VALUES " &
                $"('001', {pessoa}, '0101', '0101', 202403, '2024-03-01', '2024-03-31', 0, 1, '0101', '2024-04-05', 2800, '2'), " &
                $"('001', {pessoa}, '0101', '0101', 202404, '2024-04-01', '2024-04-30', 0, 1, '0101', '2024-05-05', 2900, '2'), " &
                $"('001', {pessoa}, '0301', '0301', 202405, '2024-05-01', '2024-05-31', 0, 1, '0101', '2024-06-10', 3000, '2')",
            "INSERT INTO FICHAFINANC_DETALHE (finCodPessoa, finTipoFolha, finTipoFolhaSecund, finDataCompet, finDtInicVigencia, finDtFimVigencia, finCaracFolha, finCodigoRubrica, finValorMonetario) VALUES " &
                $"({pessoa}, '0101', '0101', 202403, '2024-03-01', '2024-03-31', 0, 950, 2800.50), " &
                $"({pessoa}, '0101', '0101', 202404, '2024-04-01', '2024-04-30', 0, 950, 2900), " &
                $"({pessoa}, '0301', '0301', 202405, '2024-05-01', '2024-05-31', 0, 950, 3000)",
            "INSERT IGNORE INTO RUBRICA (rubCodEmpresa, rubCodigoRubrica, rubDenominacao, rubVinculacao, rubTipo) VALUES ('001', 950, 'Remuneração CAGED', 'RemCaged', 'I')",
            $"UPDATE PESSOA_FIS_FUNC SET pffCausaResc = '02', pffDtRescisao = '2024-05-31', pffFGTSCausaResc = 'I1', pffAvisoIndenizado = 0 WHERE pffCodPessoa = {pessoa}",
            $"INSERT INTO SELECAO_RESCISAO (rscCodPessoa, rscCompetRescisao, rscDataRescisao, rscCausaRescisao, rscIdSelecao, rscNroDiasAviso, rscCodigoSaque) VALUES ({pessoa}, 202405, '2024-05-31', '02', 'LOTE1', 30, '01')"}
    End Function

    ''' <summary>
    ''' Generates the unemployment-insurance data for the selected termination payroll and checks
    ''' the stored salaries of the last three months and the report request.
    ''' </summary>
    <Fact>
    Public Sub SeguroDesemprego_GravaSalariosDosTresMesesEPedeORequerimento()
        ' 101 was dismissed without cause (02); 102 (no termination payroll) is not requested.
        Programa.Entra(Linhas(Folha("0301"), Colaborador(101, 1001, "Ana Souza"), Colaborador(102, 1002, "Bruno Lima"), FichaRescisao(101),
            {"INSERT INTO PARAMETRO_FILIAL (parFilCodEmpresa, parFilNroFilial, parFilNroSequencial, parFilConteudoParam) VALUES ('001', 1, 13, '4711-3')"}))
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            m.mnuPagOpcRes_008.PerformClick()
            Application.DoEvents()
            Dim f = Application.OpenForms.OfType(Of f76ReqSeguroDesImp)().Single()
            ' Choosing the first branch is enough; the period comes from the selected payroll
            ' 0301.
            f.cbFilial.ListIndex = 0
            f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME)
            Assert.Empty(Programa.Mensagens)
            ' Exactly one row: 102 has no FichaRescisao, so only 101 is processed.
            Assert.Equal(1L, CLng(TestDb.Valor("SELECT COUNT(*) FROM SEG_DESEMPR")))
            ' Months of May, April and March: the last, the previous and the one before it.
            Assert.Equal("05", TestDb.Valor("SELECT sdeUlMes FROM SEG_DESEMPR WHERE sdeCodPessoa = 101"))
            ' Values are stored as cents in fixed-width text: 3000 becomes 300000, right-aligned
            ' in 10 characters.
            Assert.Equal("    300000", TestDb.Valor("SELECT sdeUlSal FROM SEG_DESEMPR WHERE sdeCodPessoa = 101"))
            Assert.Equal("03", TestDb.Valor("SELECT sdeApMes FROM SEG_DESEMPR WHERE sdeCodPessoa = 101"))
            ' The oldest month keeps its fraction: 2800.50 becomes 280050.
            Assert.Equal("    280050", TestDb.Valor("SELECT sdeApSal FROM SEG_DESEMPR WHERE sdeCodPessoa = 101"))
            ' The sum of the three months is 2800.50 + 2900 + 3000 = 8700.50, which becomes 870050
            ' right-aligned in 11 characters, one wider than the single months.
            Assert.Equal("     870050", TestDb.Valor("SELECT sdeSomaUltSal FROM SEG_DESEMPR WHERE sdeCodPessoa = 101"))
            Dim r = Requisicao()
            Assert.Contains("Relatório: rrsgde", r)
            ' The termination-date range is the selected payroll's period.
            Assert.Contains("{PESSOA_FIS_FUNC.pffDtRescisao} in Date(2024,5,1) to  Date(2024,5,31)", r)
            Assert.Contains("{FICHAFINANC_HEADER.fihNroFilial} = 1", r)
            ' '4711-3' is cut to its first five characters, '4711-'.
            Assert.Contains("CodAtivEcon = '4711-'", r)
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    ''' <summary>SEFIP group 12: rubric 1 (salary) in sub-group 3, rubric 2 (13th) in 4, rubric 3 (FGTS) in 8; parameters of the GRFC/GRRF.</summary>
    Private Shared ReadOnly GrupoSefip As String() = {
        "INSERT INTO RUBRICA (rubCodEmpresa, rubCodigoRubrica, rubDenominacao, rubTipo) VALUES ('001', 1, 'Salário', 'P'), ('001', 2, '13º salário', 'P'), ('001', 3, 'FGTS', 'I')",
        "INSERT INTO GRUPAMENTO_RUBRICA (grrCodEmpresa, grrCodGrupo, grrCodSubGrupo, grrCodigoRubrica, grrFatorMultipl, grrFatorDivisao) VALUES " &
            "('001', 12, 3, 1, 1, 1), ('001', 12, 4, 2, 1, 1), ('001', 12, 8, 3, 1, 1)",
        "INSERT INTO PARAMETRO_EMPRESA (parEmpCodEmpresa, parEmpNroSequencial, parEmpConteudoParam) VALUES ('001', 5, 'Maria Contato'), ('001', 6, '1133334444'), ('001', 11, '1')",
        "INSERT INTO PARAMETRO_FILIAL (parFilCodEmpresa, parFilNroFilial, parFilNroSequencial, parFilConteudoParam) VALUES ('001', 1, 1, 'CEF123'), ('001', 1, 3, '4711302')"}

    ''' <summary>
    ''' Records the previous month's FGTS bases for a worker marked for it and checks the values
    ''' stored and the parameters of the GRFC request.
    ''' </summary>
    <Fact>
    Public Sub GuiaGrfc_GravaBasesDoMesAnteriorEPedeAGuia()
        ' 101 leaves with FGTS cause I1 and the previous month's pay to be collected; 102 has no such mark.
        Programa.Entra(Linhas(Folha("0301"), Colaborador(101, 1001, "Ana Souza"), Colaborador(102, 1002, "Bruno Lima"), FichaRescisao(101), FichaRescisao(102), GrupoSefip,
            {"UPDATE SELECAO_RESCISAO SET rscIdRecMesAnt = 1 WHERE rscCodPessoa = 101",
             "INSERT INTO FICHAFINANC_DETALHE (finCodPessoa, finTipoFolha, finTipoFolhaSecund, finDataCompet, finDtInicVigencia, finCaracFolha, finCodigoRubrica, finValorMonetario) VALUES " &
                "(101, '0101', '0101', 202404, '2024-04-01', 0, 1, 2900), (101, '0101', '0101', 202404, '2024-04-01', 0, 2, 400), (101, '0101', '0101', 202404, '2024-04-01', 0, 3, 232)"}))
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            m.mnuPagOpcRes_006.PerformClick()
            Application.DoEvents()
            Dim f = Application.OpenForms.OfType(Of f77GuiaRescFgtsCSImprime)().Single()
            f.cbFilial.ListIndex = 0
            ' The document date typed here supplies the day and the month name passed to the
            ' report.
            f.txeDtDoc.Text = "12/06/2024"
            f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME)
            Assert.Empty(Programa.Mensagens)
            Assert.Equal(1L, CLng(TestDb.Valor("SELECT COUNT(*) FROM GRFP_FGTSANT")))
            ' The 13th salary is taken out of the April base: 2900 - 400.
            Assert.Equal(2500D, CDec(TestDb.Valor("SELECT grfRemSem13 FROM GRFP_FGTSANT WHERE grfCodPessoa = 101")))
            ' The 13th comes alone from rubric 2 in sub-group 4.
            Assert.Equal(400D, CDec(TestDb.Valor("SELECT grfRem13Sal FROM GRFP_FGTSANT WHERE grfCodPessoa = 101")))
            ' The FGTS comes from rubric 3 in sub-group 8, unchanged by its 1/1 factors.
            Assert.Equal(232D, CDec(TestDb.Valor("SELECT grfFGTS FROM GRFP_FGTSANT WHERE grfCodPessoa = 101")))
            Dim r = Requisicao()
            Assert.Contains("Relatório: rrgrfc", r)
            Assert.Contains("{GRUPAMENTO_RUBRICA.grrCodGrupo} = 12", r)
            Assert.Contains("{FICHAFINANC_HEADER.fihNroFilial} = 1", r)
            ' Day 12 and the month name 'Junho' are split out of the document date.
            Assert.Contains("[6] DiaDoc = 12", r)
            Assert.Contains("[7] MesDoc = 'Junho'", r)
            Assert.Contains("[5] PessoaContato = 'Maria Contato'", r)
            ' Branch parameter 3 reaches this report in full, unlike the five-character value of
            ' parameter 13 in the unemployment-insurance request.
            Assert.Contains("[4] CodAtivEcon = '4711302'", r)
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    ''' <summary>TRCT group 30 (option 27): sub-group 1 "Saldo de salário" (TRCT line 50) holds rubric 1, sub-group 2 "INSS" (line 112) rubric 4.</summary>
    Private Shared ReadOnly GrupoTrct As String() = {
        "INSERT INTO SIS_OPCAO_MODULO (opmNroModulo, opmNroOpcao, opmDenominacao, opmValor) VALUES (6, 27, 'Grupo de rubricas do TRCT', '30')",
        "INSERT IGNORE INTO RUBRICA (rubCodEmpresa, rubCodigoRubrica, rubDenominacao, rubTipo) VALUES ('001', 1, 'Salário', 'P'), ('001', 4, 'INSS', 'D')",
        "INSERT INTO GRUPAMENTO (gsgCodEmpresa, gsgCodGrupo, gsgCodSubGrupo, gsgCodGrupamento, gsgDenomGrupamento) VALUES ('001', 30, 1, '50', 'Saldo de salário'), ('001', 30, 2, '112', 'INSS')",
        "INSERT INTO GRUPAMENTO_RUBRICA (grrCodEmpresa, grrCodGrupo, grrCodSubGrupo, grrCodigoRubrica, grrFatorMultipl, grrFatorDivisao) VALUES ('001', 30, 1, 1, 1, 1), ('001', 30, 2, 4, 1, 1)",
        "INSERT INTO FICHAFINANC_DETALHE (finCodPessoa, finTipoFolha, finTipoFolhaSecund, finDataCompet, finDtInicVigencia, finCaracFolha, finCodigoRubrica, finValorMonetario, finValorReferencia) VALUES " &
            "(101, '0301', '0301', 202405, '2024-05-01', 0, 1, 3000, 30), (101, '0301', '0301', 202405, '2024-05-01', 0, 4, 270, 9)"}

    ''' <summary>
    ''' Builds the TRCT (P2685 model) for the termination payroll and checks the detail line, the
    ''' alimony, the remuneration for termination purposes per worker and the request parameters.
    ''' </summary>
    <Fact>
    Public Sub TermoRescisao_MontaOTrctDoColaboradorEPedeTermoEQuitacao()
        ' Alimony is the user-defined register field 5 (global parameter 10).
        ' 101 has a rubric linked MaiorRem (5000); 102, in the same run, has none.
        Programa.Entra(Linhas(Folha("0301"), Colaborador(101, 1001, "Ana Souza"), Colaborador(102, 1002, "Bruno Lima"), FichaRescisao(101), FichaRescisao(102), GrupoSefip, GrupoTrct,
            {"INSERT INTO PARAMETRO_INSTALACAO (parInsNroSequencial, parInsNomeParametro, parInsConteudoParam) VALUES (10, 'Campo de pensão alimentícia', '5')",
             "INSERT INTO ESTRUT_CAMPO_USUARIO (ecuUsuNroSeql, ecuUsuNomeCampo) VALUES (5, 'Pensão alimentícia')",
             "INSERT INTO VALOR_CAMPO_USUARIO (vcuCodPessoa, vcuUsuNroSeql, vcuValorDbl) VALUES (101, 5, 450.00)",
             "INSERT INTO RUBRICA (rubCodEmpresa, rubCodigoRubrica, rubDenominacao, rubVinculacao, rubTipo) VALUES ('001', 951, 'Maior remuneração', 'MaiorRem', 'I')",
             "INSERT INTO FICHAFINANC_DETALHE (finCodPessoa, finTipoFolha, finTipoFolhaSecund, finDataCompet, finDtInicVigencia, finCaracFolha, finCodigoRubrica, finValorMonetario) VALUES (101, '0301', '0301', 202405, '2024-05-01', 0, 951, 5000)"}))
        ' Global parameter 10 points to user field 5, where 101 holds 450; 102 has no value there.
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            m.mnuPagOpcRes_004.PerformClick()
            Application.DoEvents()
            Dim f = Application.OpenForms.OfType(Of f77TermoRescisaoP2685Imp)().Single()
            f.cbFilial.ListIndex = 0
            ' The name contains an apostrophe, which lets the test check that it is escaped in the
            ' report formula.
            f.txNomePreposto.Text = "Rui d'Ávila"
            f.opAprRem(1).Value = True
            f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME)
            Assert.Empty(Programa.Mensagens)
            ' The detail row is keyed by the TRCT line code 50 from GRUPAMENTO, not by rubric code
            ' 1, and holds the 3000 of sub-group 1.
            Assert.Equal(3000D, CDec(TestDb.Valor("SELECT trdValor1 FROM TERMO_RESC_DETALHE WHERE trdCodPessoa = 101 AND trdCodRubrica1 = 50")))
            ' The alimony is read from user field 5 through parameter 10: 450.
            Assert.Equal(450D, CDec(TestDb.Valor("SELECT trhPensaoAlim FROM TERMO_RESC_HEADER WHERE trhCodPessoa = 101")))
            ' Remuneration for termination purposes from the MaiorRem rubric: 101's 5000 is not kept for 102.
            Assert.Equal(5000D, CDec(TestDb.Valor("SELECT trhRemFinsResc FROM TERMO_RESC_HEADER WHERE trhCodPessoa = 101")))
            ' 102 is processed in the same run and has no MaiorRem rubric, so its value must be 0
            ' rather than 101's 5000.
            Assert.Equal(0D, CDec(TestDb.Valor("SELECT trhRemFinsResc FROM TERMO_RESC_HEADER WHERE trhCodPessoa = 102")))
            Dim r = Requisicao()
            Assert.Contains("Relatório: rrteqh", r)
            ' The header rows belong to station 1, and the request filters on that number.
            Assert.Contains("{TERMO_RESC_HEADER.trhNroEstacao} = 1", r)
            ' The apostrophe is doubled inside the quoted formula value.
            Assert.Contains("[6] NomePreposto = 'Rui d''Ávila'", r)
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    ''' <summary>
    ''' Prints the newer TRCT model with its default of original rubrics and checks that detail rows
    ''' use rubric codes instead of TRCT line codes.
    ''' </summary>
    <Fact>
    Public Sub TermoRescisao2010_SemRubricasPreDeterminadasImprimeAsRubricasOriginais()
        ' 101 has a rubric linked MaiorRem (5000); 102, in the same run, has none.
        Programa.Entra(Linhas(Folha("0301"), Colaborador(101, 1001, "Ana Souza"), Colaborador(102, 1002, "Bruno Lima"), FichaRescisao(101), FichaRescisao(102), GrupoSefip, GrupoTrct,
            {"INSERT INTO RUBRICA (rubCodEmpresa, rubCodigoRubrica, rubDenominacao, rubVinculacao, rubTipo) VALUES ('001', 951, 'Maior remuneração', 'MaiorRem', 'I')",
             "INSERT INTO FICHAFINANC_DETALHE (finCodPessoa, finTipoFolha, finTipoFolhaSecund, finDataCompet, finDtInicVigencia, finCaracFolha, finCodigoRubrica, finValorMonetario) VALUES (101, '0301', '0301', 202405, '2024-05-01', 0, 951, 5000)"}))
        ' The same data as the P2685 test, without the alimony setup.
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            m.mnuPagOpcRes_005.PerformClick()
            Application.DoEvents()
            Dim f = Application.OpenForms.OfType(Of f77TermoRescisaoNewImp)().Single()
            ' The box is already checked when the form opens; the test relies on that default
            ' without touching it.
            Assert.Equal(CheckState.Checked, CType(f.chkImpRubrOriginais, CheckBox).CheckState)
            f.cbFilial.ListIndex = 0
            f.opAprRem(1).Value = True
            f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME)
            Assert.Empty(Programa.Mensagens)
            Assert.Equal(3000D, CDec(TestDb.Valor("SELECT trdValor1 FROM TERMO_RESC_DETALHE WHERE trdCodPessoa = 101 AND trdCodRubrica1 = 1")))
            ' Remuneration for termination purposes from the MaiorRem rubric: 101's 5000 is not kept for 102.
            Assert.Equal(5000D, CDec(TestDb.Valor("SELECT trhRemFinsResc FROM TERMO_RESC_HEADER WHERE trhCodPessoa = 101")))
            Assert.Equal(0D, CDec(TestDb.Valor("SELECT trhRemFinsResc FROM TERMO_RESC_HEADER WHERE trhCodPessoa = 102")))
            Dim r = Requisicao()
            Assert.Contains("Relatório: rrrcro", r)
            ' Printing original rubrics passes RubPreDeter = 0 to the report.
            Assert.Contains("[10] RubPreDeter = 0", r)
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the integrated emission once with the defaults and once with a union TRCT model chosen
    ''' from the list. Each run is checked by the set of request files written.
    ''' </summary>
    <Fact>
    Public Sub EmissaoIntegrada_PedeTrctTermoRequerimentoEMemoriaNumaVez()
        ' Branch parameter 13 is needed for the unemployment-insurance request. The RELDOC_DETAL
        ' row adds the TERMRESC model SIND1 with file rrtrsind.
        Programa.Entra(Linhas(Folha("0301"), Colaborador(101, 1001, "Ana Souza"), FichaRescisao(101), GrupoSefip, GrupoTrct,
            {"INSERT INTO PARAMETRO_FILIAL (parFilCodEmpresa, parFilNroFilial, parFilNroSequencial, parFilConteudoParam) VALUES ('001', 1, 13, '4711-3')",
             "INSERT INTO RELDOC_DETAL (rldCodDetal, rldCodIdent, rldDenominacao, rldNomeArquivo) VALUES ('SIND1', 'TERMRESC', 'TRCT do sindicato', 'rrtrsind')"}))
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            m.mnuPagOpcRes_012.PerformClick()
            Application.DoEvents()
            Dim f = Application.OpenForms.OfType(Of f77GeralRescisao)().Single()
            f.cbFilial.ListIndex = 0
            ' The mark is set one second early, so request files written in the same second as the
            ' click still pass the time filter below.
            Dim antes = Date.Now.AddSeconds(-1)
            f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME)
            Assert.Empty(Programa.Mensagens)
            ' All requests are written to the folder of the last request file.
            Dim pasta = IO.Path.GetDirectoryName(CRRelMgr80.CRGerenciadorRelatorios.UltimoArquivo)
            Dim pedidos = IO.Directory.GetFiles(pasta).Where(Function(a) IO.File.GetLastWriteTime(a) >= antes).
                Select(Function(a) IO.File.ReadAllLines(a)(0)).ToList()
            ' Sorted before comparing, since the order of the files is not fixed. The default run
            ' writes rrmemn, rrrcrt, rrsgde and rrteqh.
            Assert.Equal({"Relatório: rrmemn", "Relatório: rrrcrt", "Relatório: rrsgde", "Relatório: rrteqh"}, pedidos.OrderBy(Function(x) x))
            ' The integrated run also fills TERMO_RESC_DETALHE and SEG_DESEMPR, just like the
            ' separate prints.
            Assert.Equal(3000D, CDec(TestDb.Valor("SELECT trdValor1 FROM TERMO_RESC_DETALHE WHERE trdCodPessoa = 101 AND trdCodRubrica1 = 50")))
            Assert.Equal("05", TestDb.Valor("SELECT sdeUlMes FROM SEG_DESEMPR WHERE sdeCodPessoa = 101"))

            ' Printed again with the model chosen in the list: the TRCT request is that model's file.
            f.SSTab1.SelectedTab = f.SSTab1_TabPage1
            ' Choosing the second term option enables the model list. Programa.Escolhe sets in
            ' advance the pick that cmdPLst(2) will make.
            f.opTermResc(1).Value = True
            Programa.Escolhe("SIND1")
            f.cmdPLst(2).PerformClick()
            Assert.Equal("TRCT do sindicato", f.txNmRel.Text)
            ' The folder's files are listed before printing again, so Except below leaves only the
            ' new requests.
            Dim feitos = IO.Directory.GetFiles(pasta)
            f.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIMPRIME)
            Assert.Empty(Programa.Mensagens)
            pedidos = IO.Directory.GetFiles(pasta).Except(feitos).Select(Function(a) IO.File.ReadAllLines(a)(0)).ToList()
            ' The TRCT request is now rrtrsind, the chosen model's file, in place of rrrcrt; the
            ' other three reports stay the same.
            Assert.Equal({"Relatório: rrmemn", "Relatório: rrsgde", "Relatório: rrteqh", "Relatório: rrtrsind"}, pedidos.OrderBy(Function(x) x))
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    ''' <summary>
    ''' Generates the GRRF file for the worker with FGTS cause I1 through the save dialog. It checks
    ''' the messages, the GRRF_TRAB row, the mark on the selection and the fixed-width records of
    ''' the file.
    ''' </summary>
    <Fact>
    Public Sub Grrf_GeraRegistrosDoDesligadoComFgtsRescisorio()
        ' 101 leaves with FGTS cause I1 on the termination payroll; 102 (cause 02, no FGTS withdrawal) is not in the GRRF.
        Programa.Entra(Linhas(Folha("0301"), Colaborador(101, 1001, "Ana Souza"), Colaborador(102, 1002, "Bruno Lima"), FichaRescisao(101), FichaRescisao(102), GrupoSefip,
            {"UPDATE PESSOA_FIS_FUNC SET pffFGTSCausaResc = '' WHERE pffCodPessoa = 102",
             "UPDATE PESSOA_FIS_FUNC SET pffFGTSDtOpcao = '2020-03-01' WHERE pffCodPessoa = 101",
             "INSERT INTO PARAMETRO_EMPRESA (parEmpCodEmpresa, parEmpNroSequencial, parEmpConteudoParam) VALUES ('001', 3, '1'), ('001', 4, '0001'), ('001', 10, 'rh@empresa.com.br')",
             "INSERT INTO PARAMETRO_FILIAL (parFilCodEmpresa, parFilNroFilial, parFilNroSequencial, parFilConteudoParam) VALUES ('001', 1, 6, 'G1'), ('001', 1, 2, '0'), ('001', 1, 7, 'N'), ('001', 1, 8, 'N')",
             "INSERT INTO PESSOA_FISICA (pfiCodPessoa, pfiCPFNumeroDigito, pfiPISNumeroDigito, pfiCTPSNumero, pfiCTPSSerie, pfiDataNascim, pfiSexo, pfiGrauInstrucao) VALUES " &
                "(101, '12345678909', '12345678900', '1234567', '001', '1990-04-10', 2, '07'), (102, '98765432100', '10987654321', '7654321', '002', '1985-01-20', 1, '07')",
             "INSERT INTO GPRS (grpCodEmpresa, grpCodGRPS, grpDenominacao, grpTipoRecolhimento, grpCodFPAS) VALUES ('001', 1, 'Comércio', 1, '515')",
             "INSERT INTO FICHAFINANC_DETALHE (finCodPessoa, finTipoFolha, finTipoFolhaSecund, finDataCompet, finDtInicVigencia, finCaracFolha, finCodigoRubrica, finValorMonetario) VALUES " &
                "(101, '0301', '0301', 202405, '2024-05-01', 0, 1, 3000), (101, '0301', '0301', 202405, '2024-05-01', 0, 3, 240), " &
                "(101, '0301', '0301', 202405, '2024-05-01', 0, 28, 100), (101, '0301', '0301', 202405, '2024-05-01', 0, 50, 50)",
             "INSERT INTO RUBRICA (rubCodEmpresa, rubCodigoRubrica, rubDenominacao, rubTipo) VALUES ('001', 28, 'FGTS rescisório', 'I'), ('001', 50, 'Saldo FGTS', 'I')",
             "INSERT INTO GRUPAMENTO_RUBRICA (grrCodEmpresa, grrCodGrupo, grrCodSubGrupo, grrCodigoRubrica, grrFatorMultipl, grrFatorDivisao) VALUES ('001', 12, 28, 28, 1, 1), ('001', 12, 50, 50, 1, 1)"}))
        ' The file name includes TestDb.Banco, so each test database writes its own file. Any old
        ' file is deleted first, so the lines read below can only come from this run.
        Dim arquivo = IO.Path.Combine(IO.Path.GetTempPath(), "grrf-" & TestDb.Banco & ".re")
        If IO.File.Exists(arquivo) Then IO.File.Delete(arquivo)
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            m.mnuPagOpcRes_007.PerformClick()
            Application.DoEvents()
            Dim f = Application.OpenForms.OfType(Of f77Grrf)().Single()
            ' The form is activated and focus moves through the competence box and the search
            ' button with DoEvents in between, so focus events are handled as they would be for a
            ' user.
            CType(f, Form).Activate()
            f.txeCompet.Focus()
            Application.DoEvents()
            f.txeCompet.Text = "202405"
            f.cmdBuscaFolhas.Focus()
            Application.DoEvents()
            f.cmdBuscaFolhas.PerformClick()
            ' The grid lists payrolls from row 1; the codes 0101 and 0301 are shown as 01.01 and
            ' 03.01.
            Assert.Equal("01.01", f.grCot.TextMatrix(1, 0).ToString().Trim())
            Assert.Equal("03.01", f.grCot.TextMatrix(2, 0).ToString().Trim())
            ' Clicking column 2 of row 2 marks the termination payroll with "X", making it the one
            ' the GRRF is built from.
            Programa.ClicaCelula(f.grCot, 2, 2)
            Assert.Equal("X", f.grCot.TextMatrix(2, 2))
            f.txeDtRec.Text = "07/06/2024"
            ' cmdGeraGrrf does not return while the save dialog is open. This timer runs during
            ' the dialog's message loop, checking every 100 ms for a visible form whose type name
            ' contains "CommonDialog".
            Dim dialogo As New Timer With {.Interval = 100}
            AddHandler dialogo.Tick, Sub()
                                         Dim d = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().FullName.Contains("CommonDialog"))
                                         If d Is Nothing Then Exit Sub
                                         ' The timer stops before the dialog is filled, so the
                                         ' dialog is handled only once.
                                         dialogo.Stop()
                                         ' The user names the file and saves.
                                         Todos(d).OfType(Of ComboBox).First(Function(c) c.Text = "GRRF.re").Text = arquivo
                                         Todos(d).OfType(Of Button).First(Function(c) c.Text = "Save").PerformClick()
                                     End Sub
            dialogo.Start()
            f.cmdGeraGrrf.PerformClick()
            ' Stopped again in case the dialog never appeared, so the timer does not keep running
            ' after the test.
            dialogo.Stop()
            ' One worker is reported, along with occurrences logged in GRRF_OCORR and the path
            ' that was chosen.
            Assert.Contains("GRRF gerada para 1 colaborador(es)." & vbCrLf & "Há ocorrências registradas na geração (GRRF_OCORR)." & vbCrLf & "Arquivo: " & arquivo, Programa.Mensagens)
            Assert.Equal(101, CInt(TestDb.Valor("SELECT grtCodPessoa FROM GRRF_TRAB")))
            Assert.Equal(1L, CLng(TestDb.Valor("SELECT COUNT(*) FROM GRRF_TRAB")))
            ' The selection is marked as generated for GRRF.
            Assert.Equal(1, CInt(TestDb.Valor("SELECT rscGeracaoGRRF FROM SELECAO_RESCISAO WHERE rscCodPessoa = 101")))
            ' Header 00, company 10, the worker's 40 and trailer 90, in that order, in the file saved.
            Dim linhas = IO.File.ReadAllLines(arquivo)
            ' Records come in order: header 00, company 10, the worker's 40, then trailer 90.
            Assert.Equal({"00", "10", "40", "90"}, linhas.Select(Function(l) l.Substring(0, 2)))
            Assert.StartsWith("00", linhas(0))
            ' The header carries the company's registration number followed by its name.
            Assert.Contains("12345678000195EMPRESA MODELO LTDA", linhas(0))
            ' Record 40 holds 101's PIS number and upper-cased name.
            Assert.Contains("12345678900", linhas(2))
            Assert.Contains("ANA SOUZA", linhas(2))
            ' Saldo fins rescisórios (positions 306 to 320): sub-groups 28 and 50 together, 100.00 + 50.00.
            Assert.Equal("000000000015000", linhas(2).Substring(305, 15))
            ' Every record, header and trailer included, must be exactly 360 characters long.
            Assert.All(linhas, Sub(l) Assert.Equal(360, l.Length))
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    ''' <summary>
    ''' Returns every control below c, depth-first, with each control followed by its own
    ''' descendants; c itself is not included. The dialog above finds its combo and button this way,
    ''' wherever they are nested.
    ''' </summary>
    Private Shared Function Todos(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Todos(x)))
    End Function

    ''' <summary>
    ''' Marks the May terminations as a complementary batch with a new payment date. It then deletes
    ''' that batch collectively and checks that only the April selection remains.
    ''' </summary>
    <Fact>
    Public Sub SelecaoColetivaComplementar_MarcaOsDaCompetenciaEExclusaoColetivaTiraOLote()
        ' 101 and 102 were terminated in May, 103 in April.
        Programa.Entra(Linhas(Colaborador(101, 1001, "Ana Souza"), Colaborador(102, 1002, "Bruno Lima"), Colaborador(103, 1003, "Carla Dias"),
            {"INSERT INTO SELECAO_RESCISAO (rscCodPessoa, rscCompetRescisao, rscDataRescisao, rscDataPagamento, rscComplementar, rscIdSelecao) VALUES " &
                "(101, 202405, '2024-05-31', '2024-06-10', 0, ''), (102, 202405, '2024-05-20', '2024-05-30', 0, 'LOTE1'), (103, 202404, '2024-04-30', '2024-05-10', 0, '')"}))
        ' Any pick list shown answers with the row whose first column is "COMPL1". The batch
        ' search on the guide needs this. The hook is shared state, so Finally resets it.
        CRPLst80.PL.EscolhaHook = Function(pl, tabela) Enumerable.Range(0, tabela.Rows.Count).First(Function(n) CStr(tabela.Rows(n)(0)) = "COMPL1")
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            m.mnuPagOpcRes_000.PerformClick()
            Application.DoEvents()
            Dim g = Application.OpenForms.OfType(Of f76SelRescisaoGuia)().Single()
            Dim lista As New List(Of String)
            QuandoAbrir(Of f76SelRescisaoColetivaRescCompl)(
                Sub(c)
                    ' Only competence 202405 is listed, so 101 and 102 appear and 103, from April,
                    ' does not.
                    c.txeCompet.Text = "202405"
                    c.cmdExecSelec.PerformClick()
                    lista.AddRange(Enumerable.Range(0, c.List1.ListCount).Select(Function(n) c.List1.List(n)))
                    c.cmdSelTodos.PerformClick()
                    ' The new payment date and batch id overwrite those of the marked selections,
                    ' including 102's earlier LOTE1.
                    c.txDtPagto.Text = "20/06/2024"
                    c.txIdProc.Text = "COMPL1"
                    c.cmdPrograma.PerformClick()
                    c.CRTBAR1.CR_ClicaBotao(1)
                End Sub)
            g.cmdSelColetivaRescCompl.PerformClick()
            VerificaModal()
            Assert.Equal(2, lista.Count)
            ' Both May selections are now complementary, with batch COMPL1 and the new date.
            Assert.Equal(2L, CLng(TestDb.Valor("SELECT COUNT(*) FROM SELECAO_RESCISAO WHERE rscComplementar = 1 AND rscIdSelecao = 'COMPL1' AND rscDataPagamento = '2024-06-20' AND rscCodPessoa IN (101, 102)")))
            ' April's selection is left untouched.
            Assert.Equal(0, CInt(TestDb.Valor("SELECT rscComplementar FROM SELECAO_RESCISAO WHERE rscCodPessoa = 103")))

            ' The batch is picked for collective deletion and removed; April's selection stays.
            g.txeDataCompet.Text = "2024/05"
            ' The pick list opened here is answered by the hook, which puts COMPL1 into the
            ' collective-deletion box.
            g.cmdPLst(1).PerformClick()
            Assert.Equal("COMPL1", g.txExclColet.Text)
            ' Deletion removes every selection of the batch and reports message 12.
            g.cmdExclColet.PerformClick()
            Assert.Contains("Mensagem nº 12.", Programa.Mensagens)
            ' Only 103's April row is left: the COMPL1 rows were deleted, not just unmarked.
            Assert.Equal(1L, CLng(TestDb.Valor("SELECT COUNT(*) FROM SELECAO_RESCISAO")))
            Assert.Equal(103, CInt(TestDb.Valor("SELECT rscCodPessoa FROM SELECAO_RESCISAO")))
        Finally
            ' Cleared even on failure so that later tests get the normal pick-list behaviour.
            CRPLst80.PL.EscolhaHook = Nothing
            Programa.FechaTudo()
        End Try
    End Sub

End Class
