Option Strict Off
Option Explicit On

Imports CR77LibLogin

''' <summary>The start behind the licence check: the main window, the company choice, the status bar.</summary>
Public Class InicioTests

    <Fact>
    Public Sub JanelaPrincipal_EscolheEmpresa_LiberaMenusEPreencheBarra()
        Programa.Entra()
        Try
            Dim m = Programa.AbreMDI()
            Assert.False(m.mnuPagto.Enabled)
            Assert.Contains(m.cbEmpresa.Items.Cast(Of Object), Function(i) i.ToString().StartsWith("001"))
            m = Programa.AbreMDIComEmpresa()
            Assert.Equal("001-Empresa Modelo Ltda", m.stBar_Panel2.Text)
            Assert.True(m.mnuPagto.Enabled)
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

End Class
