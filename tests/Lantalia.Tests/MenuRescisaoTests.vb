Option Strict Off
Option Explicit On

Imports CR77LibLogin

''' <summary>Pagamentos › Rescisão: selection, collective selection, documents, GRRF, requests.</summary>
Public Class MenuRescisaoTests

    ''' <summary>An employee of company 001, branch 1, type 01 (admitted 01/03/2020, hours H1).</summary>
    Private Shared Function Colaborador(cod As Integer, matr As Integer, nome As String, Optional lotacao As String = "0101", Optional admissao As String = "2020-03-01") As String()
        Return {
            $"INSERT INTO MATRICULA_EXTERNA (mteCandidato, mteCodAgrupMatr, mteCodEmpresa, mteCodPessoa, mteNomeExtenso, mteNroFilial, mteNroMatrExterno, mteUltSituacao) VALUES (0, '01', '001', {cod}, '{nome}', 1, {matr}, '01')",
            $"INSERT INTO PESSOA_PESS (pesCodPessoa, pesNomeExtenso, pesTipoPessoa, pesNroFilial, pesMatrExterna) VALUES ({cod}, '{nome}', '01', 1, {matr})",
            $"INSERT INTO PESSOA_FUNC (pfuCodPessoa, pfuDtInicioContrato, pfuCodLotacao, pfuCodGRPS, pfuTipoContrato) VALUES ({cod}, '{admissao}', '{lotacao}', 1, '1')",
            $"INSERT INTO PESSOA_FIS_FUNC (pffCodPessoa, pffCodHorario, pffPerAquisitivo, pffCodCargo, pffCodSindicato) VALUES ({cod}, 'H1', '2024-03-01', '10', '')"}
    End Function

    Private Shared ReadOnly Base As String() = {
        "INSERT INTO TIPO_PESSOA (tppCodTipoPessoa, tppDenominacao, tppPesFisCadastro, tppTipoFisJur, tppCodAgrupMatr) VALUES ('01', 'Empregado', 1, 1, '01')",
        "INSERT INTO RGL_GRUPO_HORARIO (CHSemanal, CodEmpresa, CodGrupo, CHMensal, CHDiaria) VALUES (44, '001', 'G1', 220, 8)",
        "INSERT INTO RGL_HORARIO (CodEmpresa, CodGrupo, CodHorario, Descricao, Habilitado, TipoJornada) VALUES ('001', 'G1', 'H1', 'Comercial', 1, 0)",
        "INSERT INTO PARAMETRO_FERIAS (parFerNroParametro, parFerNroOcorPar, parFerDescricao, parFerValor) VALUES (5, 1, 'Deduz faltas', '0')"}

    Private Shared Function Linhas(ParamArray grupos As String()()) As String()
        Return Base.Concat(grupos.SelectMany(Function(g) g)).ToArray()
    End Function

    <Fact>
    Public Sub Selecao_IncluiRescisaoEGravaSelecao()
        Programa.Entra(Linhas(Colaborador(101, 1001, "Ana Souza")))
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            m.mnuPagOpcRes_000.PerformClick()
            Application.DoEvents()
            Dim g = Application.OpenForms.OfType(Of f76SelRescisaoGuia)().Single()
            g.txeDataCompet.Text = "2024/05"
            g.cmdBusca.PerformClick()
            Programa.QuandoAbrir(Of f76SelRescisaoEditaNew)(
                Sub(e)
                    Assert.Equal(0S, e.CRMATR1.CR_SetPessoa(101))
                    e.txCausaResc.Text = "SJ2"
                    e.txMotSaida.Text = "11"
                    e.txDias.Text = "30"
                    e.txDtIniAvi.Text = "02/05/2024"
                    e.cmdVerifica.PerformClick()
                    e.txDtPagto.Text = "10/06/2024"
                    e.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTbSalva)
                    e.CRTBAR1.CR_ClicaBotao(1)
                End Sub)
            g.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBInclui)
            Assert.Empty(Programa.Mensagens)
            Assert.Equal("2024-05-31", CDate(TestDb.Valor("SELECT rscDataRescisao FROM SELECAO_RESCISAO WHERE rscCodPessoa = 101")).ToString("yyyy-MM-dd"))
            Assert.Equal(202405, CInt(TestDb.Valor("SELECT rscCompetRescisao FROM SELECAO_RESCISAO WHERE rscCodPessoa = 101")))
            Assert.Equal("SJ2", TestDb.Valor("SELECT rscCausaRescisao FROM SELECAO_RESCISAO WHERE rscCodPessoa = 101"))
            Assert.Equal(1, g.TWSRsc.Nodes.Count - 1)
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

End Class
