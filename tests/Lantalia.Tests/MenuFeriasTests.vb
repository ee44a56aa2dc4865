Option Strict Off
Option Explicit On

Imports CR77LibLogin

''' <summary>Pagamentos › Férias and Pagamentos › Licença Prêmio: the forms their menu items open.</summary>
Public Class MenuFeriasTests

    Private Shared Function Abre(Of T As Form)(clique As Action) As T
        clique()
        Application.DoEvents()
        Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault()
        Assert.True(f IsNot Nothing, GetType(T).Name & " não abriu: " & String.Join(" | ", Programa.Mensagens))
        Return f
    End Function

    Private Shared Function Par(nro As Integer) As String
        Return CStr(TestDb.Valor("SELECT parFerValor FROM PARAMETRO_FERIAS WHERE parFerNroParametro = " & nro & " AND parFerNroOcorPar = 1"))
    End Function

    <Fact>
    Public Sub Parametros_SalvosELidosDeVolta()
        Programa.Entra()
        Try
            Dim m = Programa.AbreMDIComEmpresa()
            Dim f = Abre(Of f76FeriasParametros)(Sub() m.mnuPagOpcFer_000.PerformClick())
            f.txDirMax.Text = "30"
            f.txDiasAntes.Text = "3"
            f.optFCUsufruicao(0).Value = True
            f.chkFCLicRem.Value = 1
            f.opLegisFer(1).Value = True
            Assert.True(f.cmdAtualiza.Enabled)
            f.cmdAtualiza.PerformClick()
            Assert.Equal("30", Par(3))
            Assert.Equal("3", Par(9))
            Assert.Equal("0", Par(5))
            Assert.NotEqual("0", Par(6))
            Assert.NotEqual("0", Par(7))
            Assert.Equal("1", Par(18))
            f.Close()
            Application.DoEvents()

            f = Abre(Of f76FeriasParametros)(Sub() m.mnuPagOpcFer_000.PerformClick())
            Assert.Equal("30", f.txDirMax.Text)
            Assert.Equal("3", f.txDiasAntes.Text)
            Assert.True(f.optFCUsufruicao(0).Value)
            Assert.Equal(1, CInt(f.chkFCLicRem.Value))
            Assert.True(f.opLegisFer(1).Value)
            Assert.False(f.cmdAtualiza.Enabled)
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

End Class
