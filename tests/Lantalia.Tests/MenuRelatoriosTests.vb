Option Strict Off
Option Explicit On

Imports System.IO
Imports CR77LibLogin

''' <summary>The Relatórios and Customização menus: each report form from the menu, its options, IMPRIME, the request written.</summary>
Public Class MenuRelatoriosTests
    Implements IDisposable

    ' A payroll 01.01 of March 2024 selected by ADMIN in company 001, with one person paid in it.
    Private Shared ReadOnly FolhaSelecionada As String() = {
        "INSERT INTO TIPOFOLHA (tflCodEmpresa, tflCodFolha, tflDenominRotina, tflHabilitado, tflTipoFolha) VALUES ('001','0101','Mensal',0,1), ('001','0102','Adiantamento',0,1)",
        "INSERT INTO PARAMCALC (pclCodEmpresa, pclCodFolha, pclDataCompetencia, pclDtInicVigencia, pclDtFimVigencia, pclCaracFolha, pclDataPagto, pclValidFolha) VALUES ('001','0101',202403,'2024-03-01','2024-03-31',0,'2024-04-05',1)",
        "INSERT INTO SIS_PARAMCALC_USUARIO (pcuCodUsuario, pcuCodEmpresa, pcuCodFolha, pcuDataCompetencia, pcuDtInicVigencia, pcuCaracFolha) VALUES ('ADMIN','001','0101',202403,'2024-03-01',0)"}

    ''' <summary>Clicks Relatórios›nnn in the main window and returns the form it opened.</summary>
    Private Shared Function Relatorio(Of T As Form)(nnn As String, ParamArray linhas() As String) As T
        Programa.Entra(FolhaSelecionada.Concat(linhas).ToArray())
        Dim m = Programa.AbreMDIComEmpresa()
        Dim item = CType(m.mnuRelat.DropDownItems("mnuRelatOpc_" & nnn), ToolStripMenuItem)
        item.PerformClick()
        Application.DoEvents()
        Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault()
        Assert.True(f IsNot Nothing, "form not open; messages: " & String.Join(" | ", Programa.Mensagens))
        Return f
    End Function

    ''' <summary>The request text the report manager wrote last.</summary>
    Private Shared Function Requisicao() As String
        Dim arq = CRRelMgr80.CRGerenciadorRelatorios.UltimoArquivo
        Assert.True(arq <> "" AndAlso File.Exists(arq), "no report request; messages: " & String.Join(" | ", Programa.Mensagens))
        Return File.ReadAllText(arq)
    End Function

    Private Shared Sub Imprime(f As Object)
        Dim antes = CRRelMgr80.CRGerenciadorRelatorios.UltimoArquivo
        f.CRTBAR1.CR_ClicaBotao(9)
        Application.DoEvents()
        Assert.True(CRRelMgr80.CRGerenciadorRelatorios.UltimoArquivo <> antes, "nothing printed; messages: " & String.Join(" | ", Programa.Mensagens))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Programa.FechaTudo()
    End Sub

    <Fact>
    Public Sub RetencaoIRRF_ImprimeRelatorioDaFolhaEscolhidaNoPeriodo()
        Dim f = Relatorio(Of f76RetencaoIRRFImp)("002")
        f.lstTpFol.Selected(0) = True
        f.opTpRel(0).Value = True
        Imprime(f)
        Dim r = Requisicao()
        Assert.Contains("Relatório: rrirfi", r)
        Assert.Contains("Fórmula de seleção: {FICHAFINANC_HEADER.fihCodEmpresa} = '001' AND {FICHAFINANC_HEADER.fihDataPagto} >= Date(2024,3,1) AND {FICHAFINANC_HEADER.fihDataPagto} <= Date(2024,3,31) AND ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '0101') AND {GRUPAMENTO_RUBRICA.grrCodGrupo} = 4", r)
        Assert.Contains("[1] PeriodoInic = '01/03/2024'", r)
    End Sub

End Class
