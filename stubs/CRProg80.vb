' Stand-in for the maker's progress window CRProg80 (CRProgresso, also CR77Lib.oProgresso): a
' small window with the process caption, the step text and a percentage bar, shown by the first
' CR_SetProgresso and closed by CR_Termina; with CR_iPermiteInterromper it offers a button that
' interrupts the run, after which CR_SetProgresso returns False.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.CRProg80

    Public Class CRProgresso
        Private mJanela As FProgresso
        Private mInterrompido As Boolean
        Private mTexto As String = ""

        Public Property CR_iTituloJanela As String = ""
        Public Property CR_iTituloProcesso As String = ""
        Public Property CR_iPermiteInterromper As Boolean
        ''' <summary>Shows a second, running bar for the process as a whole.</summary>
        Public Property CR_iAtivaGlobal As Boolean

        ''' <summary>Shows the window (the first time), the text ("" keeps the last) and the percentage; False once the user interrupted.</summary>
        Public Function CR_SetProgresso(ByVal Texto As String, ByVal Percentual As Double) As Boolean
            If mJanela Is Nothing OrElse mJanela.IsDisposed Then
                mInterrompido = False
                mTexto = ""
                mJanela = New FProgresso(Me)
                mJanela.Show()
            End If
            If Not String.IsNullOrEmpty(Texto) Then mTexto = Texto
            mJanela.Mostra(CR_iTituloJanela, CR_iTituloProcesso, mTexto, Percentual, CR_iPermiteInterromper, CR_iAtivaGlobal)
            Application.DoEvents()
            Return Not mInterrompido
        End Function

        ''' <summary>Closes the window.</summary>
        Public Sub CR_Termina()
            If mJanela IsNot Nothing AndAlso Not mJanela.IsDisposed Then
                mJanela.Fecha()
                mJanela.Dispose()
            End If
            mJanela = Nothing
        End Sub

        Friend Sub Interrompe()
            mInterrompido = True
        End Sub
    End Class

    Friend Class FProgresso
        Inherits Form

        Private ReadOnly mDono As CRProgresso
        Private ReadOnly lblProcesso As New Label
        Private ReadOnly lblTexto As New Label
        Private ReadOnly pbPasso As New ProgressBar
        Private ReadOnly pbGlobal As New ProgressBar
        Private ReadOnly cmdInterrompe As New Button
        Private mFechando As Boolean

        Public Sub New(dono As CRProgresso)
            mDono = dono
            FormBorderStyle = FormBorderStyle.FixedDialog
            ControlBox = False
            MinimizeBox = False : MaximizeBox = False : ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterScreen
            ClientSize = New Size(380, 128)
            Font = New Font("Microsoft Sans Serif", 8.25!)
            lblProcesso.SetBounds(10, 8, 360, 16)
            lblTexto.SetBounds(10, 28, 360, 16)
            pbPasso.SetBounds(10, 48, 360, 18)
            pbPasso.Minimum = 0 : pbPasso.Maximum = 100
            pbGlobal.SetBounds(10, 70, 360, 10)
            pbGlobal.Style = ProgressBarStyle.Marquee
            cmdInterrompe.Text = "Interromper"
            cmdInterrompe.SetBounds(150, 92, 80, 26)
            AddHandler cmdInterrompe.Click, Sub(s As Object, e As EventArgs)
                                                mDono.Interrompe()
                                                cmdInterrompe.Enabled = False
                                            End Sub
            Controls.AddRange(New Control() {lblProcesso, lblTexto, pbPasso, pbGlobal, cmdInterrompe})
        End Sub

        Public Sub Mostra(titulo As String, processo As String, texto As String, percentual As Double, permiteInterromper As Boolean, ativaGlobal As Boolean)
            Text = If(titulo, "")
            lblProcesso.Text = If(processo, "")
            lblTexto.Text = If(texto, "")
            Dim p As Double = If(Double.IsNaN(percentual), 0, Math.Max(0, Math.Min(100, percentual)))
            pbPasso.Value = CInt(Math.Round(p))
            pbGlobal.Visible = ativaGlobal
            cmdInterrompe.Visible = permiteInterromper
        End Sub

        Public Sub Fecha()
            mFechando = True
            Close()
        End Sub

        Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
            ' Only CR_Termina closes the window; closing it otherwise asks to interrupt when that is allowed.
            If Not mFechando Then
                e.Cancel = True
                If cmdInterrompe.Visible Then mDono.Interrompe()
            End If
            MyBase.OnFormClosing(e)
        End Sub
    End Class

End Namespace
