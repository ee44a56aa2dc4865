' Stand-in for the maker's month-calendar control CRCldar80 (CRCalendar): draws the month of its
' date with a colour per day (MarcaCor), lets the user click a day, and raises Change whenever the
' date changes (TrapErro on an invalid date). Also holds the date-picking dialog that
' CR77Lib.oCalend and CRDater80.CRDater open.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Globalization
Imports System.Windows.Forms

Namespace Global.CRCldar80

    ''' <summary>The month calendar.</summary>
    Public Class CRCalendar
        Inherits VBLibrary.VB6UserControl
        Implements ISupportInitialize

        Public Event Change()
        Public Event TrapErro(ByVal CodErro As Integer, ByVal Descricao As String)

        Private Shared ReadOnly Cultura As New CultureInfo("pt-BR")
        Private Const AlturaTitulo As Integer = 22
        Private Const AlturaSemana As Integer = 18

        Private mData As Date = Date.Today
        Private ReadOnly mCores As New Dictionary(Of Integer, Color)
        Private mInicializando As Boolean

        Public Sub New()
            MyBase.New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            Size = New Size(182, 206)
        End Sub

        Public Property Ano As Short
            Get
                Return CShort(mData.Year)
            End Get
            Set(value As Short)
                MudaData(value, mData.Month, mData.Day, True)
            End Set
        End Property

        Public Property Mes As Short
            Get
                Return CShort(mData.Month)
            End Get
            Set(value As Short)
                MudaData(mData.Year, value, mData.Day, True)
            End Set
        End Property

        Public Property Dia As Short
            Get
                Return CShort(mData.Day)
            End Get
            Set(value As Short)
                MudaData(mData.Year, mData.Month, value, False)
            End Set
        End Property

        ''' <summary>The date as dd/mm/yyyy.</summary>
        Public Property Data As String
            Get
                Return mData.ToString("dd/MM/yyyy", Cultura)
            End Get
            Set(value As String)
                Dim d As Date
                If Not LeData(value, d) Then
                    RaiseEvent TrapErro(13, "Data inválida: " & value)
                    Exit Property
                End If
                MudaData(d.Year, d.Month, d.Day, False)
            End Set
        End Property

        Public ReadOnly Property DiasNoMes As Short
            Get
                Return CShort(Date.DaysInMonth(mData.Year, mData.Month))
            End Get
        End Property

        ''' <summary>Colour (OLE) of a day of the shown month; drawn at the next Refresh.</summary>
        Public Property MarcaCor(ByVal DiaMes As Short) As Integer
            Get
                Dim c As Color
                If mCores.TryGetValue(DiaMes, c) Then Return ColorTranslator.ToOle(c)
                Return ColorTranslator.ToOle(BackColor)
            End Get
            Set(value As Integer)
                If DiaMes < 1 OrElse DiaMes > DiasNoMes Then
                    RaiseEvent TrapErro(9, "Dia fora do mês: " & DiaMes)
                    Exit Property
                End If
                mCores(DiaMes) = ColorTranslator.FromOle(value)
            End Set
        End Property

        ''' <summary>Reads dd/mm/yyyy (or d/m/yy) text.</summary>
        Friend Shared Function LeData(texto As String, ByRef d As Date) As Boolean
            Dim s As String = If(texto, "").Trim()
            Return Date.TryParseExact(s, New String() {"dd/MM/yyyy", "d/M/yyyy", "dd/MM/yy", "d/M/yy"}, Cultura, DateTimeStyles.None, d)
        End Function

        Private Sub MudaData(a As Integer, m As Integer, d As Integer, ajustaDia As Boolean)
            If a < 1 OrElse a > 9999 OrElse m < 1 OrElse m > 12 Then
                RaiseEvent TrapErro(5, "Data inválida: " & d & "/" & m & "/" & a)
                Exit Sub
            End If
            Dim ultimo As Integer = Date.DaysInMonth(a, m)
            If d > ultimo AndAlso ajustaDia Then d = ultimo
            If d < 1 OrElse d > ultimo Then
                RaiseEvent TrapErro(5, "Data inválida: " & d & "/" & m & "/" & a)
                Exit Sub
            End If
            Dim nova As New Date(a, m, d)
            If nova = mData Then Exit Sub
            If nova.Month <> mData.Month OrElse nova.Year <> mData.Year Then mCores.Clear()
            mData = nova
            Invalidate()
            If Not mInicializando Then RaiseEvent Change()
        End Sub

        Private Function Celula(linha As Integer, coluna As Integer) As Rectangle
            Dim larg As Integer = Math.Max(1, ClientSize.Width \ 7)
            Dim alt As Integer = Math.Max(1, (ClientSize.Height - AlturaTitulo - AlturaSemana) \ 6)
            Return New Rectangle(coluna * larg, AlturaTitulo + AlturaSemana + linha * alt, larg, alt)
        End Function

        Private Function PrimeiraColuna() As Integer
            Return CInt(New Date(mData.Year, mData.Month, 1).DayOfWeek)
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            Dim titulo As String = Cultura.TextInfo.ToTitleCase(mData.ToString("MMMM yyyy", Cultura))
            Dim centro As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            Using fTit As New Font(Font, FontStyle.Bold)
                g.FillRectangle(SystemBrushes.ActiveCaption, 0, 0, ClientSize.Width, AlturaTitulo)
                g.DrawString(titulo, fTit, SystemBrushes.ActiveCaptionText, New RectangleF(0, 0, ClientSize.Width, AlturaTitulo), centro)
                Dim semana As String() = {"D", "S", "T", "Q", "Q", "S", "S"}
                For c As Integer = 0 To 6
                    Dim r As Rectangle = Celula(0, c)
                    g.DrawString(semana(c), fTit, If(c = 0, Brushes.Firebrick, SystemBrushes.ControlText), New RectangleF(r.X, AlturaTitulo, r.Width, AlturaSemana), centro)
                Next
            End Using
            Dim col0 As Integer = PrimeiraColuna()
            For d As Integer = 1 To DiasNoMes
                Dim pos As Integer = col0 + d - 1
                Dim r As Rectangle = Celula(pos \ 7, pos Mod 7)
                Dim cor As Color
                If mCores.TryGetValue(d, cor) Then
                    Using b As New SolidBrush(cor)
                        g.FillRectangle(b, Rectangle.Inflate(r, -1, -1))
                    End Using
                End If
                If d = mData.Day Then
                    g.FillRectangle(SystemBrushes.Highlight, Rectangle.Inflate(r, -2, -2))
                    g.DrawString(d.ToString(), Font, SystemBrushes.HighlightText, r, centro)
                Else
                    g.DrawString(d.ToString(), Font, SystemBrushes.ControlText, r, centro)
                End If
            Next
            g.DrawRectangle(SystemPens.ControlDark, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
        End Sub

        ''' <summary>The day under a point of the grid, or 0.</summary>
        Friend Function DiaEm(p As Point) As Integer
            If p.Y < AlturaTitulo + AlturaSemana Then Return 0
            Dim col0 As Integer = PrimeiraColuna()
            For d As Integer = 1 To DiasNoMes
                Dim pos As Integer = col0 + d - 1
                If Celula(pos \ 7, pos Mod 7).Contains(p) Then Return d
            Next
            Return 0
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Dim d As Integer = DiaEm(e.Location)
            If d > 0 Then Dia = CShort(d)
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInicializando = True
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            mInicializando = False
            Invalidate()
        End Sub
    End Class

    ''' <summary>The date-picking dialog: a CRCalendar with month and year steps, OK and Cancel.</summary>
    Friend Class FCalendario
        Inherits Form

        Private ReadOnly Calendario As New CRCalendar
        Private ReadOnly cmdOk As New Button
        Private ReadOnly cmdCancela As New Button

        ''' <summary>The date the user picks starting from inicial (today when not a date); Nothing when cancelled.</summary>
        Friend Shared Function Escolhe(inicial As String) As String
            Using f As New FCalendario(inicial)
                If f.ShowDialog() = DialogResult.OK Then Return f.Calendario.Data
            End Using
            Return Nothing
        End Function

        Private Sub New(inicial As String)
            Text = "Calendário"
            FormBorderStyle = FormBorderStyle.FixedDialog
            MinimizeBox = False : MaximizeBox = False : ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(200, 272)
            Font = New Font("Microsoft Sans Serif", 8.25!)
            Dim d As Date
            If CRCalendar.LeData(inicial, d) Then Calendario.Data = d.ToString("dd/MM/yyyy")
            Calendario.Location = New Point(9, 34)
            Calendario.Size = New Size(182, 196)
            Dim passos As New List(Of Button)
            Dim defs As Object(,) = {{"<<", -12}, {"<", -1}, {">", 1}, {">>", 12}}
            For i As Integer = 0 To 3
                Dim meses As Integer = CInt(defs(i, 1))
                Dim b As New Button With {.Text = CStr(defs(i, 0)), .Size = New Size(40, 22), .Location = New Point(9 + i * 47, 6)}
                AddHandler b.Click, Sub(s As Object, e As EventArgs) AvancaMeses(meses)
                passos.Add(b)
            Next
            cmdOk.Text = "OK" : cmdOk.Location = New Point(34, 240) : cmdOk.Size = New Size(75, 24)
            cmdOk.DialogResult = DialogResult.OK
            cmdCancela.Text = "Cancelar" : cmdCancela.Location = New Point(116, 240) : cmdCancela.Size = New Size(75, 24)
            cmdCancela.DialogResult = DialogResult.Cancel
            Controls.AddRange(passos.ToArray())
            Controls.AddRange(New Control() {Calendario, cmdOk, cmdCancela})
            AcceptButton = cmdOk
            CancelButton = cmdCancela
            AddHandler Calendario.DoubleClick, Sub(s As Object, e As EventArgs) DialogResult = DialogResult.OK
        End Sub

        Private Sub AvancaMeses(meses As Integer)
            Dim d As Date
            If Not CRCalendar.LeData(Calendario.Data, d) Then Exit Sub
            Calendario.Data = d.AddMonths(meses).ToString("dd/MM/yyyy")
        End Sub
    End Class

End Namespace
