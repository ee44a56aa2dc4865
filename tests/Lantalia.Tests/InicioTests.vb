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
            ' Ajuda > Sobre shows the program's version, 8.0 as in the window's title.
            Dim versao = ""
            Programa.QuandoAbrir(Of f77InfoSessao)(Sub(f)
                                                      versao = f.lblVersao.Caption
                                                      f.Close()
                                                  End Sub)
            m.mnuAjuOpc_002.PerformClick()
            Assert.StartsWith("8.0.0.0", versao)
        Finally
            Programa.FechaTudo()
        End Try
    End Sub

    ''' <summary>
    ''' Main run as a user runs it, with the user on the command line: settings, connection and login
    ''' pass, the licence check refuses and says why, and after its OK the program ends without the
    ''' main window.
    ''' </summary>
    <Fact>
    Public Sub Main_ParaNaVerificacaoDaLicenca()
        Programa.Entra()
        Dim p = Process.Start(New ProcessStartInfo("mono", "Lantalia.exe ""\LANTALIA\1\ADMIN\0""") With {
            .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory, .UseShellExecute = False})
        Try
            Dim janela = ""
            For i = 1 To 120
                janela = Xdotool("search --name ^Licen").Trim()
                If janela <> "" OrElse p.HasExited Then Exit For
                Threading.Thread.Sleep(250)
            Next
            Assert.NotEqual("", janela)
            Assert.Equal("", Xdotool("search --name ""^CR Remunera""").Trim())
            Xdotool("key --window " & janela.Split(CChar(vbLf))(0) & " Return")
            Assert.True(p.WaitForExit(15000))
        Finally
            If Not p.HasExited Then p.Kill()
        End Try
    End Sub

    Private Function Xdotool(args As String) As String
        Dim x = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim s = x.StandardOutput.ReadToEnd()
        x.WaitForExit()
        Return s
    End Function

End Class
