' Stand-in for the VB6 migration runtime VBLibrary: the MSFlexGrid on a DataGridView. Rows and
' columns count the fixed ones; Row/Col choose the current cell that Text, CellPicture and the
' Cell* properties act on; widths are in twips (15 a pixel).
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports VBLibrary.MSFlexGridLib

Namespace VBLibrary

    ''' <summary>An indexed grid property by column (ColWidth, ColAlignment, FixedAlignment).</summary>
    Public Class VB6GridColumnProperty
        Private ReadOnly mGet As Func(Of Integer, Integer)
        Private ReadOnly mSet As Action(Of Integer, Integer)
        Friend Sub New(getter As Func(Of Integer, Integer), setter As Action(Of Integer, Integer))
            mGet = getter : mSet = setter
        End Sub
        Default Public Property Item(Index As Integer) As Integer
            Get
                Return mGet(Index)
            End Get
            Set(value As Integer)
                mSet(Index, value)
            End Set
        End Property
    End Class

    ''' <summary>TextMatrix(row, col).</summary>
    Public Class VB6GridTextMatrix
        Private ReadOnly mGrid As VB6MSFlexGrid
        Friend Sub New(grid As VB6MSFlexGrid)
            mGrid = grid
        End Sub
        Default Public Property Item(Row As Integer, Col As Integer) As String
            Get
                Return mGrid.get_TextMatrix(Row, Col)
            End Get
            Set(value As String)
                mGrid.set_TextMatrix(Row, Col, value)
            End Set
        End Property
    End Class

    Public Class VB6MSFlexGrid
        Inherits VB6Control
        Implements ISupportInitialize

        Public Event DblClick()

        Private ReadOnly mDgv As New DataGridView()
        Public ReadOnly ColWidth As VB6GridColumnProperty
        Public ReadOnly ColAlignment As VB6GridColumnProperty
        Public ReadOnly FixedAlignment As VB6GridColumnProperty
        Public ReadOnly TextMatrix As VB6GridTextMatrix

        Private mFixedRows As Integer = 1
        Private mFixedCols As Integer = 1
        Private mRow As Integer = 1
        Private mCol As Integer = 1
        Private mRowSel As Integer = 1
        Private mColSel As Integer = 1
        Private mRedraw As Boolean = True
        Private mInternal As Boolean
        Private ReadOnly mColAlign As New Dictionary(Of Integer, Integer)
        Private ReadOnly mFixedAlign As New Dictionary(Of Integer, Integer)
        Private ReadOnly mPictures As New Dictionary(Of DataGridViewCell, Image)
        Private ReadOnly mCellAlign As New Dictionary(Of DataGridViewCell, Integer)

        Public Sub New()
            ColWidth = New VB6GridColumnProperty(AddressOf get_ColWidth, AddressOf set_ColWidth)
            ColAlignment = New VB6GridColumnProperty(AddressOf get_ColAlignment, AddressOf set_ColAlignment)
            FixedAlignment = New VB6GridColumnProperty(AddressOf get_FixedAlignment, AddressOf set_FixedAlignment)
            TextMatrix = New VB6GridTextMatrix(Me)
            With mDgv
                .Dock = DockStyle.Fill
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToResizeRows = False
                .AllowUserToResizeColumns = False
                .ReadOnly = True
                .RowHeadersVisible = False
                .ColumnHeadersVisible = False
                .MultiSelect = False
                .SelectionMode = DataGridViewSelectionMode.CellSelect
                .BackgroundColor = SystemColors.AppWorkspace
                .AutoGenerateColumns = False
                .RowTemplate.Height = Font.Height + 5
                .ScrollBars = System.Windows.Forms.ScrollBars.Both
            End With
            AddHandler mDgv.CellFormatting, AddressOf GridCellFormatting
            AddHandler mDgv.CellPainting, AddressOf GridCellPainting
            AddHandler mDgv.CellMouseDown, AddressOf GridCellMouseDown
            AddHandler mDgv.CellClick, AddressOf GridCellClick
            AddHandler mDgv.CellDoubleClick, AddressOf GridCellDoubleClick
            AddHandler mDgv.CurrentCellChanged, AddressOf GridCurrentCellChanged
            Controls.Add(mDgv)
            Shape(2, 2)
        End Sub

        ''' <summary>The DataGridView that shows the grid.</summary>
        Public ReadOnly Property DataGridView As DataGridView
            Get
                Return mDgv
            End Get
        End Property

        ' ---- shape

        Private Sub Shape(rows As Integer, cols As Integer)
            mInternal = True
            Try
                While mDgv.Columns.Count < cols
                    Dim c As New DataGridViewTextBoxColumn()
                    c.SortMode = DataGridViewColumnSortMode.NotSortable
                    c.Width = 64
                    mDgv.Columns.Add(c)
                End While
                While mDgv.Columns.Count > cols
                    mDgv.Columns.RemoveAt(mDgv.Columns.Count - 1)
                End While
                If mDgv.Rows.Count < rows Then
                    mDgv.Rows.Add(rows - mDgv.Rows.Count)
                Else
                    While mDgv.Rows.Count > rows
                        mDgv.Rows.RemoveAt(mDgv.Rows.Count - 1)
                    End While
                End If
                ApplyFrozen()
            Finally
                mInternal = False
            End Try
            If mRow >= rows Then mRow = rows - 1
            If mCol >= cols Then mCol = cols - 1
        End Sub

        ''' <summary>Fixed rows and columns stay in view (frozen); only the first rows can be affected.</summary>
        Private Sub ApplyFrozen(Optional allRows As Boolean = False)
            For i As Integer = 0 To mDgv.Columns.Count - 1
                If mDgv.Columns(i).Frozen <> (i < mFixedCols) Then mDgv.Columns(i).Frozen = i < mFixedCols
            Next
            Dim last As Integer = If(allRows, mDgv.Rows.Count, Math.Min(mDgv.Rows.Count, mFixedRows + 1)) - 1
            For i As Integer = 0 To last
                If mDgv.Rows(i).Frozen <> (i < mFixedRows) Then mDgv.Rows(i).Frozen = i < mFixedRows
            Next
        End Sub

        Public Property Rows As Integer
            Get
                Return mDgv.Rows.Count
            End Get
            Set(value As Integer)
                If value < mFixedRows Then Throw New ArgumentException("Invalid Rows value")
                Shape(value, mDgv.Columns.Count)
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return mDgv.Columns.Count
            End Get
            Set(value As Integer)
                If value < mFixedCols Then Throw New ArgumentException("Invalid Cols value")
                Shape(mDgv.Rows.Count, value)
            End Set
        End Property

        Public Property FixedRows As Integer
            Get
                Return mFixedRows
            End Get
            Set(value As Integer)
                If value > Rows Then Throw New ArgumentException("Invalid FixedRows value")
                mFixedRows = value
                ApplyFrozen(True)
                mDgv.Invalidate()
            End Set
        End Property

        Public Property FixedCols As Integer
            Get
                Return mFixedCols
            End Get
            Set(value As Integer)
                If value > Cols Then Throw New ArgumentException("Invalid FixedCols value")
                mFixedCols = value
                ApplyFrozen()
                mDgv.Invalidate()
            End Set
        End Property

        ' ---- current cell

        Private Function Cell(r As Integer, c As Integer) As DataGridViewCell
            If r < 0 OrElse r >= mDgv.Rows.Count OrElse c < 0 OrElse c >= mDgv.Columns.Count Then Throw New ArgumentException("Subscript out of range")
            Return mDgv.Rows(r).Cells(c)
        End Function

        Private Function Current() As DataGridViewCell
            Return Cell(mRow, mCol)
        End Function

        Public Property Row As Integer
            Get
                Return mRow
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Rows Then Throw New ArgumentException("Subscript out of range")
                mRow = value
                mRowSel = value
                ShowSelection()
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return mCol
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Cols Then Throw New ArgumentException("Subscript out of range")
                mCol = value
                mColSel = value
                ShowSelection()
            End Set
        End Property

        Public Property RowSel As Integer
            Get
                Return mRowSel
            End Get
            Set(value As Integer)
                ' In this stub RowSel only stores the value, and ColSel does the same apart from
                ' its ShowSelection call. The view still marks just the current cell or row.
                ' MSFlexGrid instead highlights the whole range from Row, Col to RowSel, ColSel.
                mRowSel = value
            End Set
        End Property

        Public Property ColSel As Integer
            Get
                Return mColSel
            End Get
            Set(value As Integer)
                mColSel = value
                ShowSelection()
            End Set
        End Property

        Public Property TopRow As Integer
            Get
                Return Math.Max(mDgv.FirstDisplayedScrollingRowIndex, mFixedRows)
            End Get
            Set(value As Integer)
                If value >= mFixedRows AndAlso value < Rows Then
                    Try
                        mDgv.FirstDisplayedScrollingRowIndex = value
                    Catch ex As InvalidOperationException
                    End Try
                End If
            End Set
        End Property

        Private mSelectionPending As Boolean

        ''' <summary>Marks the current row (by row selection) or cell in the view, once the code
        ''' that moves Row/Col has finished.</summary>
        Private Sub ShowSelection()
            If mSelectionPending OrElse Not IsHandleCreated Then Return
            mSelectionPending = True
            BeginInvoke(New MethodInvoker(AddressOf ApplySelection))
        End Sub

        Private Sub ApplySelection()
            mSelectionPending = False
            If IsDisposed OrElse Not mRedraw OrElse mRow < mFixedRows OrElse mRow >= Rows OrElse mCol >= Cols Then Return
            mInternal = True
            Try
                mDgv.ClearSelection()
                If SelectionMode = SelectionModeSettings.flexSelectionByRow Then
                    For c As Integer = mFixedCols To Cols - 1
                        mDgv.Rows(mRow).Cells(c).Selected = True
                    Next
                ElseIf mCol >= mFixedCols Then
                    Current().Selected = True
                End If
            Finally
                mInternal = False
            End Try
        End Sub

        ''' <summary>VB6 Text: the text of the current cell.</summary>
        <Browsable(False)>
        Public Overrides Property Text As String
            Get
                If mDgv.Rows.Count = 0 OrElse mDgv.Columns.Count = 0 Then Return ""
                Return get_TextMatrix(mRow, mCol)
            End Get
            Set(value As String)
                If mDgv.Rows.Count = 0 OrElse mDgv.Columns.Count = 0 Then Return
                set_TextMatrix(mRow, mCol, value)
            End Set
        End Property

        Public Function get_TextMatrix(Row As Integer, Col As Integer) As String
            Dim v As Object = Cell(Row, Col).Value
            Return If(v Is Nothing, "", v.ToString())
        End Function

        Public Sub set_TextMatrix(Row As Integer, Col As Integer, value As Object)
            Cell(Row, Col).Value = If(value Is Nothing OrElse IsDBNull(value), "", CStr(value))
        End Sub

        Public Property CellPicture As Image
            Get
                Dim img As Image = Nothing
                mPictures.TryGetValue(Current(), img)
                Return img
            End Get
            Set(value As Image)
                Dim c As DataGridViewCell = Current()
                If value Is Nothing Then mPictures.Remove(c) Else mPictures(c) = value
                mDgv.InvalidateCell(c)
            End Set
        End Property

        Public Property CellAlignment As Integer
            Get
                Dim a As Integer
                If mCellAlign.TryGetValue(Current(), a) Then Return a
                Return If(mRow < mFixedRows, get_FixedAlignment(mCol), get_ColAlignment(mCol))
            End Get
            Set(value As Integer)
                mCellAlign(Current()) = value
                mDgv.InvalidateCell(Current())
            End Set
        End Property

        Public Property CellBackColor As Color
            Get
                Return Current().Style.BackColor
            End Get
            Set(value As Color)
                Current().Style.BackColor = value
            End Set
        End Property

        Public Property CellForeColor As Color
            Get
                Return Current().Style.ForeColor
            End Get
            Set(value As Color)
                Current().Style.ForeColor = value
            End Set
        End Property

        Public Property CellFontBold As Boolean
            Get
                Dim f As Font = If(Current().Style.Font, Font)
                Return f.Bold
            End Get
            Set(value As Boolean)
                Dim f As Font = If(Current().Style.Font, Font)
                Current().Style.Font = New Font(f, If(value, f.Style Or FontStyle.Bold, f.Style And Not FontStyle.Bold))
            End Set
        End Property

        ' ---- columns

        Public Function get_ColWidth(Index As Integer) As Integer
            Dim c As DataGridViewColumn = mDgv.Columns(Index)
            Return If(c.Visible, c.Width * 15, 0)
        End Function

        Public Sub set_ColWidth(Index As Integer, value As Integer)
            ' An Index of -1 throws here, because the DataGridView has no column -1. MSFlexGrid
            ' takes ColWidth(-1) to mean every column.
            Dim c As DataGridViewColumn = mDgv.Columns(Index)
            If value < 0 Then
                c.Visible = True
                c.Width = 64
            ElseIf value \ 15 < c.MinimumWidth Then
                c.Visible = False
            Else
                c.Visible = True
                c.Width = value \ 15
            End If
        End Sub

        Public Function get_ColAlignment(Index As Integer) As Integer
            Dim a As Integer
            Return If(mColAlign.TryGetValue(Index, a), a, AlignmentSettings.flexAlignGeneral)
        End Function

        Public Sub set_ColAlignment(Index As Integer, value As Integer)
            If Index < 0 OrElse Index >= Cols Then Throw New ArgumentException("Subscript out of range")
            mColAlign(Index) = value
            mDgv.InvalidateColumn(Index)
        End Sub

        Public Function get_FixedAlignment(Index As Integer) As Integer
            Dim a As Integer
            Return If(mFixedAlign.TryGetValue(Index, a), a, get_ColAlignment(Index))
        End Function

        Public Sub set_FixedAlignment(Index As Integer, value As Integer)
            If Index < 0 OrElse Index >= Cols Then Throw New ArgumentException("Subscript out of range")
            mFixedAlign(Index) = value
            mDgv.InvalidateColumn(Index)
        End Sub

        ' ---- whole grid

        ''' <summary>VB6 Clear: empties every cell (text and picture); rows and columns stay.</summary>
        Public Sub Clear()
            ' Only text, pictures and CellAlignment are reset. Back colours, fore colours and bold
            ' fonts set through CellBackColor, CellForeColor and CellFontBold stay on the cells.
            ' MSFlexGrid's Clear also removes that cell formatting.
            For Each r As DataGridViewRow In mDgv.Rows
                For Each c As DataGridViewCell In r.Cells
                    c.Value = ""
                Next
            Next
            mPictures.Clear()
            mCellAlign.Clear()
            mDgv.Invalidate()
        End Sub

        Public Property Redraw As Boolean
            Get
                Return mRedraw
            End Get
            Set(value As Boolean)
                ' False only holds back the selection marking. The DataGridView keeps painting
                ' every change. MSFlexGrid stops repainting until Redraw is set back to True.
                mRedraw = value
                If value Then
                    mDgv.Invalidate()
                    ShowSelection()
                End If
            End Set
        End Property

        ' ---- appearance (designer)

        Public Property AllowBigSelection As Boolean
        Public Property Appearance As AppearanceSettings
        Public Property BorderStyle As BorderStyleSettings
        Public Property FocusRect As FocusRectSettings
        Public Property HighLight As HighLightSettings = HighLightSettings.flexHighlightAlways
        ''' <summary>
        ''' This stub only stores FormatString and nothing reads it. MSFlexGrid parses it into
        ''' header texts, column alignments and column widths.
        ''' </summary>
        Public Property FormatString As String
        ''' <summary>
        ''' This stub stores GridLineWidth, GridLinesFixed and GridColorFixed but never draws them.
        ''' MSFlexGrid uses them for the line thickness and for the lines of the fixed cells.
        ''' </summary>
        Public Property GridLineWidth As Integer = 1
        Public Property GridLinesFixed As GridLineSettings
        Public Property HelpContextID As Integer
        Public Property WordWrap As Boolean
        Public Property SelectionMode As SelectionModeSettings
        Public Property BackColorFixed As Color = SystemColors.Control
        Public Property ForeColorFixed As Color = SystemColors.ControlText

        Public Property BackColorBkg As Color
            Get
                Return mDgv.BackgroundColor
            End Get
            Set(value As Color)
                mDgv.BackgroundColor = If(value.IsEmpty, SystemColors.AppWorkspace, value)
            End Set
        End Property

        Public Property BackColorSel As Color
            Get
                Return mDgv.DefaultCellStyle.SelectionBackColor
            End Get
            Set(value As Color)
                mDgv.DefaultCellStyle.SelectionBackColor = If(value.IsEmpty, SystemColors.Highlight, value)
            End Set
        End Property

        Public Property ForeColorSel As Color
            Get
                Return mDgv.DefaultCellStyle.SelectionForeColor
            End Get
            Set(value As Color)
                mDgv.DefaultCellStyle.SelectionForeColor = If(value.IsEmpty, SystemColors.HighlightText, value)
            End Set
        End Property

        Public Property GridColor As Color
            Get
                Return mDgv.GridColor
            End Get
            Set(value As Color)
                mDgv.GridColor = If(value.IsEmpty, SystemColors.ControlDark, value)
            End Set
        End Property

        Public Property GridColorFixed As Color = SystemColors.ControlDark

        Public Property GridLines As GridLineSettings
            Get
                Return If(mDgv.CellBorderStyle = DataGridViewCellBorderStyle.None, GridLineSettings.flexGridNone, GridLineSettings.flexGridFlat)
            End Get
            Set(value As GridLineSettings)
                ' Inset and raised settings become plain single lines, and the getter then reports
                ' flexGridFlat. MSFlexGrid draws and returns those styles as set.
                mDgv.CellBorderStyle = If(value = GridLineSettings.flexGridNone, DataGridViewCellBorderStyle.None, DataGridViewCellBorderStyle.Single)
            End Set
        End Property

        Public Property AllowUserResizing As AllowUserResizeSettings
            Get
                Return If(mDgv.AllowUserToResizeColumns, AllowUserResizeSettings.flexResizeColumns, AllowUserResizeSettings.flexResizeNone)
            End Get
            Set(value As AllowUserResizeSettings)
                ' Only bit 1 is tested, so flexResizeRows allows no resizing and flexResizeBoth
                ' allows only column resizing. In MSFlexGrid both settings also let the user
                ' resize rows.
                mDgv.AllowUserToResizeColumns = (CInt(value) And 1) <> 0
            End Set
        End Property

        Public Property ScrollBars As ScrollBarsSettings
            Get
                Return CType(mDgv.ScrollBars, ScrollBarsSettings)
            End Get
            Set(value As ScrollBarsSettings)
                mDgv.ScrollBars = CType(CInt(value), System.Windows.Forms.ScrollBars)
            End Set
        End Property

        Public Overrides Property BackColor As Color
            Get
                Return mDgv.DefaultCellStyle.BackColor
            End Get
            Set(value As Color)
                mDgv.DefaultCellStyle.BackColor = value
            End Set
        End Property

        Public Overrides Property ForeColor As Color
            Get
                Return mDgv.DefaultCellStyle.ForeColor
            End Get
            Set(value As Color)
                mDgv.DefaultCellStyle.ForeColor = value
            End Set
        End Property

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            mDgv.Font = Font
            ' Mono draws a cell's text only when its row is some 5 px taller than the font.
            mDgv.RowTemplate.Height = Font.Height + 5
            For Each r As DataGridViewRow In mDgv.Rows
                r.Height = mDgv.RowTemplate.Height
            Next
        End Sub

        ' ---- drawing and mouse

        Private Shared Function ToContent(a As Integer, text As Object) As DataGridViewContentAlignment
            Select Case a
                Case AlignmentSettings.flexAlignLeftTop : Return DataGridViewContentAlignment.TopLeft
                Case AlignmentSettings.flexAlignLeftCenter : Return DataGridViewContentAlignment.MiddleLeft
                Case AlignmentSettings.flexAlignLeftBottom : Return DataGridViewContentAlignment.BottomLeft
                Case AlignmentSettings.flexAlignCenterTop : Return DataGridViewContentAlignment.TopCenter
                Case AlignmentSettings.flexAlignCenterCenter : Return DataGridViewContentAlignment.MiddleCenter
                Case AlignmentSettings.flexAlignCenterBottom : Return DataGridViewContentAlignment.BottomCenter
                Case AlignmentSettings.flexAlignRightTop : Return DataGridViewContentAlignment.TopRight
                Case AlignmentSettings.flexAlignRightCenter : Return DataGridViewContentAlignment.MiddleRight
                Case AlignmentSettings.flexAlignRightBottom : Return DataGridViewContentAlignment.BottomRight
                Case Else
                    Dim s As String = If(text Is Nothing, "", text.ToString())
                    Return If(s <> "" AndAlso VB6Methods.IsNumeric6(s), DataGridViewContentAlignment.MiddleRight, DataGridViewContentAlignment.MiddleLeft)
            End Select
        End Function

        Private Sub GridCellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim c As DataGridViewCell = mDgv.Rows(e.RowIndex).Cells(e.ColumnIndex)
            Dim a As Integer = -1
            Dim isFixed As Boolean = e.RowIndex < mFixedRows OrElse e.ColumnIndex < mFixedCols
            If Not mCellAlign.TryGetValue(c, a) Then
                If e.RowIndex < mFixedRows AndAlso mFixedAlign.ContainsKey(e.ColumnIndex) Then
                    a = mFixedAlign(e.ColumnIndex)
                ElseIf mColAlign.ContainsKey(e.ColumnIndex) Then
                    a = mColAlign(e.ColumnIndex)
                Else
                    a = -1
                End If
            End If
            ' Without a VB6 alignment, an alignment the code gave the DataGridView itself wins.
            Dim hdr As DataGridViewContentAlignment = mDgv.ColumnHeadersDefaultCellStyle.Alignment
            Dim colOwn As DataGridViewContentAlignment = mDgv.Columns(e.ColumnIndex).DefaultCellStyle.Alignment
            If a >= 0 Then
                e.CellStyle.Alignment = ToContent(a, e.Value)
            ElseIf e.RowIndex < mFixedRows AndAlso hdr <> DataGridViewContentAlignment.NotSet AndAlso hdr <> DataGridViewContentAlignment.MiddleLeft Then
                e.CellStyle.Alignment = hdr
            ElseIf colOwn = DataGridViewContentAlignment.NotSet AndAlso (mDgv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft OrElse mDgv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.NotSet) Then
                e.CellStyle.Alignment = ToContent(AlignmentSettings.flexAlignGeneral, e.Value)
            End If
            If isFixed Then
                If c.Style.BackColor.IsEmpty Then e.CellStyle.BackColor = If(BackColorFixed.IsEmpty, SystemColors.Control, BackColorFixed)
                If c.Style.ForeColor.IsEmpty Then e.CellStyle.ForeColor = If(ForeColorFixed.IsEmpty, SystemColors.ControlText, ForeColorFixed)
                e.CellStyle.SelectionBackColor = e.CellStyle.BackColor
                e.CellStyle.SelectionForeColor = e.CellStyle.ForeColor
            ElseIf HighLight = HighLightSettings.flexHighlightNever Then
                e.CellStyle.SelectionBackColor = e.CellStyle.BackColor
                e.CellStyle.SelectionForeColor = e.CellStyle.ForeColor
            End If
            e.CellStyle.WrapMode = If(WordWrap, DataGridViewTriState.True, DataGridViewTriState.False)
        End Sub

        Private Sub GridCellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim img As Image = Nothing
            If Not mPictures.TryGetValue(mDgv.Rows(e.RowIndex).Cells(e.ColumnIndex), img) Then Return
            e.Paint(e.CellBounds, DataGridViewPaintParts.All)
            Dim r As Rectangle = e.CellBounds
            Dim x As Integer = r.X + Math.Max(0, (r.Width - img.Width) \ 2)
            Dim y As Integer = r.Y + Math.Max(0, (r.Height - img.Height) \ 2)
            e.Graphics.DrawImage(img, x, y, Math.Min(img.Width, r.Width), Math.Min(img.Height, r.Height))
            e.Handled = True
        End Sub

        Private Sub GridCellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            mRow = e.RowIndex : mCol = e.ColumnIndex
            mRowSel = mRow : mColSel = mCol
        End Sub

        Private Sub GridCellClick(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                mRow = e.RowIndex : mCol = e.ColumnIndex
                mRowSel = mRow : mColSel = mCol
            End If
            ShowSelection()
            OnClick(EventArgs.Empty)
        End Sub

        Private Sub GridCellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
            RaiseEvent DblClick()
        End Sub

        Private Sub GridCurrentCellChanged(sender As Object, e As EventArgs)
            If mInternal OrElse mDgv.CurrentCell Is Nothing Then Return
            ' The current cell moves here, and in the mouse handlers above, without raising
            ' RowColChange, SelChange, EnterCell or LeaveCell. MSFlexGrid raises these events when
            ' the user changes the current cell.
            mRow = mDgv.CurrentCell.RowIndex
            mCol = mDgv.CurrentCell.ColumnIndex
            mRowSel = mRow : mColSel = mCol
        End Sub

        Private Sub BeginInit6() Implements ISupportInitialize.BeginInit
            mDgv.SuspendLayout()
        End Sub

        Private Sub EndInit6() Implements ISupportInitialize.EndInit
            mDgv.ResumeLayout()
        End Sub
    End Class

End Namespace
