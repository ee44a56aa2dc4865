Option Strict Off
Option Explicit On

Imports CR77LibLogin

''' <summary>Pagamentos › Férias and Pagamentos › Licença Prêmio: the forms their menu items open.</summary>
Public Class MenuFeriasTests

    ''' <summary>A collaborator of company 001, branch 1, grouping 01, type 01, working schedule H1.</summary>
    Private Shared Function Pessoa(cod As Integer, matr As Integer, nome As String, admissao As String,
                                   Optional lotacao As String = "L1", Optional cargo As String = "10",
                                   Optional situacao As String = "1", Optional tipoContr As String = "1") As String()
        ' Returns five INSERTs, one per table that describes the collaborator. The admission date
        ' goes both into the contract start and into the acquisition-period start. For example,
        ' Pessoa(7, 101, "Ana Souza", "2022-03-01") yields a person whose first acquisition period
        ' begins on 01/03/2022. The optional lotação, cargo, situação and contract type are the
        ' values the mass-selection filters are tested against.
        Return {
            "INSERT INTO MATRICULA_EXTERNA (mteCandidato, mteCodAgrupMatr, mteCodEmpresa, mteCodPessoa, mteNomeExtenso, mteNroFilial, mteNroMatrExterno, mteUltSituacao)" &
                " VALUES (0, '01', '001', " & cod & ", '" & nome & "', 1, " & matr & ", '" & situacao & "')",
            "INSERT INTO PESSOA_PESS (pesCodPessoa, pesNomeExtenso, pesTipoPessoa, pesNroFilial, pesMatrExterna) VALUES (" & cod & ", '" & nome & "', '01', 1, " & matr & ")",
            "INSERT INTO PESSOA_FISICA (pfiCodPessoa, pfiDataNascim, pfiSexo) VALUES (" & cod & ", '1990-01-15', 1)",
            "INSERT INTO PESSOA_FUNC (pfuCodPessoa, pfuDtInicioContrato, pfuCodLotacao, pfuTipoContrato) VALUES (" & cod & ", '" & admissao & "', '" & lotacao & "', '" & tipoContr & "')",
            "INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa, pffCodHorario, pffPerAquisitivo, pffCodCargo, pffRegraOIT) VALUES (" & cod & ", 'H1', '" & admissao & "', '" & cargo & "', 0)"}
    End Function

    ''' <summary>Person type 01, schedule H1 (44 h a week) and the vacation parameters the editor requires.</summary>
    Private Shared ReadOnly Base As String() = {
        "INSERT INTO TIPO_PESSOA (tppCodTipoPessoa, tppDenominacao, tppPesFisCadastro, tppTipoFisJur, tppCodAgrupMatr) VALUES ('01', 'Empregado', 1, 1, '01')",
        "INSERT INTO RGL_GRUPO_HORARIO (CodEmpresa, CodGrupo, CHSemanal, CHMensal) VALUES ('001', 'G1', 44, 220)",
        "INSERT INTO RGL_HORARIO (CodEmpresa, CodGrupo, CodHorario, Descricao, Habilitado, TipoJornada) VALUES ('001', 'G1', 'H1', 'Comercial', 1, 0)",
        "INSERT INTO PARAMETRO_FERIAS VALUES (3, 1, 'Dir. Max', '30', 0), (9, 1, 'Dias Antec.', '2', 0), (5, 1, 'Ded. Faltas', '0', 0), (18, 1, 'Ref.Trab.', '1', 0)"}

    ''' <summary>
    ''' Flattens the groups in the order given. The order matters because Base's rows come first,
    ''' and an UPDATE such as those in ComLicencaPremio can only touch a person inserted by an
    ''' earlier group.
    ''' </summary>
    Private Shared Function Linhas(ParamArray grupos As String()()) As String()
        Return grupos.SelectMany(Function(g) g).ToArray()
    End Function

    Private Shared Function Abre(Of T As Form)(clique As Action) As T
        ' The click runs synchronously. DoEvents then lets the queued window messages of the
        ' opening form run before the lookup.
        clique()
        Application.DoEvents()
        ' Takes the first open form of type T. If the menu item refused and showed a message
        ' instead, f is Nothing and the assertion fails, listing the recorded messages joined by "
        ' | " to show why.
        Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault()
        Assert.True(f IsNot Nothing, GetType(T).Name & " não abriu: " & String.Join(" | ", Programa.Mensagens))
        Return f
    End Function

    Private Shared Function Todos(c As Control) As IEnumerable(Of Control)
        ' Walks depth-first, each child followed by all its descendants, so a later First returns
        ' the match earliest in Controls order at any depth. The control c itself is not included.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Todos(x)))
    End Function

    ''' <summary>Types a registration number in the selector and presses Enter, as the user does.</summary>
    Private Shared Sub DigitaMatricula(sel As Control, matr As Integer)
        ' Uses the first TextBox found anywhere inside the selector.
        Dim tx = Todos(sel).OfType(Of TextBox)().First()
        tx.Text = CStr(matr)
        ' OnKeyPress is protected on Control, so it is reached by reflection. Invoking it with
        ' ChrW(13) runs the text box's KeyPress handling exactly as a typed Enter would.
        Dim onKey = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        onKey.Invoke(tx, {New KeyPressEventArgs(ChrW(13))})
        ' Lets whatever the Enter started, such as loading the collaborator, finish before the
        ' caller reads the editor's fields.
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks a toolbar button (by its key) as the user does: only when it is shown and enabled.</summary>
    Private Shared Sub Clica(barra As Control, chave As String)
        ' Searches only the first ToolStrip inside barra. Item names are "tb" plus the key, so
        ' Clica(x, "SALVA") clicks tbSALVA. First throws when no such item exists.
        Dim it = Todos(barra).OfType(Of ToolStrip)().First().Items.Cast(Of ToolStripItem)().First(Function(i) i.Name = "tb" & chave)
        ' Available is False while the item is hidden. A button the form has hidden or disabled
        ' therefore fails the test instead of being clicked in a way no user could.
        Assert.True(it.Enabled AndAlso it.Available, chave & " desabilitado")
        it.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Chooses the first item of the combo box that starts with inicio.</summary>
    Private Shared Sub Escolhe(cb As ComboBox, inicio As String)
        ' Matches by prefix on each item's text, so "01-" picks the entry beginning with code 01
        ' whatever description follows. Setting SelectedIndex raises the combo's selection events
        ' as a user's choice would.
        For i = 0 To cb.Items.Count - 1
            If cb.Items(i).ToString().StartsWith(inicio) Then cb.SelectedIndex = i : Exit Sub
        Next
        ' Reached only when no item started with inicio.
        Assert.Fail(inicio & " não está na lista")
    End Sub

    ''' <summary>Payroll 0200 of competence 2023/06 of the given type, selected by ADMIN (open, or closed).</summary>
    Private Shared Function Folha(tipo As Integer, Optional fechada As Boolean = False) As String()
        ' Builds three rows: the payroll type, its calculation parameters for competence 202306
        ' (01/06 to 30/06/2023), and ADMIN's selection of payroll 0200. pclReserva holds '1' when
        ' fechada and '0' otherwise. The tests call it with tipo 2 for a vacation payroll and tipo
        ' 1 for a monthly one.
        Return {
            "INSERT INTO TIPOFOLHA (tflCodEmpresa, tflCodFolha, tflDenominRotina, tflTipoFolha, tflHabilitado) VALUES ('001', '0200', 'Férias', " & tipo & ", 0)",
            "INSERT INTO PARAMCALC (pclCodEmpresa, pclCodFolha, pclDataCompetencia, pclDtInicVigencia, pclDtFimVigencia, pclCaracFolha, pclValidFolha, pclReserva)" &
                " VALUES ('001', '0200', 202306, '2023-06-01', '2023-06-30', 3, 0, '" & If(fechada, "1", "0") & "')",
            "INSERT INTO SIS_PARAMCALC_USUARIO (pcuCodUsuario, pcuCodEmpresa, pcuCodFolha, pcuDataCompetencia, pcuDtInicVigencia, pcuCaracFolha, pcuTipoFolhaApr)" &
                " VALUES ('ADMIN', '001', '0200', 202306, '2023-06-01', 3, '0200')"}
    End Function

    ''' <summary>The report requests written while acao runs (the report engine stand-in's files), oldest first.</summary>
    Private Shared Function Requisicoes(acao As Action) As List(Of String)
        ' UltimoArquivo holds the path of the latest report request. It is read before and after
        ' acao to tell whether a new request was written.
        Dim antes = CRRelMgr80.CRGerenciadorRelatorios.UltimoArquivo
        Dim pasta = If(antes <> "", IO.Path.GetDirectoryName(antes), "")
        ' When an earlier request exists, its folder is snapshotted so that files already there
        ' are excluded afterwards. With no earlier request there is nothing to snapshot.
        Dim velhos As New HashSet(Of String)(If(pasta <> "" AndAlso IO.Directory.Exists(pasta), IO.Directory.GetFiles(pasta), {}))
        acao()
        Application.DoEvents()
        Dim ultimo = CRRelMgr80.CRGerenciadorRelatorios.UltimoArquivo
        ' The path must have changed, so an action that writes no request fails here, with the
        ' recorded messages in the failure text.
        Assert.True(ultimo <> "" AndAlso ultimo <> antes, "nenhum relatório: " & String.Join(" | ", Programa.Mensagens))
        ' With no earlier folder known, only the newest file can be told apart, so a single
        ' request is returned.
        If pasta = "" Then Return New List(Of String) From {IO.File.ReadAllText(ultimo)}
        ' New files are sorted by the last eight characters of their paths, so the order depends
        ' on that suffix growing with each request. The integrated-printing test relies on this to
        ' see the receipts request before the memory request.
        Return IO.Directory.GetFiles(pasta).Where(Function(a) Not velhos.Contains(a)).OrderBy(Function(a) a.Substring(a.Length - 8)).
            Select(Function(a) IO.File.ReadAllText(a)).ToList()
    End Function

    ''' <summary>The value of the line "chave: valor" of a report request.</summary>
    Private Shared Function Item(req As String, chave As String) As String
        ' Splits on both CRLF and LF so either line ending works. First takes the first line
        ' starting with "chave:" and throws if there is none.
        Dim l = req.Split({vbCrLf, vbLf}, StringSplitOptions.None).First(Function(x) x.StartsWith(chave & ":"))
        ' Drops the key and its colon, then trims. For example, "Relatório: rrstfr" gives
        ' "rrstfr".
        Return l.Substring(chave.Length + 1).Trim()
    End Function

    ''' <summary>Types into a field as the user does: it takes the focus, gets the text, loses the focus.</summary>
    Private Shared Sub Digita(c As Control, texto As String)
        Dim f = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        ' OnGotFocus and OnLostFocus are protected, so reflection runs the field's focus handlers
        ' without a real window focus. The order matters: handlers that format or validate on
        ' leaving see only the text set in between.
        GetType(Control).GetMethod("OnGotFocus", f).Invoke(c, {EventArgs.Empty})
        c.Text = texto
        GetType(Control).GetMethod("OnLostFocus", f).Invoke(c, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>The main window of customer CST0139 (premium leave), as its Lantalia.ini names it.</summary>
    Private Shared Function AbreMDIComLicencaPremio() As MDILantalia
        ' CustomID is shared static state and must be set before the window opens.
        ' LicencaPremio_MenuEBotao shows that the menu and the button differ by it alone. Every
        ' test that calls this resets it to "" in Finally, so later tests open the ordinary
        ' window.
        HSIS.CustomID = "CST0139"
        Return Programa.AbreMDIComEmpresa()
    End Function

    ''' <summary>Collaborator 7 (registration 101) with premium leave accruing since 01/03/2015, and the leave's absence code.</summary>
    Private Shared ReadOnly ComLicencaPremio As String() = {
        "UPDATE PESSOA_FIS_FUNC SET pffPerAquisitivoLP = '2015-03-01' WHERE pffCodPessoa = 7",
        "INSERT INTO PARAMETRO_INSTALACAO (parInsNroSequencial, parInsNomeParametro, parInsConteudoParam) VALUES (69, 'Afastamento por licença prêmio', '15')"}

    Private Shared Function Par(nro As Integer) As String
        ' Reads occurrence 1 of parameter nro as a string, so it can be compared with what the
        ' parameters form saved.
        Return CStr(TestDb.Valor("SELECT parFerValor FROM PARAMETRO_FERIAS WHERE parFerNroParametro = " & nro & " AND parFerNroOcorPar = 1"))
    End Function

    <Fact>
    Public Sub Parametros_SalvosELidosDeVolta()
        ' No seed rows are passed, so the values asserted after saving can only have come from the
        ' form.
        Programa.Entra()
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            ' mnuPagOpcFer_000 opens the vacation parameters form.
            Dim f = Abre(Of f76FeriasParametros)(Sub() m.mnuPagOpcFer_000.PerformClick())
            f.txDirMax.Text = "30"
            f.txDiasAntes.Text = "3"
            f.optFCUsufruicao(0).Value = True
            f.chkFCLicRem.Value = 1
            f.opLegisFer(1).Value = True
            Assert.True(f.cmdAtualiza.Enabled)
            ' Saving writes parameter 3 from txDirMax (30) and parameter 9 from txDiasAntes (3).
            ' The option buttons and check box set the values asserted for parameters 5, 6, 7 and
            ' 18.
            f.cmdAtualiza.PerformClick()
            Assert.Equal("30", Par(3))
            Assert.Equal("3", Par(9))
            Assert.Equal("0", Par(5))
            Assert.NotEqual("0", Par(6))
            Assert.Equal("1", Par(7))
            Assert.Equal("1", Par(18))
            ' Closing and reopening makes the form load from PARAMETRO_FERIAS, so the second half
            ' checks the read path rather than leftover control state.
            f.Close()
            Application.DoEvents()

            f = Abre(Of f76FeriasParametros)(Sub() m.mnuPagOpcFer_000.PerformClick())
            Assert.Equal("30", f.txDirMax.Text)
            Assert.Equal("3", f.txDiasAntes.Text)
            Assert.True(f.optFCUsufruicao(0).Value)
            Assert.Equal(1, CInt(f.chkFCLicRem.Value))
            Assert.True(f.opLegisFer(1).Value)
        Finally
            ' Runs in Finally so that a failing assertion still closes every window, and the next
            ' Entra starts from a clean state.
            Programa.FechaTudo()
        End Try
    End Sub

    <Fact>
    Public Sub Programacao_IncluidaSalvaELidaDeVolta_DiasEAbonoRecalculados()
        ' Seeds Base plus Ana Souza, admitted on 01/03/2022. Her acquisition period therefore runs
        ' from 01/03/2022 to 28/02/2023.
        Programa.Entra(Linhas(Base, Pessoa(7, 101, "Ana Souza", "2022-03-01")))
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            Dim cad = Abre(Of f76FeriasProgrCadastroNew)(Sub() m.mnuPagOpcFer_002.PerformClick())
            ' This competence is what the editor later shows in txCompet, asserted as "2023/06".
            cad.txeDataCompet.Text = "2023/06"
            Dim erro As Exception = Nothing
            Dim lido As New Dictionary(Of String, String)
            ' The handler has to be registered before the INCLUI click at the end, because that
            ' click opens the editor the handler drives. Any exception is kept in erro and the
            ' editor is always closed, so a failure inside surfaces at Assert.Null(erro).
            Programa.QuandoAbrir(Of f77FeriasProgrEdita)(
                Sub(e)
                    Try
                        DigitaMatricula(e.CRMATR1, 101)
                        lido("aqs") = e.txDtIniAqs.Text & "-" & e.txDtFimAqs.Text
                        lido("total") = e.txDiasTotal.Text
                        ' Sets start 05/06/2023, abono ticked and 20 days taken. With a right of
                        ' 30, the abono field becomes 10 (30 - 20). The end date becomes
                        ' 24/06/2023, that is 05/06 plus 20 days counting the first.
                        e.txeDtIniUsu.Text = "05/06/2023"
                        e.chkAbono.Value = 1
                        e.txDias.Text = "20"
                        lido("abono") = e.txDiasAbono.Text
                        lido("fim") = e.txeDtFimUsu.FormattedText
                        ' The payment and return dates are read after the save. Payment is
                        ' 03/06/2023, two days before the start, the same count parameter 9 holds
                        ' in Base. Return is 25/06/2023, the day after the end.
                        Clica(e.CRTBAR1, "SALVA")
                        lido("pagto") = e.txeDtPagto.FormattedText
                        lido("ret") = e.txeDtRet.FormattedText
                        lido("compet") = e.txCompet.Caption
                        lido("saldo") = e.txSaldo.Caption
                    Catch ex As Exception
                        erro = ex
                    Finally
                        e.Close()
                    End Try
                End Sub)
            Clica(cad.CRTBAR1, "INCLUI")
            Assert.Null(erro)
            ' An empty join means no message at all was shown during the whole inclusion.
            Assert.Equal("", String.Join(" | ", Programa.Mensagens))
            Assert.Equal("01/03/2022-28/02/2023", lido("aqs"))
            Assert.Equal("30.00", lido("total").Replace(",", "."))
            Assert.Equal("10.00", lido("abono").Replace(",", "."))
            Assert.Equal("24/06/2023", lido("fim"))
            Assert.Equal("03/06/2023", lido("pagto"))
            Assert.Equal("25/06/2023", lido("ret"))
            Assert.Equal("2023/06", lido("compet"))
            Assert.Equal("0", lido("saldo"))
            ' Checks the stored row for gozo period 1 of the acquisition period beginning
            ' 2022-03-01: end date, 20 days taken, 10 of abono, competence 202306 and the abono
            ' flag 1.
            Assert.Equal("2023-06-24|20|10|202306|1", CStr(TestDb.Valor(
                "SELECT CONCAT(prfFimUsoFruicao, '|', prfDiasGozados, '|', prfDiasAbono, '|', prfCompetFerias, '|', prfAbonoPecuniario)" &
                " FROM PROGRAMACAO_FERIAS WHERE prfCodPessoa = 7 AND prfInicPerAquisitivo = '2022-03-01' AND prfNroPeriodoGozo = 1")))
            ' The register's tree lists the new period; editing it loads the schedule back.
            Dim relido As String = ""
            Programa.QuandoAbrir(Of f77FeriasProgrEdita)(
                Sub(e)
                    relido = e.txDtIniAqs.Text & " " & e.txeDtIniUsu.FormattedText & "-" & e.txeDtFimUsu.FormattedText & " " & e.txDias.Text & "+" & e.txDiasAbono.Text & " " & e.chkAbono.Value
                    e.Close()
                End Sub)
            ' The node label combines the gozo period number with the competence.
            Programa.ClicaNo(cad.TWPFer, "Período: 1 - 2023/06")
            Clica(cad.CRTBAR1, "EDITA")
            ' Decimal separators are normalised so the check does not depend on the culture's
            ' comma.
            Assert.Equal("01/03/2022 05/06/2023-24/06/2023 20.00+10.00 1", relido.Replace(",", "."))
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    <Fact>
    Public Sub ProgramacaoColetiva_EscolheExatamenteOsFiltradosEProgramaOsMarcados()
        ' Seeds seven candidates. Bruno has every default value. Carla differs only in cargo 12,
        ' which is inside 10 to 15. Each of the others differs in one value: Davi in lotação L2,
        ' Eva in cargo 20, Fabio in situação 3, Gil in admission 2022-08-01 (not before
        ' 01/06/2022), Hugo in contract type 2.
        Programa.Entra(Linhas(Base,
            Pessoa(11, 201, "Bruno", "2022-01-10"),
            Pessoa(12, 202, "Carla", "2022-03-01", cargo:="12"),
            Pessoa(13, 203, "Davi", "2022-03-01", lotacao:="L2"),
            Pessoa(14, 204, "Eva", "2022-03-01", cargo:="20"),
            Pessoa(15, 205, "Fabio", "2022-03-01", situacao:="3"),
            Pessoa(16, 206, "Gil", "2022-08-01"),
            Pessoa(17, 207, "Hugo", "2022-03-01", tipoContr:="2")))
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            Dim cad = Abre(Of f76FeriasProgrCadastroNew)(Sub() m.mnuPagOpcFer_002.PerformClick())
            Dim erro As Exception = Nothing
            Dim lista As New List(Of String)
            Programa.QuandoAbrir(Of f76FeriasProgMassa)(
                Sub(f)
                    Try
                        Escolhe(f.cbFilial, "0001")
                        Escolhe(f.cbTpPes, "01-")
                        f.txLotacI.Text = "L1"
                        f.txCargoI.Text = "10"
                        f.txCargoF.Text = "15"
                        f.txTpContr.Text = "1"
                        ' ListIndex 2 makes the admission filter strict: only admissions before
                        ' 01/06/2022 pass.
                        f.cbCond.ListIndex = 2 ' Menor que
                        f.txeDataAdmissao.Text = "01/06/2022"
                        ' Fills List1 with the matches. Only Bruno and Carla are expected, and
                        ' Fabio, whose only difference is situação 3, must be left out as well.
                        f.cmdExecSelec.PerformClick()
                        For i = 0 To f.List1.ListCount - 1
                            lista.Add(f.List1.List(i))
                        Next
                        ' All listed people are marked, then given 30 of 30 days from 05/06/2023
                        ' under batch id LOTE1.
                        f.cmdSelTodos.PerformClick()
                        f.txDiasTotal.Text = "30"
                        f.txDias.Text = "30"
                        f.txeDtIniUsu.Text = "05/06/2023"
                        Tecla(f.txeDtIniUsu, Keys.Enter)
                        f.txIdProc.Text = "LOTE1"
                        f.cmdPrograma.PerformClick()
                    Catch ex As Exception
                        erro = ex
                    Finally
                        f.Close()
                    End Try
                End Sub)
            ' Opens the mass-programming form, which the handler registered above drives and
            ' closes.
            cad.cmdSelColetiva.PerformClick()
            Assert.Null(erro)
            Assert.Equal("", String.Join(" | ", Programa.Mensagens))
            Assert.Equal(2, lista.Count)
            Assert.StartsWith("201 - Bruno", lista(0))
            Assert.StartsWith("202 - Carla", lista(1))
            ' Each person keeps their own acquisition start but gets the same enjoyment period.
            ' That period is 05/06 to 04/07/2023, which is 30 days counting 05/06.
            Assert.Equal("11:2022-01-10:2023-06-05:2023-07-04:30|12:2022-03-01:2023-06-05:2023-07-04:30", CStr(TestDb.Valor(
                "SELECT GROUP_CONCAT(CONCAT(prfCodPessoa, ':', prfInicPerAquisitivo, ':', prfInicUsoFruicao, ':', prfFimUsoFruicao, ':', prfDiasGozados) ORDER BY prfCodPessoa SEPARATOR '|')" &
                " FROM PROGRAMACAO_FERIAS WHERE prfIdSelecao = 'LOTE1' AND prfCompetFerias = 202306")))
            ' Only two rows exist in total, so none of the five filtered-out people was
            ' programmed.
            Assert.Equal(2L, CLng(TestDb.Valor("SELECT COUNT(*) FROM PROGRAMACAO_FERIAS")))
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    <Fact>
    Public Sub SituacaoFerias_PedeORelatorioComAFormulaDosFiltros()
        Programa.Entra(Linhas(Base, Pessoa(7, 101, "Ana Souza", "2022-03-01")))
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            Dim f = Abre(Of f76SituacaoFeriasImp)(Sub() m.mnuPagOpcFer_006.PerformClick())
            ' Digita runs the competence field's focus handlers, as typing would.
            Digita(f.txeCompet, "2023/06")
            f.lstTpPes.Selected(0) = True
            f.opRelat(0).Value = True
            f.optOpc(1).Value = True
            Escolhe(f.cbFilial, "0001")
            f.Check1.Value = 1
            ' Single also asserts that exactly one request was written.
            Dim r = Requisicoes(Sub() Clica(f.CRTBAR1, "IMPRIME")).Single()
            Assert.Equal("rrstfr", Item(r, "Relatório"))
            ' Only those whose acquisition period began a year before the end of the month are listed.
            Assert.Equal("{MATRICULA_EXTERNA.mteCodEmpresa} = '001' AND {MATRICULA_EXTERNA.mteNroFilial} = 1 and {MATRICULA_EXTERNA.mteCandidato} =  0" &
                         " AND {PESSOA_PESS.pesTipoPessoa} in ['01'] AND {PESSOA_FIS_FUNC.pffPerAquisitivo} < Date(2022,7,1)", Item(r, "Fórmula de seleção"))
            Assert.Contains("[1] DtRefer = '30/06/2023'", r)
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    <Fact>
    Public Sub ProgramacaoMensal_MarcaORegistroEPedeORelatorio()
        ' Seeds one stored schedule for Ana in competence 202306, with prfNroRegistro not set by
        ' the insert.
        Programa.Entra(Linhas(Base, Pessoa(7, 101, "Ana Souza", "2022-03-01"), {
            "INSERT INTO PROGRAMACAO_FERIAS (prfCodPessoa, prfInicPerAquisitivo, prfNroPeriodoGozo, prfFimPerAquisitivo, prfInicUsoFruicao, prfCompetFerias, prfDiasGozados)" &
            " VALUES (7, '2022-03-01', 1, '2023-02-28', '2023-06-05', 202306, 30)"}))
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            Dim f = Abre(Of f76RelacaoProgFerias)(Sub() m.mnuPagOpcFer_007.PerformClick())
            Digita(f.txeCompet, "2023/06")
            f.lstTpPes.Selected(0) = True
            Dim r = Requisicoes(Sub() Clica(f.CRTBAR1, "IMPRIME")).Single()
            Assert.Equal("rrprfa", Item(r, "Relatório"))
            Assert.Equal("{MATRICULA_EXTERNA.mteCodEmpresa} = '001' and {MATRICULA_EXTERNA.mteCandidato} = 0 AND {PESSOA_PESS.pesTipoPessoa} in ['01']" &
                         " and {MATRICULA_EXTERNA.mteUltSituacao} <> '3'", Item(r, "Fórmula de seleção"))
            ' DataCompet is the first day of the typed competence.
            Assert.Contains("[1] DataCompet = '01/06/2023'", r)
            ' The schedule of a period that began on or after the registered one is marked with the person.
            Assert.Equal(7, CInt(TestDb.Valor("SELECT prfNroRegistro FROM PROGRAMACAO_FERIAS WHERE prfCodPessoa = 7")))
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    <Fact>
    Public Sub AvisosDeFerias_PedeORelatorioDaCompetenciaEFilial()
        ' Only Base is seeded, because the test checks just the request and its selection formula.
        Programa.Entra(Base)
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            Dim f = Abre(Of f76AvisoFerias)(Sub() m.mnuPagOpcFer_008.PerformClick())
            Digita(f.txeCompet, "2023/06")
            f.txeDataEmis.Text = "01/06/2023"
            f.optOpc(1).Value = True
            Escolhe(f.cbFilial, "0001")
            Dim r = Requisicoes(Sub() Clica(f.CRTBAR1, "IMPRIME")).Single()
            Assert.Equal("rravfr", Item(r, "Relatório"))
            Assert.Equal("{MATRICULA_EXTERNA.mteCodEmpresa}='001' AND {CES_CARGO.CodEmpresa}='001' AND {LOTACAO.lotCodEmpresa}='001'" &
                         " AND {PROGRAMACAO_FERIAS.prfCompetFerias}=202306 AND {MATRICULA_EXTERNA.mteNroFilial} = 1", Item(r, "Fórmula de seleção"))
            Assert.Contains("[1] DtaEmissao = '01/06/2023'", r)
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    <Fact>
    Public Sub RecibosMemoriaEEmissaoIntegrada_PedemOsRelatoriosDaFolhaDeFerias()
        ' Seeds a vacation payroll (type 2) for 2023/06, selected for ADMIN.
        Programa.Entra(Linhas(Base, Folha(2)))
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            Dim f1 = Abre(Of f76ReciboFerias)(Sub() m.mnuPagOpcFer_009.PerformClick())
            Dim r = Requisicoes(Sub() Clica(f1.CRTBAR1, "IMPRIME")).Single()
            Assert.Equal("rrrcfr", Item(r, "Relatório"))
            ' Uses StartsWith because further conditions follow in the formula. The next assertion
            ' checks that enjoyment starts are limited to the whole of June, 01/06 to 30/06/2023.
            Assert.StartsWith("{FICHAFINANC_HEADER.fihCodEmpresa} = '001'  AND {TIPOFOLHA.tflCodEmpresa} in ['001', '']  AND {RUBRICA.rubCodEmpresa} in ['001', '']" &
                              "  AND {FICHAFINANC_HEADER.fihDataCompet} =202306  AND {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0200'", Item(r, "Fórmula de seleção"))
            Assert.Contains("{HIST_FERIAS_GOZO.hfgInicUsoFruicao} in Date(2023,6,1) to  Date(2023,6,30)", r)
            f1.Close()

            Dim f2 = Abre(Of f76MemoriaCalculoImp)(Sub() m.mnuPagOpcFer_010.PerformClick())
            r = Requisicoes(Sub() Clica(f2.CRTBAR1, "IMPRIME")).Single()
            Assert.Equal("rrmemn", Item(r, "Relatório"))
            Assert.Contains("{MEMORIA_CALCULO.memDataCompet} =202306 and{MEMORIA_CALCULO.memTipoFolhaSecund} = '0200'", Item(r, "Fórmula de seleção"))
            f2.Close()

            ' The integrated printing (Emissão Integrada) asks for the receipts and then the calculation memory.
            Dim f3 = Abre(Of f77GeralFerias)(Sub() m.mnuPagOpcFer_012.PerformClick())
            ' The integrated printing writes two requests. Requisicoes returns them in file-suffix
            ' order, receipts first.
            Dim rs = Requisicoes(Sub() Clica(f3.CRTBAR1, "IMPRIME"))
            Assert.Equal({"rrrcfr", "rrmemn"}, rs.Select(Function(x) Item(x, "Relatório")).ToArray())
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    <Fact>
    Public Sub ConsolidadoDaProgramacao_GravaOsMesesEPedeORelatorio()
        Programa.Entra(Linhas(Base, Pessoa(7, 101, "Ana Souza", "2022-03-01")))
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            Dim f = Abre(Of f76FeriasProgConsolidada)(Sub() m.mnuPagOpcFer_011.PerformClick())
            ' The competence field of this form is mskCompet; Digita still triggers its focus
            ' handlers.
            Digita(f.mskCompet, "2023/06")
            f.LstTpPess.Selected(0) = True
            Dim r = Requisicoes(Sub() Clica(f.CRTBAR1, "IMPRIME")).Single()
            Assert.Equal("rrcsfr", Item(r, "Relatório"))
            Assert.Equal("{PROGFER_CONSOL.cprCodEmpresa} = '001'", Item(r, "Fórmula de seleção"))
            ' One row a month of the competence's year for the collaborator.
            Assert.Equal(12L, CLng(TestDb.Valor("SELECT COUNT(*) FROM PROGFER_CONSOL WHERE cprCodEmpresa = '001'")))
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    <Fact>
    Public Sub CalculoRecibosMemoriaEIntegrada_ExigemFolhaDeFeriasAberta()
        ' No payroll selected: the calculation asks for one.
        Programa.Entra(Base)
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            ' Base has no payroll rows, so ADMIN has no payroll selected.
            m.mnuPagOpcFer_004.PerformClick()
            ' Exactly one message is recorded, and nothing else is shown.
            Assert.Equal({"Mensagem nº 131."}, Programa.Mensagens.ToArray())
        Finally
            Programa.FechaTudo()
        End Try
        ' A monthly payroll (type 1): every item of vacation payroll refuses it.
        Programa.Entra(Linhas(Base, Folha(1)))
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            m.mnuPagOpcFer_004.PerformClick()
            m.mnuPagOpcFer_009.PerformClick()
            m.mnuPagOpcFer_010.PerformClick()
            m.mnuPagOpcFer_012.PerformClick()
            Application.DoEvents()
            ' Each of the four items adds the same message once, and the receipts form never
            ' opens.
            Assert.Equal(Enumerable.Repeat("Mensagem nº 121.", 4).ToArray(), Programa.Mensagens.ToArray())
            Assert.Empty(Application.OpenForms.OfType(Of f76ReciboFerias)())
        Finally
            Programa.FechaTudo()
        End Try
        ' A closed vacation payroll is refused; an open one starts the calculation dialog.
        Programa.Entra(Linhas(Base, Folha(2, fechada:=True)))
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            m.mnuPagOpcFer_004.PerformClick()
            Assert.Equal({"Mensagem nº 462."}, Programa.Mensagens.ToArray())
        Finally
            Programa.FechaTudo()
        End Try
        Programa.Entra(Linhas(Base, Folha(2)))
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            Abre(Of f77DialogoCalculoSelEmp)(Sub() m.mnuPagOpcFer_004.PerformClick())
            ' The calculation type recorded equals the type of the selected payroll, 2.
            Assert.Equal(2, CInt(CR77Lib.PC_iTipoFlCalc))
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    <Fact>
    Public Sub LicencaPremio_MenuEBotaoSoParaOClienteCST0139()
        Programa.Entra()
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            ' Without a custom id, both the licença prêmio menu and toolbar button 20 are hidden.
            Assert.False(m.mnuPagOpc_007.Available)
            Assert.False(m.Toolbar.Buttons.Item(20).Visible)
            ' Closes the first window before the custom one is opened, so the assertions below
            ' read the new window.
            Programa.FechaTudo()
            m = AbreMDIComLicencaPremio()
            Assert.True(m.mnuPagOpc_007.Available)
            Assert.True(m.Toolbar.Buttons.Item(20).Visible)
        Finally
            HSIS.CustomID = ""
            Programa.FechaTudo()
        End Try
    End Sub

    <Fact>
    Public Sub LicencaPremio_ProgramacaoDeGozo_GravaProgramacaoHistoricoEAfastamento()
        ' Five in the branch: one on leave stays within the 20% limit.
        Programa.Entra(Linhas(Base, Pessoa(7, 101, "Ana Souza", "2012-03-01"), ComLicencaPremio,
                              Pessoa(8, 102, "Bia", "2012-03-01"), Pessoa(9, 103, "Caio", "2012-03-01"),
                              Pessoa(10, 104, "Dora", "2012-03-01"), Pessoa(11, 105, "Edu", "2012-03-01")))
        Try
            Dim m = AbreMDIComLicencaPremio()
            Dim cad = Abre(Of f77LicPremioProgrCadastroNew)(Sub() m.mnuPagOpcLicP_000.PerformClick())
            Digita(cad.txeDataCompet, "2023/06")
            Dim erro As Exception = Nothing
            Dim lido As New Dictionary(Of String, String)
            Programa.QuandoAbrir(Of f77LicPremioProgrEdita)(
                Sub(e)
                    Try
                        DigitaMatricula(e.CRMATR1, 101)
                        ' Row 1 of grCot is the first acquisition period: column 1 holds its start
                        ' and column 4 its status.
                        e.grCot.Row = 1
                        e.grCot.Col = 1 : lido("ini") = e.grCot.Text
                        e.grCot.Col = 4 : lido("status") = e.grCot.Text
                        ' Selects row 1 as the period to enjoy.
                        Programa.ClicaCelula(e.grCot, 1, 0)
                        Digita(e.txeDtIniUsu, "05/06/2023")
                        ' The check computes the days and end date: 6 days from 05/06/2023 end on
                        ' 10/06/2023.
                        e.cmdVerifica.PerformClick()
                        lido("dias") = e.txDias.Text
                        lido("fim") = e.txeDtFimUsu.FormattedText
                        Clica(e.CRTBAR1, "SALVA")
                    Catch ex As Exception
                        erro = ex
                    Finally
                        If Not e.IsDisposed Then e.Close()
                    End Try
                End Sub)
            Clica(cad.CRTBAR1, "INCLUI")
            Assert.Null(erro)
            Assert.Equal("", String.Join(" | ", Programa.Mensagens))
            Assert.Equal("01/03/2015", lido("ini"))
            Assert.Equal("1 - Apurado", lido("status"))
            ' One acquisition period gives 6 days of enjoyment.
            Assert.Equal("6", lido("dias"))
            Assert.Equal("10/06/2023", lido("fim"))
            Assert.Equal("2015-03-01|2023-06-05|2023-06-10|1|6|202306", CStr(TestDb.Valor(
                "SELECT CONCAT(plpInicPerAquisitivo, '|', plpInicUsofruicao, '|', plpFimUsofruicao, '|', plpTipoLicenca, '|', plpNroDias, '|', plpCompetLP)" &
                " FROM PROGRAMACAO_LIC_PREMIO WHERE plpCodPessoa = 7")))
            Assert.Equal("2015-03-01|6", CStr(TestDb.Valor("SELECT CONCAT(hlgInicPerAquisitivo, '|', hlgNroDias) FROM HIST_LIC_PREMIO_GOZO WHERE hlgCodPessoa = 7")))
            ' The absence type is the 15 stored under installation parameter 69 by
            ' ComLicencaPremio. The return date equals the last day of leave.
            Assert.Equal("15|2023-06-10", CStr(TestDb.Valor("SELECT CONCAT(hafTipoAfastamento, '|', hafDataRetorno) FROM HIST_AFASTAMENTO WHERE hafCodPessoa = 7 AND hafDataInicioAfast = '2023-06-05'")))
            ' The register's tree shows the competence, the collaborator and the acquisition period.
            Assert.Equal({"Programação de Licença Prêmio", "Programação de Licença Prêmio de 06/2023", "101 - Ana Souza", "01/03/2015 - 28/02/2016"},
                         Enumerable.Range(1, cad.TWPLP.Nodes.Count).Select(Function(i) cad.TWPLP.Nodes(i).Text).ToArray())
            ' A second programação takes only the next period (row 1 is now taken). Its absence is
            ' written too, and the payment date typed gives its competence.
            Programa.QuandoAbrir(Of f77LicPremioProgrEdita)(
                Sub(e)
                    Try
                        DigitaMatricula(e.CRMATR1, 101)
                        e.grCot.Row = 1 : e.grCot.Col = 4 : lido("status1") = e.grCot.Text
                        Programa.ClicaCelula(e.grCot, 2, 0)
                        ' 6 days from 17/07 end on 22/07/2023, the return date asserted below.
                        ' Payment on 15/07 gives competence 202307, even though the register shows
                        ' 2023/06.
                        Digita(e.txeDtIniUsu, "17/07/2023")
                        Digita(e.txeDtPgto, "15/07/2023")
                        Clica(e.CRTBAR1, "SALVA")
                    Catch ex As Exception
                        erro = ex
                    Finally
                        If Not e.IsDisposed Then e.Close()
                    End Try
                End Sub)
            Clica(cad.CRTBAR1, "INCLUI")
            Assert.Null(erro)
            Assert.Equal("", String.Join(" | ", Programa.Mensagens))
            ' After the first save, row 1 reports the period as enjoyed.
            Assert.Equal("3 - Usufruido", lido("status1"))
            Assert.Equal("2023-07-17|202307", CStr(TestDb.Valor(
                "SELECT CONCAT(plpInicUsofruicao, '|', plpCompetLP) FROM PROGRAMACAO_LIC_PREMIO WHERE plpCodPessoa = 7 AND plpInicPerAquisitivo = '2016-02-29'")))
            Assert.Equal("15|2023-07-22", CStr(TestDb.Valor("SELECT CONCAT(hafTipoAfastamento, '|', hafDataRetorno) FROM HIST_AFASTAMENTO WHERE hafCodPessoa = 7 AND hafDataInicioAfast = '2023-07-17'")))
        Finally
            HSIS.CustomID = ""
            Programa.FechaTudo()
        End Try
    End Sub

    <Fact>
    Public Sub LicencaPremio_SituacaoEAvisos_PedemOsRelatorios()
        ' Registration 301 accrues since 2020 and has no history.
        Programa.Entra(Linhas(Base, Pessoa(7, 101, "Ana Souza", "2012-03-01"), ComLicencaPremio, Pessoa(20, 301, "Rui", "2020-01-02"), {
            "UPDATE PESSOA_FIS_FUNC SET pffPerAquisitivoLP = '2020-01-02' WHERE pffCodPessoa = 20",
            "INSERT INTO HIST_LIC_PREMIO_GOZO (hlgCodPessoa, hlgNroSeq, hlgInicPerAquisitivo, hlgFimPerAquisitivo, hlgInicUsofruicao, hlgFimUsofruicao, hlgTipoLicenca, hlgNroDias, hlgStatus, hlgSituacao, hlgAlteracaoManual)" &
            " VALUES (7, 1, '2015-03-01', '2016-02-28', '2023-06-05', '2023-06-10', 1, 6, 3, 0, 1)"}))
        Try
            Dim m = AbreMDIComLicencaPremio()
            Dim f = Abre(Of f77SituacaoLicPremioImp)(Sub() m.mnuPagOpcLicP_002.PerformClick())
            Digita(f.txeCompet, "2023/06")
            Escolhe(f.cbFilial, "0001")
            Escolhe(f.cbTpPess, "01-")
            Dim r = Requisicoes(Sub() Clica(f.CRTBAR1, "IMPRIME")).Single()
            Assert.Equal("rrstlp", Item(r, "Relatório"))
            ' NroEstacao limits the report to the rows this station computed.
            Assert.Equal("{MATRICULA_EXTERNA.mteCodEmpresa} = '001' AND {MATRICULA_EXTERNA.mteNroFilial} = 1 and {MATRICULA_EXTERNA.mteCodAgrupMatr} = '01' and {MATRICULA_EXTERNA.mteCandidato} =  0" &
                         " AND {HIST_LIC_PREMIO_GOZO_TEMP.NroEstacao} = 1", Item(r, "Fórmula de seleção"))
            ' The situation is computed into the station's temporary table the report reads.
            Assert.Equal("2023-06-05|3 - Usufruido|12", CStr(TestDb.Valor("SELECT CONCAT(INICUSOFRUICAO, '|', STATUS, '|', NRODIAS) FROM HIST_LIC_PREMIO_GOZO_TEMP" &
                " WHERE CODPESSOA = 7 AND NroEstacao = 1 AND INICPERAQUISITIVO = '2015-03-01'")))
            ' The manual-change flag is kept; the period after the history, and a person without any, get rows too.
            Assert.Equal("7|2015-03-01|3 - Usufruido|1 7|2016-03-01|1 - Apurado|0 20|2020-01-02|1 - Apurado|0", CStr(TestDb.Valor(
                "SELECT GROUP_CONCAT(CONCAT(CODPESSOA, '|', INICPERAQUISITIVO, '|', STATUS, '|', ALTERACAOMANUAL) ORDER BY CODPESSOA, INICPERAQUISITIVO SEPARATOR ' ') FROM HIST_LIC_PREMIO_GOZO_TEMP" &
                " WHERE NroEstacao = 1 AND INICPERAQUISITIVO IN ('2015-03-01', '2016-03-01', '2020-01-02')")))
            f.Close()

            Dim a = Abre(Of f77LicPremioAviso)(Sub() m.mnuPagOpcLicP_003.PerformClick())
            ' Two competence fields bound the notices, 2023/06 to 2023/07, which gives the >=
            ' 202306 and <= 202307 conditions.
            Digita(a.txeCompet(0), "2023/06")
            Digita(a.txeCompet(1), "2023/07")
            r = Requisicoes(Sub() Clica(a.CRTBAR1, "IMPRIME")).Single()
            Assert.Equal("rrstla", Item(r, "Relatório"))
            ' Uses EndsWith because the formula begins with other conditions.
            Assert.EndsWith("AND {MATRICULA_EXTERNA.mteCodEmpresa}='001' AND {PROGRAMACAO_LIC_PREMIO.plpCompetLP} >= 202306 AND {PROGRAMACAO_LIC_PREMIO.plpCompetLP} <= 202307",
                            Item(r, "Fórmula de seleção"))
        Finally
            HSIS.CustomID = ""
            Programa.FechaTudo()
        End Try
    End Sub

    <Fact>
    Public Sub Parametros_RecusamDireitoMenorQue10EReducaoMaiorQueODireito()
        ' Seeds no rows, so any parameter row found afterwards came from a save.
        Programa.Entra()
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            Dim f = Abre(Of f76FeriasParametros)(Sub() m.mnuPagOpcFer_000.PerformClick())
            f.txDirMax.Text = "9"
            f.cmdAtualiza.PerformClick()
            ' A right of 9 is refused, and parameter 3 stays absent.
            Assert.Null(TestDb.Valor("SELECT parFerValor FROM PARAMETRO_FERIAS WHERE parFerNroParametro = 3"))
            ' A band of the absence-reduction table (tab 1, with deduction of absences ticked) may not
            ' take more than the maximum right.
            f.txDirMax.Text = "30"
            ' The reduction table is on tab 1, and absence deduction is ticked before a band is
            ' included.
            f.SSTab1.Tab = 1
            f.chkDedFaltas.Value = 1
            Application.DoEvents()
            f.cmdInclui.PerformClick()
            f.txDescr.Text = "Até 5 faltas"
            f.txLimit.Text = "5"
            f.txRed.Text = "40"
            ' A reduction of 40 exceeds the right of 30 and is refused, so no row is written for
            ' parameter 1.
            f.cmdSalva.PerformClick()
            Assert.Null(TestDb.Valor("SELECT parFerValor FROM PARAMETRO_FERIAS WHERE parFerNroParametro = 1"))
            f.txRed.Text = "6"
            ' A reduction of 6 is accepted as occurrence 1, with limit 5 stored as 5.0000.
            f.cmdSalva.PerformClick()
            ' Exactly two messages are recorded, one for each refused save, in the order they ran.
            Assert.Equal({"Mensagem nº 151.", "Mensagem nº 153."}, Programa.Mensagens.ToArray())
            Assert.Equal("1|Até 5 faltas|6|5.0000", CStr(TestDb.Valor(
                "SELECT CONCAT(parFerNroOcorPar, '|', parFerDescricao, '|', parFerValor, '|', parFerLimite) FROM PARAMETRO_FERIAS WHERE parFerNroParametro = 1")))
            ' The grid's row 1, column 3 shows the band's reduction.
            f.Grid1.Row = 1 : f.Grid1.Col = 3
            Assert.Equal("6", f.Grid1.Text)
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    <Fact>
    Public Sub Programacao_RecusaFeriadoPeriodoAquisitivoEmCursoDiasAlemDoDireitoEDiasQueNaoFechamOTotal()
        ' A right of 20 days (parameter 3) and a holiday on 05/06/2023 in the collaborator's schedule.
        Programa.Entra(Linhas(Base, Pessoa(7, 101, "Ana Souza", "2022-03-01"), {
            "UPDATE PARAMETRO_FERIAS SET parFerValor = '20' WHERE parFerNroParametro = 3",
            "INSERT INTO RHL_HORARIO_CALENDARIO (CodEmpresa, CodGrupo, Dia, TipoOcorrencia) VALUES ('001', 'G1', '2023-06-05', 2)"}))
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            Dim cad = Abre(Of f76FeriasProgrCadastroNew)(Sub() m.mnuPagOpcFer_002.PerformClick())
            cad.txeDataCompet.Text = "2023/06"
            Dim erro As Exception = Nothing
            Dim total As String = ""
            Dim salvo As String = ""
            Programa.QuandoAbrir(Of f77FeriasProgrEdita)(
                Sub(e)
                    Try
                        DigitaMatricula(e.CRMATR1, 101)
                        ' The total comes from parameter 3, updated to 20.
                        total = e.txDiasTotal.Text
                        ' Ten days typed with no abono do not close the total: refused, not replaced.
                        e.txeDtIniUsu.Text = "06/06/2023"
                        e.txDias.Text = "10"
                        Clica(e.CRTBAR1, "SALVA")
                        e.txDias.Text = "20"
                        ' A start of 05/06/2023 falls on the holiday seeded in the calendar, so
                        ' this save is refused too.
                        e.txeDtIniUsu.Text = "05/06/2023"
                        Clica(e.CRTBAR1, "SALVA")
                        ' Before the end of the acquisition period: the user does not confirm.
                        e.txeDtIniUsu.Text = "01/02/2023"
                        ' Queues the No answer for the confirmation this save asks for, so the
                        ' start before the end of the acquisition period is not accepted.
                        Programa.Respostas.Enqueue(MsgBoxResult.No)
                        Clica(e.CRTBAR1, "SALVA")
                        e.txeDtIniUsu.Text = "06/06/2023"
                        ' A total of 25 is more than the right of 20.
                        e.txDiasTotal.Text = "25"
                        Clica(e.CRTBAR1, "SALVA")
                        e.txDiasTotal.Text = "20"
                        ' 4 of 20 days with no abono again leaves the total unmatched.
                        e.txDias.Text = "4"
                        Clica(e.CRTBAR1, "SALVA")
                        e.txDias.Text = "20"
                        ' 20 days from 06/06/2023 end on 25/06/2023, and this save is accepted.
                        Clica(e.CRTBAR1, "SALVA")
                        salvo = e.txeDtFimUsu.FormattedText
                    Catch ex As Exception
                        erro = ex
                    Finally
                        e.Close()
                    End Try
                End Sub)
            Clica(cad.CRTBAR1, "INCLUI")
            Assert.Null(erro)
            Assert.Equal("20.00", total.Replace(",", "."))
            ' Five messages are recorded, matching the five refused saves in the order they ran.
            Assert.Equal({"Mensagem nº 237.", "Data de início das férias é DSR ou Feriado!", "Mensagem nº 159.", "Mensagem nº 236.", "Mensagem nº 237."}, Programa.Mensagens.ToArray())
            Assert.Equal("25/06/2023", salvo)
            ' A single row exists, showing that no refused save wrote anything.
            Assert.Equal("2023-06-06|20", CStr(TestDb.Valor("SELECT CONCAT(prfInicUsoFruicao, '|', prfDiasGozados) FROM PROGRAMACAO_FERIAS")))
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    <Fact>
    Public Sub ProgramacaoColetiva_TodosOsTipos_NaoDuplicaPeriodoJaProgramadoEAvisaDireitoNaoAdquirido()
        ' Bruno already has a schedule, tagged ANTES, for his period starting 2022-01-10. Carla,
        ' admitted 2023-01-02, has not completed a year by 05/06/2023.
        Programa.Entra(Linhas(Base,
            Pessoa(11, 201, "Bruno", "2022-01-10"),
            Pessoa(12, 202, "Carla", "2023-01-02"), {
            "INSERT INTO PROGRAMACAO_FERIAS (prfCodPessoa, prfInicPerAquisitivo, prfNroPeriodoGozo, prfFimPerAquisitivo, prfInicUsoFruicao, prfCompetFerias, prfDiasGozados, prfIdSelecao)" &
            " VALUES (11, '2022-01-10', 1, '2023-01-09', '2023-03-01', 202303, 30, 'ANTES')"}))
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            Dim cad = Abre(Of f76FeriasProgrCadastroNew)(Sub() m.mnuPagOpcFer_002.PerformClick())
            Dim erro As Exception = Nothing
            Dim resumo As String = ""
            Programa.QuandoAbrir(Of f76FeriasProgMassa)(
                Sub(f)
                    Try
                        ' No branch and every person type chosen.
                        f.txLotacI.Text = "L1"
                        f.cmdExecSelec.PerformClick()
                        f.cmdSelTodos.PerformClick()
                        f.txDiasTotal.Text = "30"
                        f.txDias.Text = "30"
                        f.txeDtIniUsu.Text = "05/06/2023"
                        Tecla(f.txeDtIniUsu, Keys.Enter)
                        f.txIdProc.Text = "LOTE2"
                        ' This handler is registered before cmdPrograma, because programming opens
                        ' the summary form that the handler reads and closes.
                        Programa.QuandoAbrir(Of f76Resumo)(Sub(r)
                                                              resumo = r.txResumo.Text
                                                              r.Close()
                                                          End Sub)
                        f.cmdPrograma.PerformClick()
                    Catch ex As Exception
                        erro = ex
                    Finally
                        f.Close()
                    End Try
                End Sub)
            cad.cmdSelColetiva.PerformClick()
            Assert.Null(erro)
            Assert.Contains("Já existe programação para este período aquisitivo! (201 - Bruno)", resumo)
            Assert.Contains("Direito à férias ainda não adquirido! (*Aviso*)  (202 - Carla)", resumo)
            ' Bruno keeps only his ANTES row and is not duplicated. Carla is warned but still
            ' programmed under LOTE2.
            Assert.Equal("11:ANTES|12:LOTE2", CStr(TestDb.Valor(
                "SELECT GROUP_CONCAT(CONCAT(prfCodPessoa, ':', prfIdSelecao) ORDER BY prfCodPessoa SEPARATOR '|') FROM PROGRAMACAO_FERIAS")))
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    <Fact>
    Public Sub LicencaPremio_ExigeCincoAnosEAvisaLimiteDe20PorCentoDeAfastadosNaFilial()
        ' Two in the branch: one on leave is already more than 20%. Registration 301 accrues since 2020.
        Programa.Entra(Linhas(Base, Pessoa(7, 101, "Ana Souza", "2012-03-01"), ComLicencaPremio, Pessoa(20, 301, "Rui", "2020-01-02"),
                              {"UPDATE PESSOA_FIS_FUNC SET pffPerAquisitivoLP = '2020-01-02' WHERE pffCodPessoa = 20"}))
        Try
            Dim m = AbreMDIComLicencaPremio()
            Dim cad = Abre(Of f77LicPremioProgrCadastroNew)(Sub() m.mnuPagOpcLicP_000.PerformClick())
            Digita(cad.txeDataCompet, "2023/06")
            Dim erro As Exception = Nothing
            Dim editavel As Boolean = True
            Programa.QuandoAbrir(Of f77LicPremioProgrEdita)(
                Sub(e)
                    Try
                        ' For registration 301 the editing frame is left disabled. The same editor
                        ' then loads 101.
                        DigitaMatricula(e.CRMATR1, 301)
                        editavel = e.fraEdicao.Enabled
                        DigitaMatricula(e.CRMATR1, 101)
                        Programa.ClicaCelula(e.grCot, 1, 0)
                        Digita(e.txeDtIniUsu, "05/06/2023")
                        e.cmdVerifica.PerformClick()
                        ' Leaving without saving.
                        Programa.Respostas.Enqueue(MsgBoxResult.No)
                    Catch ex As Exception
                        erro = ex
                    Finally
                        e.Close()
                    End Try
                End Sub)
            Clica(cad.CRTBAR1, "INCLUI")
            Assert.Null(erro)
            Assert.False(editavel)
            ' Three messages are expected: the five-year refusal for 301, the 20% warning from the
            ' check, and the one raised on leaving.
            Assert.Equal({"Colaborador não possui 05 anos de contratação e ainda não tem direito de Licença Prêmio!",
                          " Esta programação ultrapassa o limite de 20% de colaboradores afastados por filial.",
                          "Mensagem nº 1."}, Programa.Mensagens.ToArray())
            ' Nothing was saved, so no programação row exists.
            Assert.Equal(0L, CLng(TestDb.Valor("SELECT COUNT(*) FROM PROGRAMACAO_LIC_PREMIO")))
        Finally
            HSIS.CustomID = ""
            Programa.FechaTudo()
        End Try
    End Sub

End Class
