Option Strict Off
Option Explicit On

Imports CR77LibLogin

''' <summary>The data classes of the first commit, reading and writing through ADODB.</summary>
Public Class DadosTests

    ''' <summary>
    ''' Entra runs before the object is built, so the HSIS connection and class handed to it on the
    ''' next lines are already set up.
    ''' </summary>
    <Fact>
    Public Sub CalendarioSalvoELidoDeVolta_InclusaoRepetidaRecusada()
        Programa.Entra()
        Dim o As New o77CalendHeader
        o.BDConexao = HSIS.BDConexao
        o.BDClasse = HSIS.BDClasse
        o.CodCalend = "C1"
        o.Descricao = "Calendário d'água"
        o.CodEmpresa = "001"
        o.NroFilial = 1
        o.Abrangencia = 2
        o.Habilitado = 1
        ' BuscaChave comes before each Salva(1); on a new key C1 the save returns 0.
        o.BuscaChave()
        o.Salva(1)
        Assert.Equal(0, CInt(o.Retorno))

        Dim l As New o77CalendHeader
        l.BDConexao = HSIS.BDConexao
        l.BDClasse = HSIS.BDClasse
        l.CodCalend = "C1"
        l.MontaSet()
        Assert.Equal(0, CInt(l.Retorno))
        Assert.Equal("Calendário d'água", l.Descricao)
        Assert.Equal(2, CInt(l.Abrangencia))

        ' Saving the same key a second time returns 2, and FIN_CALEND_HEADER still holds one row.
        o.BuscaChave()
        o.Salva(1)
        Assert.Equal(2, CInt(o.Retorno))
        Assert.Equal(1L, CLng(TestDb.Valor("SELECT COUNT(*) FROM FIN_CALEND_HEADER")))
    End Sub

End Class
