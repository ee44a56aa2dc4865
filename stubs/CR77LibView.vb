' Stand-in for the maker's view library CR77LibView: FMDI (the main MDI window, registered by
' CR_s76SetMDI(Me) in MDILantalia's Load; typed Object because the code reaches MDILantalia's own
' menus through it), FMDINroTela (the monitor the main window is on), CR_s76CenterForm (centres a
' form in the main window's client area, or on its monitor) and CR_fSetProgresso (a small progress
' window: step 2 opens it, 1 updates it, 0 closes it).
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.CR77LibView

    Public Module CR77LibViewGlobais

        Private mMDI As Form
        Private mProgresso As CRJanelaProgresso

        ''' <summary>The main MDI window registered with CR_s76SetMDI.</summary>
        Public ReadOnly Property FMDI() As Object
            Get
                Return mMDI
            End Get
        End Property

        ''' <summary>Monitor of the main window (0 = first), set by MDILantalia.</summary>
        Public Property FMDINroTela() As Integer

        ''' <summary>Registers the main MDI window.</summary>
        Public Sub CR_s76SetMDI(ByVal pForm As Form)
            mMDI = pForm
        End Sub

        ''' <summary>Centres pForm: inside the main window's client area when it is an MDI child, else on the main window's monitor.</summary>
        Public Sub CR_s76CenterForm(ByVal pForm As Form)
            If pForm Is Nothing Then Exit Sub
            Dim area As Rectangle
            If pForm.IsMdiChild AndAlso pForm.MdiParent IsNot Nothing Then
                Dim cli As MdiClient = Nothing
                For Each c As Control In pForm.MdiParent.Controls
                    If TypeOf c Is MdiClient Then cli = DirectCast(c, MdiClient)
                Next
                area = If(cli IsNot Nothing, New Rectangle(Point.Empty, cli.ClientSize), New Rectangle(Point.Empty, pForm.MdiParent.ClientSize))
            ElseIf mMDI IsNot Nothing AndAlso Not mMDI.IsDisposed AndAlso mMDI.Visible AndAlso Not ReferenceEquals(mMDI, pForm) Then
                area = mMDI.Bounds
            Else
                area = Screen.FromControl(pForm).WorkingArea
            End If
            pForm.StartPosition = FormStartPosition.Manual
            pForm.Location = New Point(area.Left + Math.Max(0, (area.Width - pForm.Width) \ 2), area.Top + Math.Max(0, (area.Height - pForm.Height) \ 2))
        End Sub

        ''' <summary>
        ''' Progress window: pPasso 2 opens (or resets) it with pTitulo, 1 updates texts and the
        ''' percentage pValor (0-100), 0 closes it. True while the window is open.
        ''' </summary>
        Public Function CR_fSetProgresso(ByVal pTitulo As String, ByVal pPasso As Integer, ByVal pTexto1 As String, ByVal pTexto2 As String, ByVal pValor As Single) As Boolean
            If pPasso = 0 Then
                If mProgresso IsNot Nothing AndAlso Not mProgresso.IsDisposed Then
                    mProgresso.Close()
                    mProgresso.Dispose()
                End If
                mProgresso = Nothing
                Return False
            End If
            If mProgresso Is Nothing OrElse mProgresso.IsDisposed Then
                mProgresso = New CRJanelaProgresso
                If mMDI IsNot Nothing AndAlso Not mMDI.IsDisposed AndAlso mMDI.Visible Then
                    mProgresso.Show(mMDI)
                Else
                    mProgresso.Show()
                End If
            End If
            mProgresso.Atualiza(pTitulo, pTexto1, pTexto2, If(pPasso = 2, 0, pValor))
            Application.DoEvents()
            Return mProgresso.Visible
        End Function

    End Module

    ''' <summary>The window of CR_fSetProgresso.</summary>
    Friend Class CRJanelaProgresso
        Inherits Form

        Private ReadOnly lbl1 As New Label With {.Location = New Point(12, 12), .Size = New Size(376, 20)}
        Private ReadOnly lbl2 As New Label With {.Location = New Point(12, 36), .Size = New Size(376, 20)}
        Private ReadOnly barra As New ProgressBar With {.Location = New Point(12, 62), .Size = New Size(376, 22), .Minimum = 0, .Maximum = 100}

        Public Sub New()
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            StartPosition = FormStartPosition.CenterScreen
            ShowInTaskbar = False
            ControlBox = False
            ClientSize = New Size(400, 96)
            Controls.Add(lbl1)
            Controls.Add(lbl2)
            Controls.Add(barra)
        End Sub

        Public Sub Atualiza(ByVal pTitulo As String, ByVal pTexto1 As String, ByVal pTexto2 As String, ByVal pValor As Single)
            Text = pTitulo
            lbl1.Text = pTexto1
            lbl2.Text = pTexto2
            barra.Value = CInt(Math.Max(0, Math.Min(100, pValor)))
            Refresh()
        End Sub

    End Class

End Namespace
