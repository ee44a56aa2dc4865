Option Strict Off
Option Explicit On

Imports CR77LibLogin

''' <summary>
''' Pagamentos › Folha (calculation and payroll documents), Manutenção da Ficha Financeira and
''' Consignado Linx, through the main window's menus.
''' </summary>
Public Class MenuFolhaTests

    ''' <summary>A monthly payroll 01.01 of 03/2024 (type 1), selected by ADMIN, with two employees.</summary>
    Private Shared Function Folha(Optional tipo As Integer = 1, Optional reserva As String = "0") As String()
        Return {
            "INSERT INTO TIPOFOLHA (tflCodEmpresa, tflCodFolha, tflDenominFolha, tflDenominRotina, tflHabilitado, tflTipoFolha) VALUES ('001', '0101', 'Folha Mensal', 'Folha Mensal', 0, " & tipo & ")",
            "INSERT INTO TIPO_PESSOA (tppCodTipoPessoa, tppDenominacao, tppCodAgrupMatr, tppPesFisCadastro, tppTipoFisJur) VALUES ('01', 'Empregado', '01', 1, 0)",
            "INSERT INTO TIPOFOLHA_TIPOPESSOA (ttpCodEmpresa, ttpTipoFolha, ttpTipoPessoa) VALUES ('001', '0101', '01')",
            "INSERT INTO PARAMCALC (pclCodEmpresa, pclCodFolha, pclDataCompetencia, pclDtInicVigencia, pclDtFimVigencia, pclCaracFolha, pclDataPagto, pclValidFolha, pclReserva) VALUES ('001', '0101', 202403, '2024-03-01', '2024-03-31', 0, '2024-04-05', 0, '" & reserva & "')",
            "INSERT INTO SIS_PARAMCALC_USUARIO (pcuCodUsuario, pcuCodEmpresa, pcuCodFolha, pcuDataCompetencia, pcuDtInicVigencia, pcuCaracFolha, pcuTipoFolhaApr) VALUES ('ADMIN', '001', '0101', 202403, '2024-03-01', 0, '0101')",
            "INSERT INTO PESSOA_PESS (pesCodPessoa, pesNomeExtenso, pesNomeReduzido, pesTipoPessoa, pesNroFilial, pesMatrExterna) VALUES (1001, 'Ana Souza', 'Ana', '01', 1, 150), (1002, 'Bruno Lima', 'Bruno', '01', 1, 151)",
            "INSERT INTO MATRICULA_EXTERNA (mteCodEmpresa, mteNroFilial, mteCodAgrupMatr, mteCandidato, mteCodPessoa, mteNomeExtenso, mteNroMatrExterno, mteUltSituacao) VALUES ('001', 1, '01', 0, 1001, 'Ana Souza', 150, '01'), ('001', 1, '01', 0, 1002, 'Bruno Lima', 151, '01')"}
    End Function

    Private Shared Function Aberto(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

    ''' <summary>Runs the message loop until cond holds or the time is up.</summary>
    Private Shared Function Espera(cond As Func(Of Boolean), Optional segundos As Integer = 15) As Boolean
        Dim fim = Now.AddSeconds(segundos)
        Do Until cond()
            If Now > fim Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    <Fact>
    Public Sub Calculos_FolhaSelecionada_CtrPdr80ConcluiEMostraSucesso()
        Programa.Entra(Folha())
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            m.mnuPagOpcFol_000.PerformClick()
            Dim d = Aberto(Of f77DialogoCalculoSelEmp)()
            Assert.NotNull(d)
            d.Slider1.Value = 1
            d.cmdCalcula.PerformClick()
            Assert.True(Espera(Function() Programa.Mensagens.Any(Function(s) s.Contains("Operação concluída com sucesso!")), 20), String.Join(" | ", Programa.Mensagens))
            Assert.Equal(3, CInt(TestDb.Valor("SELECT Status FROM REM_CONTROLE_CALCULO WHERE NroEstacao = 1")))
            Assert.Equal("0101", TestDb.Valor("SELECT CodFolha FROM REM_CONTROLE_CALCULO WHERE NroEstacao = 1"))
            Assert.StartsWith("2 matrícula(s)", CStr(TestDb.Valor("SELECT ProgProcesso FROM REM_CONTROLE_CALCULO WHERE NroEstacao = 1")))
            Assert.True(d.cmdCalcula.Visible)
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

End Class
