' Stand-in for the maker's date button CRDater80 (CRDater): a small button that opens the calendar
' dialog (the one behind CR77Lib.oCalend) and, when a date is chosen, keeps it in Data and raises
' Click, whose handlers copy Data into their date field.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.CRDater80

    Public Class CRDater
        Inherits VBLibrary.VB6UserControl
        Implements ISupportInitialize

        Private mData As String = ""
        Private mPressionado As Boolean
        Private mInicializando As Boolean

        Public Sub New()
            MyBase.New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)
            Size = New Size(19, 19)
        End Sub

        ''' <summary>The date last chosen, dd/mm/yyyy ("" until one is).</summary>
        Public Property Data As String
            Get
                Return mData
            End Get
            Set(value As String)
                mData = If(value, "")
            End Set
        End Property

        ''' <summary>A click opens the calendar; Click reaches the form only when a date was chosen.</summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            If mInicializando OrElse Not Enabled Then Exit Sub
            Dim escolhida As String = CR77Lib.CRCalendario.Escolhe(mData)
            If escolhida Is Nothing Then Exit Sub
            mData = escolhida
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            mPressionado = True : Invalidate()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            mPressionado = False : Invalidate()
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Space OrElse e.KeyCode = Keys.Enter Then OnClick(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim r As Rectangle = ClientRectangle
            ControlPaint.DrawButton(e.Graphics, r, If(mPressionado, ButtonState.Pushed, If(Enabled, ButtonState.Normal, ButtonState.Inactive)))
            If BackgroundImage IsNot Nothing Then
                e.Graphics.DrawImage(BackgroundImage, Rectangle.Inflate(r, -2, -2))
            Else
                ' A small calendar page.
                Dim p As New Rectangle(r.X + 4, r.Y + 4, Math.Max(4, r.Width - 9), Math.Max(4, r.Height - 9))
                e.Graphics.FillRectangle(Brushes.White, p)
                e.Graphics.FillRectangle(If(Enabled, Brushes.Firebrick, Brushes.Gray), p.X, p.Y, p.Width, Math.Max(2, p.Height \ 4))
                e.Graphics.DrawRectangle(SystemPens.ControlDarkDark, p)
            End If
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInicializando = True
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            mInicializando = False
            Invalidate()
        End Sub
    End Class

End Namespace
