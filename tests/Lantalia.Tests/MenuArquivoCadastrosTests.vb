Option Strict Off
Option Explicit On

Imports CR77LibLogin

''' <summary>
''' The jobs of the Arquivo, Cadastros (with Atividades), Opções and Ajuda menus and of the toolbar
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

    Public Sub Dispose() Implements IDisposable.Dispose
        CRPLst80.PL.EscolhaHook = Nothing
        CR77Lib.CRCalendario.EscolhaHook = Nothing
        Programa.FechaTudo()
    End Sub

    ''' <summary>The open form of type T (shown by the menu or a button).</summary>
    Private Shared Function Aberta(Of T As Form)() As T
        Application.DoEvents()
        Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault()
        Assert.NotNull(f)
        Return f
    End Function

    ''' <summary>Presses the "..." button of a person selector, choosing the row given.</summary>
    Private Shared Sub EscolhePessoa(sel As CRSelMat80.CRMATR, Optional linha As Integer = 0)
        CRPLst80.PL.EscolhaHook = Function(pl, t) linha
        Dim b = Todos(sel).OfType(Of Button)().First(Function(x) x.Text = "...")
        b.PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Function Todos(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Todos(x)))
    End Function

    '--- Arquivo ---------------------------------------------------------------------------

    <Fact>
    Public Sub Arquivo_SituacaoDoColaborador_IncluiPeriodoEAlteraUltimaSituacao()
        Programa.Entra(Pessoa)
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuArqOpc_000.PerformClick()
        Dim f = Aberta(Of f77AjusteSituacao)()
        EscolhePessoa(f.CRMATR1)
        Assert.Equal("01", f.txUltSituacao.Text)
        Assert.Equal("Ativo", f.lblSituacao.Caption)

        f.CRTBAR1.CR_ClicaBotao(3)                      ' INCLUI
        f.txeDataIni.Text = "01/03/2024"
        CRPLst80.PL.EscolhaHook = Function(pl, t) t.Rows.IndexOf(t.Select("cadCodDetAssunto = '05'")(0))
        f.cmdPlist(0).PerformClick()
        Assert.Equal("05", f.txCodSit.Text)
        f.CRTBAR1.CR_ClicaBotao(6)                      ' SALVA
        Assert.Equal("05", TestDb.Valor("SELECT sitCodSituacao FROM SITUACAO_PESSOA WHERE sitCodPessoa = 10 AND sitDataInicio = '2024-03-01'"))
        f.grCot.Row = 1 : f.grCot.Col = 0
        Assert.Equal("01/03/2024", f.grCot.Text)

        f.SSTab1.Tab = 1
        f.txUltSituacao.Text = "05"
        f.cmdAltSit.PerformClick()
        Assert.Equal("05", TestDb.Valor("SELECT mteUltSituacao FROM MATRICULA_EXTERNA WHERE mteCodPessoa = 10"))
    End Sub

    <Fact>
    Public Sub Arquivo_SelecaoDeEmpresa_MostraSeletorETravaMenus_SomenteSemTelaAberta()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuCadOpc_010.PerformClick()
        Aberta(Of f77CalendHeader)()
        m.mnuArqOpc_002.PerformClick()
        Assert.Contains("Feche todas as telas para selecionar Empresa!", Programa.Mensagens)
        Assert.False(m.picSelEmp.Visible)

        Application.OpenForms.OfType(Of f77CalendHeader)().First().Close()
        Application.DoEvents()
        m.Toolbar_Button2.PerformClick()                ' EMPRESA
        Assert.True(m.picSelEmp.Visible)
        Assert.False(m.mnuPagto.Enabled)
    End Sub

    <Fact>
    Public Sub Arquivo_AlteraASenha_GravaNovaSenhaEAudita()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        Programa.QuandoAbrir(Of CRLgnMgr80.FrmCRLogin)(
            Sub(d)
                Dim caixas = d.Controls.OfType(Of TextBox)().ToList()
                caixas(1).Text = ""
                caixas(2).Text = "nova"
                caixas(3).Text = "nova"
                d.AcceptButton.PerformClick()
            End Sub)
        m.mnuArqOpc_004.PerformClick()
        Dim hash = CStr(TestDb.Valor("SELECT Senha FROM SIS_USUARIO WHERE CodUsuario = 'ADMIN'"))
        Assert.Equal(64, hash.Length)
        Assert.Equal(1L, CLng(TestDb.Valor("SELECT COUNT(*) FROM SIS_TRILHA_AUDITORIA WHERE trlDescricao = 'Troca de Senha'")))
    End Sub

    <Fact>
    Public Sub Arquivo_BloqueiaModulo_TravaMenusEDesbloqueiaComLogin()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuArqOpc_005.PerformClick()
        Assert.Equal("BLOQUEADO", m.stBar_Panel7.Text)
        Assert.Equal("B", m.mnuArqOpc_005.Tag)
        Assert.False(m.mnuPagto.Enabled)
        Assert.False(m.mnuArqOpc_000.Enabled)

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
        Dim antes = HSIS.MostraTituloTBar
        m.mnuArqOpc_006.PerformClick()
        Assert.Equal(Not antes, HSIS.MostraTituloTBar)
        Assert.Equal(HSIS.MostraTituloTBar, m.mnuArqOpc_006.Checked)
        m.mnuArqOpc_006.PerformClick()
        Assert.Equal(antes, HSIS.MostraTituloTBar)
    End Sub

    <Fact>
    Public Sub Arquivo_Sair_ConfirmaEFechaAJanela()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        Programa.Respostas.Enqueue(MsgBoxResult.No)
        m.mnuArqOpc_008.PerformClick()
        Application.DoEvents()
        Assert.True(m.Visible)
        m.Toolbar_Button1.PerformClick()                ' SAI
        Application.DoEvents()
        Assert.True(m.IsDisposed OrElse Not m.Visible)
    End Sub

    '--- Opções, Ajuda, toolbar --------------------------------------------------------------

    <Fact>
    Public Sub Opcoes_GravaValorDaOpcaoERecarrega()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        Assert.False(F_REM.F_Opcoes.VincEspFolhaUsr)
        Programa.QuandoAbrir(Of CROpcMgr80.FrmCROpcoes)(
            Sub(d)
                Dim r = d.grdOpcoes.Rows.Cast(Of DataGridViewRow)().First(Function(x) CInt(x.Cells(0).Value) = 10)
                r.Cells(2).Value = "1"
                d.cmdOK.PerformClick()
            End Sub)
        m.mnuOpcoes.PerformClick()
        Assert.Equal("1", TestDb.Valor("SELECT opmValor FROM SIS_OPCAO_MODULO WHERE opmNroModulo = 6 AND opmNroOpcao = 10"))
        Assert.True(F_REM.F_Opcoes.VincEspFolhaUsr)
    End Sub

    <Fact>
    Public Sub Ajuda_ProcuraAjudaESobreMostraASessao()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        m.mnuAjuOpc_000.PerformClick()
        Assert.Contains(Programa.Mensagens, Function(s) s.StartsWith("Não há arquivo de ajuda instalado"))
        m.Toolbar_Button6.PerformClick()                ' AJUDA
        Assert.Equal(2, Programa.Mensagens.Count)

        Dim lidos As String() = Nothing
        Programa.QuandoAbrir(Of f77InfoSessao)(
            Sub(d)
                lidos = {d.lblUsuario.Caption, d.lblEmpresa.Caption, d.lblFonteDados.Caption}
                d.cmdOK.PerformClick()
            End Sub)
        m.mnuAjuOpc_002.PerformClick()
        Assert.Equal("001 - Empresa Modelo Ltda", lidos(1))
        Assert.Contains("Administrador", lidos(0))
        Assert.Equal("LANTALIA", lidos(2))
        Assert.False(Application.OpenForms.OfType(Of f77InfoSessao)().Any())
    End Sub

    <Fact>
    Public Sub Toolbar_CalendarioGuardaADataEscolhida_CalculadoraNaoRepete()
        Programa.Entra()
        Dim m = Programa.AbreMDIComEmpresa()
        CR77Lib.CRCalendario.EscolhaHook = Function(ini) "15/08/2024"
        m.Toolbar_Button4.PerformClick()                ' CALENDARIO
        Assert.Equal("15/08/2024", CStr(CR77Lib.I_dArgRet))

        Dim calc As New Form With {.Text = "Calculadora"}
        calc.Show()
        m.Toolbar_Button5.PerformClick()                ' CALC: already running, nothing started
        Assert.Empty(Programa.Mensagens)
        calc.Close()
    End Sub

End Class
