' Stand-in for the maker's summary manager CRResMgr80 (CRGerenciadorResumos): writes the lines of
' a run's summary/log to a text file in the temporary folder (named from CR_NomeArquivo, the
' station and, per CR_Formato, the date and time) and shows the file in a window.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.IO
Imports System.Text
Imports System.Windows.Forms

Namespace Global.CRResMgr80

    ''' <summary>How the summary file is named: plain, with date and time, or plain and removed once shown.</summary>
    Public Enum crEnumRESNomeArquivo
        SemData = 0
        cr0DdMmAaHhMmSS = 1
        tpArqVolt = 2
    End Enum

    Public Class CRGerenciadorResumos
        ''' <summary>
        ''' Tests see the summary without a window: given the manager and its file, called instead
        ''' of showing it. Nothing (the default) shows the window.
        ''' </summary>
        Public Shared Property ExibeHook As Action(Of CRGerenciadorResumos, String)

        Private mArquivo As String = ""

        Public Property CR_DirTemp As String = ""
        Public Property CR_Formato As Integer
        Public Property CR_NomeArquivo As String = ""
        Public Property CR_NroEstacao As String = ""
        Public Property CR_Titulo As String = ""

        ''' <summary>Appends a line; the first line starts a new file.</summary>
        Public Sub CR_GravaTexto(ByVal Texto As String)
            If mArquivo = "" Then
                mArquivo = MontaNome()
                File.WriteAllText(mArquivo, "", Encoding.UTF8)
            End If
            File.AppendAllText(mArquivo, If(Texto, "") & vbCrLf, Encoding.UTF8)
        End Sub

        ''' <summary>Shows the summary, as a dialog when Modal.</summary>
        Public Sub CR_ExibeResumo(ByVal Modal As Boolean)
            If mArquivo = "" Then
                mArquivo = MontaNome()
                File.WriteAllText(mArquivo, "", Encoding.UTF8)
            End If
            Dim arquivo As String = mArquivo
            Dim volatil As Boolean = CR_Formato = crEnumRESNomeArquivo.tpArqVolt
            Dim hook As Action(Of CRGerenciadorResumos, String) = ExibeHook
            If hook IsNot Nothing Then
                hook(Me, arquivo)
                If volatil Then Apaga(arquivo)
                Exit Sub
            End If
            Dim f As New FResumo(If(CR_Titulo <> "", CR_Titulo, "Resumo"), File.ReadAllText(arquivo, Encoding.UTF8))
            If Modal Then
                f.ShowDialog()
                f.Dispose()
                If volatil Then Apaga(arquivo)
            Else
                AddHandler f.FormClosed, Sub(s As Object, e As FormClosedEventArgs)
                                             If volatil Then Apaga(arquivo)
                                         End Sub
                f.Show()
            End If
        End Sub

        Private Sub Apaga(arquivo As String)
            Try
                File.Delete(arquivo)
            Catch ex As IOException
            End Try
            If arquivo = mArquivo Then mArquivo = ""
        End Sub

        Private Function MontaNome() As String
            Dim pasta As String = If(CR_DirTemp, "").Trim()
            If pasta = "" OrElse Not Directory.Exists(pasta) Then pasta = Path.GetTempPath()
            Dim nome As String = If(CR_NomeArquivo <> "", CR_NomeArquivo, "RESUMO")
            If CR_Formato = crEnumRESNomeArquivo.cr0DdMmAaHhMmSS Then nome &= "_" & Date.Now.ToString("ddMMyy_HHmmss")
            If If(CR_NroEstacao, "").Trim() <> "" Then nome &= "_" & CR_NroEstacao.Trim()
            For Each c As Char In Path.GetInvalidFileNameChars()
                nome = nome.Replace(c, "_"c)
            Next
            Return Path.Combine(pasta, nome & ".txt")
        End Function
    End Class

    Friend Class FResumo
        Inherits Form

        Public Sub New(titulo As String, texto As String)
            Text = titulo
            ClientSize = New Size(620, 420)
            StartPosition = FormStartPosition.CenterScreen
            ShowInTaskbar = False
            Dim tx As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False,
                                        .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9.0!), .Text = texto}
            Dim cmdFecha As New Button With {.Text = "Fechar", .Dock = DockStyle.Bottom, .Height = 28, .DialogResult = DialogResult.Cancel}
            AddHandler cmdFecha.Click, Sub(s As Object, e As EventArgs) Close()
            Controls.Add(tx)
            Controls.Add(cmdFecha)
            CancelButton = cmdFecha
        End Sub
    End Class

End Namespace
