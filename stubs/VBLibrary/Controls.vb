' Stand-in for the VB6 migration runtime VBLibrary: the VB6 controls, each on the WinForms control it
' stands for, with the VB6 members and events the converted code uses (Caption, Value, SetFocus,
' Change, KeyPress(ByRef KeyAscii), Click on value change, ...).
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports VBLibrary.VBRUN

Namespace VBLibrary

    Friend Module VB6ControlHelpers
        Friend Function ShiftState(k As Keys) As Short
            Dim s As Short = 0
            If (k And Keys.Shift) = Keys.Shift Then s = s Or 1S
            If (k And Keys.Control) = Keys.Control Then s = s Or 2S
            If (k And Keys.Alt) = Keys.Alt Then s = s Or 4S
            Return s
        End Function

        Friend Sub SetToolTip(c As Control, text As String)
            Dim f As VB6Form = TryCast(c.FindForm(), VB6Form)
            If f IsNot Nothing Then f.ToolTip1.SetToolTip(c, text)
        End Sub

        ''' <summary>VB6 BorderStyle values as WinForms BorderStyle (0 none, 1 single, 2 3D).</summary>
        Friend Function ToBorder(v As Integer) As BorderStyle
            Return If(v = 0, BorderStyle.None, If(v = 2, BorderStyle.Fixed3D, BorderStyle.FixedSingle))
        End Function
    End Module

    Public Class VB6Label
        Inherits Label

        ''' <summary>VB6 Container: the control (frame, tab page, form) that holds this one.</summary>
        Public Property Container As Control
            Get
                Return Parent
            End Get
            Set(value As Control)
                value.Controls.Add(Me)
                BringToFront()
            End Set
        End Property
        Private mBackStyle As VB6BackStyleConstants = VB6BackStyleConstants.vbOpaque
        Private mOpaqueColor As Color = Color.Empty

        ''' <summary>VB6 BackStyle: 0 transparent, 1 opaque.</summary>
        Public Property BackStyle As VB6BackStyleConstants
            Get
                Return mBackStyle
            End Get
            Set(value As VB6BackStyleConstants)
                mBackStyle = value
                If value = VB6BackStyleConstants.vbTransparent Then
                    If BackColor <> Color.Transparent Then mOpaqueColor = BackColor
                    BackColor = Color.Transparent
                ElseIf BackColor = Color.Transparent Then
                    BackColor = If(mOpaqueColor.IsEmpty, SystemColors.Control, mOpaqueColor)
                End If
            End Set
        End Property

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        ''' <summary>VB6 Appearance: 0 flat, 1 3D; a bordered 3D label is drawn sunken.</summary>
        Public Property Appearance As VB6AppearanceConstants
            Get
                Return mAppearance
            End Get
            Set(value As VB6AppearanceConstants)
                mAppearance = value
                If BorderStyle <> BorderStyle.None Then BorderStyle = If(value = VB6AppearanceConstants.vbFlat, BorderStyle.FixedSingle, BorderStyle.Fixed3D)
            End Set
        End Property
        Private mAppearance As VB6AppearanceConstants = VB6AppearanceConstants.vb3D
    End Class

    Public Class VB6TextBox
        Inherits TextBox
        Public Event Change()
        Public Shadows Event KeyPress(ByRef KeyAscii As Short)
        Private mAppearance As VB6AppearanceConstants = VB6AppearanceConstants.vb3D

        Public Property HelpContextID As Integer

        Public Property Appearance As VB6AppearanceConstants
            Get
                Return mAppearance
            End Get
            Set(value As VB6AppearanceConstants)
                mAppearance = value
                If BorderStyle <> BorderStyle.None Then BorderStyle = If(value = VB6AppearanceConstants.vbFlat, BorderStyle.FixedSingle, BorderStyle.Fixed3D)
            End Set
        End Property

        Public Sub SetFocus()
            Focus()
        End Sub

        Public Property SelStart As Integer
            Get
                Return SelectionStart
            End Get
            Set(value As Integer)
                SelectionStart = value
            End Set
        End Property

        Public Property SelLength As Integer
            Get
                Return SelectionLength
            End Get
            Set(value As Integer)
                SelectionLength = value
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If Not VB6Form.Initializing Then RaiseEvent Change()
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            Dim k As Short = CShort(AscW(e.KeyChar))
            RaiseEvent KeyPress(k)
            If k = 0 Then
                e.Handled = True
            ElseIf k <> AscW(e.KeyChar) Then
                e.KeyChar = ChrW(k)
            End If
            MyBase.OnKeyPress(e)
        End Sub
    End Class

    Public Class VB6CommandButton
        Inherits Button

        ''' <summary>VB6 Container: the control (frame, tab page, form) that holds this one.</summary>
        Public Property Container As Control
            Get
                Return Parent
            End Get
            Set(value As Control)
                value.Controls.Add(Me)
                BringToFront()
            End Set
        End Property
        Private mPicture As Image
        Private mDisabledPicture As Image

        Public Property HelpContextID As Integer
        ''' <summary>
        ''' Style is only stored, and ShowPicture shows Picture whatever Style holds; in VB6 a
        ''' command button shows its Picture and DisabledPicture only when Style is 1 (graphical).
        ''' </summary>
        Public Property Style As ButtonConstants

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public Property Picture As Image
            Get
                Return mPicture
            End Get
            Set(value As Image)
                mPicture = value
                ShowPicture()
            End Set
        End Property

        Public Property DisabledPicture As Image
            Get
                Return mDisabledPicture
            End Get
            Set(value As Image)
                mDisabledPicture = value
                ShowPicture()
            End Set
        End Property

        Private Sub ShowPicture()
            Image = If(Not Enabled AndAlso mDisabledPicture IsNot Nothing, mDisabledPicture, mPicture)
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            ShowPicture()
        End Sub

        Public Sub SetFocus()
            Focus()
        End Sub
    End Class

    Public Class VB6OptionButton
        Inherits RadioButton
        ''' <summary>VB6 Click: raised when the option becomes selected, by the user or by code.</summary>
        Public Shadows Event Click As EventHandler
        Public Event DblClick()
        Private mToolTip As String = ""

        Public Sub New()
            SetStyle(ControlStyles.StandardClick Or ControlStyles.StandardDoubleClick, True)
        End Sub

        Public Property Value As Boolean
            Get
                Return Checked
            End Get
            Set(value As Boolean)
                Checked = value
            End Set
        End Property

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public Property ToolTipText As String
            Get
                Return mToolTip
            End Get
            Set(value As String)
                mToolTip = value
                SetToolTip(Me, value)
            End Set
        End Property

        Public Sub SetFocus()
            Focus()
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            If Checked AndAlso Not VB6Form.Initializing Then RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent DblClick()
        End Sub
    End Class

    Public Class VB6CheckBox
        Inherits CheckBox

        ''' <summary>VB6 Container: the control (frame, tab page, form) that holds this one.</summary>
        Public Property Container As Control
            Get
                Return Parent
            End Get
            Set(value As Control)
                value.Controls.Add(Me)
                BringToFront()
            End Set
        End Property
        ''' <summary>VB6 Click: raised whenever Value changes, by the user or by code.</summary>
        Public Shadows Event Click As EventHandler

        ''' <summary>VB6 Value: 0 unchecked, 1 checked, 2 grayed.</summary>
        Public Property Value As Integer
            Get
                Return CInt(CheckState)
            End Get
            Set(value As Integer)
                CheckState = CType(value, CheckState)
            End Set
        End Property

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Protected Overrides Sub OnCheckStateChanged(e As EventArgs)
            MyBase.OnCheckStateChanged(e)
            If Not VB6Form.Initializing Then RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class VB6Frame
        Inherits GroupBox

        ''' <summary>VB6 Container: the control (frame, tab page, form) that holds this one.</summary>
        Public Property Container As Control
            Get
                Return Parent
            End Get
            Set(value As Control)
                value.Controls.Add(Me)
                BringToFront()
            End Set
        End Property

        ''' <summary>VB6 Move: new position and, when given, size.</summary>
        Public Sub Move(Left As Integer, Optional Top As Object = Nothing, Optional Width As Object = Nothing, Optional Height As Object = Nothing)
            SetBounds(Left, If(Top Is Nothing, Me.Top, CInt(Top)), If(Width Is Nothing, Me.Width, CInt(Width)), If(Height Is Nothing, Me.Height, CInt(Height)))
        End Sub

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        ''' <summary>VB6 ZOrder: 0 brings to front, 1 sends to back.</summary>
        Public Sub ZOrder(Optional Position As Integer = 0)
            If Position = 0 Then BringToFront() Else SendToBack()
        End Sub

        Private mBorderStyle As Integer = 1

        ''' <summary>VB6 BorderStyle: 0 draws neither the frame's line nor its caption, 1 draws them.</summary>
        Public Property BorderStyle As Integer
            Get
                Return mBorderStyle
            End Get
            Set(value As Integer)
                mBorderStyle = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If mBorderStyle <> 0 Then MyBase.OnPaint(e)
        End Sub
    End Class

    Public Class VB6FrameNoBorder
        Inherits Panel
    End Class

    Public Class VB6MaskEdBox
        Inherits MaskedTextBox
        Public Event Change()
        Public Shadows Event KeyPress(ByRef KeyAscii As Short)
        Public Shadows Event KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        Private mVB6Mask As String = ""
        ' True between a key the user typed and the text change it makes (AutoTab).
        Private mTeclou As Boolean

        Public Sub New()
            Culture = VB6Methods.PtBR
        End Sub

        ''' <summary>VB6 Container: the control (frame, tab page, form) that holds this one.</summary>
        Public Shadows Property Container As Control
            Get
                Return Parent
            End Get
            Set(value As Control)
                value.Controls.Add(Me)
                BringToFront()
            End Set
        End Property

        Public Property ClipMode As MSMask.ClipModeConstants
        Public Property AutoTab As Boolean
        ''' <summary>VB6 Format applied to FormattedText.</summary>
        Public Property Format As String = ""

        ''' <summary>VB6 mask syntax (# digit, ? letter, A alphanumeric, &amp; any, \ literal); shown as
        ''' the matching WinForms mask.</summary>
        Public Shadows Property Mask As String
            Get
                Return mVB6Mask
            End Get
            Set(value As String)
                mVB6Mask = If(value, "")
                ' The text typed before keeps its place under the new mask (Mono would clear it).
                Dim antes As String = Text
                MyBase.Mask = ToNetMask(mVB6Mask)
                If antes <> "" AndAlso Text = "" Then MyBase.Text = antes
            End Set
        End Property

        Private Shared Function ToNetMask(m As String) As String
            Dim sb As New System.Text.StringBuilder()
            Dim i As Integer = 0
            While i < m.Length
                Dim c As Char = m(i)
                Select Case c
                    Case "\"c
                        If i + 1 < m.Length Then
                            sb.Append("\"c).Append(m(i + 1))
                            i += 1
                        End If
                    Case "#"c : sb.Append("9"c)
                    Case "9"c : sb.Append("9"c)
                    Case "?"c : sb.Append("?"c)
                    ' VB6 A requires an alphanumeric entry, but here it becomes the optional a. A
                    ' place left blank under it still counts as filled for MaskCompleted, and so
                    ' for AutoTab.
                    Case "A"c : sb.Append("a"c)
                    Case "a"c : sb.Append("a"c)
                    Case "&"c, "C"c : sb.Append("C"c)
                    Case "."c, ","c, ":"c, "/"c : sb.Append(c)
                    ' Here < and > become literal characters shown in the field; in the VB6
                    ' MaskEdBox they are not shown but turn the characters typed after them into
                    ' lowercase or uppercase.
                    Case "0"c, "L"c, "<"c, ">"c, "|"c, "$"c
                        sb.Append("\"c).Append(c)
                    Case Else : sb.Append(c)
                End Select
                i += 1
            End While
            Return sb.ToString()
        End Function

        ''' <summary>Text: what was typed, with the mask's literals ("05/01/2023") when the designer's
        ''' TextMaskFormat includes them, without ("05012023") when not; empty when nothing was typed.
        ''' Nothing (a VB6 Empty) sets an empty field.</summary>
        Public Shadows Property Text As String
            Get
                If String.IsNullOrEmpty(MyBase.Mask) Then Return MyBase.Text
                Dim mtp As MaskedTextProvider = MaskedTextProvider
                If mtp Is Nothing Then Return MyBase.Text
                ' Nothing typed gives an empty string here. In the VB6 MaskEdBox, Text still holds
                ' the literals and prompt characters then, so an empty date mask reads __/__/____.
                If mtp.AssignedEditPositionCount = 0 Then Return ""
                Return mtp.ToString(False, (TextMaskFormat And MaskFormat.IncludeLiterals) <> 0)
            End Get
            Set(value As String)
                MyBase.Text = If(value, "")
            End Set
        End Property

        ''' <summary>The text as shown, literals included, unfilled places as spaces.</summary>
        Public ReadOnly Property FormattedText As String
            Get
                If String.IsNullOrEmpty(MyBase.Mask) Then Return ApplyFormat(MyBase.Text)
                Return ApplyFormat(MaskedTextProvider.ToString(False, True))
            End Get
        End Property

        Private Function ApplyFormat(s As String) As String
            If String.IsNullOrEmpty(Format) OrElse String.IsNullOrEmpty(GetTextBoxValue) Then Return s
            Return VB6Methods.Format6(GetTextBoxValue, Format)
        End Function

        ''' <summary>The characters typed, without literals or prompts.</summary>
        Public ReadOnly Property GetTextBoxValue As String
            Get
                If String.IsNullOrEmpty(MyBase.Mask) Then Return MyBase.Text.Trim()
                Return MaskedTextProvider.ToString(False, False).Trim()
            End Get
        End Property

        Public Sub SetFocus()
            Focus()
        End Sub

        Public Property SelStart As Integer
            Get
                Return SelectionStart
            End Get
            Set(value As Integer)
                SelectionStart = value
            End Set
        End Property

        Public Property SelLength As Integer
            Get
                Return SelectionLength
            End Get
            Set(value As Integer)
                SelectionLength = value
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If Not VB6Form.Initializing Then RaiseEvent Change()
            ' VB6 AutoTab moves on only when the user's typing fills the mask, not when code sets the
            ' text or the mask (a mask set in GotFocus would otherwise move the focus while it lands).
            If mTeclou AndAlso AutoTab AndAlso Focused AndAlso MaskCompleted AndAlso Not String.IsNullOrEmpty(MyBase.Mask) Then
                mTeclou = False
                Parent?.SelectNextControl(Me, True, True, True, True)
            End If
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            Dim k As Short = CShort(AscW(e.KeyChar))
            RaiseEvent KeyPress(k)
            If k = 0 Then
                e.Handled = True
            ElseIf k <> AscW(e.KeyChar) Then
                e.KeyChar = ChrW(k)
            End If
            mTeclou = Not e.Handled
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnKeyUp(e As KeyEventArgs)
            mTeclou = False
            MyBase.OnKeyUp(e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            Dim kc As Short = CShort(e.KeyCode)
            Dim sh As Short = ShiftState(e.Modifiers)
            RaiseEvent KeyDown(kc, sh)
            If kc = 0 Then
                e.Handled = True
                e.SuppressKeyPress = True
            End If
            MyBase.OnKeyDown(e)
        End Sub
    End Class

    Public Class VB6PictureBox
        Inherits PictureBox
        Implements ISupportInitialize

        Public Property Appearance As VB6AppearanceConstants
        ''' <summary>
        ''' ScaleMode, ScaleWidth and ScaleHeight only keep what is set (zero until then) and change
        ''' no drawing. In VB6, ScaleWidth and ScaleHeight read the box's inner size in ScaleMode
        ''' units, and setting them defines a user scale.
        ''' </summary>
        Public Property ScaleMode As ScaleModeConstants
        Public Property ScaleWidth As Single
        Public Property ScaleHeight As Single

        Private mSemImagem As Image

        ''' <summary>VB6 Picture: the image shown (the same instance comes back); the designer puts
        ''' the VB6 picture in BackgroundImage. Like VB6's empty StdPicture, a box without a picture
        ''' still gives one same (blank) picture object, never Nothing.</summary>
        Public Property Picture As Image
            Get
                If Image IsNot Nothing Then Return Image
                If BackgroundImage IsNot Nothing Then Return BackgroundImage
                If mSemImagem Is Nothing Then mSemImagem = New Bitmap(1, 1)
                Return mSemImagem
            End Get
            Set(value As Image)
                Image = value
            End Set
        End Property

        Private Sub BeginInit6() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Private Sub EndInit6() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

    ' ---------------------------------------------------------------- lists (VB6 ListBox/ComboBox model)

    ''' <summary>An entry of a VB6 list: its text and its ItemData.</summary>
    Public Class VB6ListItem
        Public Text As String
        Public Data As Integer
        Public Sub New(text As String, data As Integer)
            Me.Text = text : Me.Data = data
        End Sub
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>The VB6 list model over a WinForms Items collection.</summary>
    Friend Class VB6ListModel
        Private ReadOnly mItems As Func(Of IList)
        Public NewIndex As Integer = -1

        Public Sub New(items As Func(Of IList))
            mItems = items
        End Sub

        Public Sub AddItem(item As Object, index As Integer)
            Dim li As New VB6ListItem(If(item Is Nothing, "", CStr(item)), 0)
            Dim lst As IList = mItems()
            If index < 0 OrElse index >= lst.Count Then
                NewIndex = lst.Add(li)
            Else
                lst.Insert(index, li)
                NewIndex = lst.IndexOf(li)
            End If
        End Sub

        Public Function GetText(i As Integer) As String
            Dim lst As IList = mItems()
            If i < 0 OrElse i >= lst.Count Then Return ""
            Dim o As Object = lst(i)
            Return If(o Is Nothing, "", o.ToString())
        End Function

        Public Sub SetText(i As Integer, v As String)
            Dim lst As IList = mItems()
            lst(i) = New VB6ListItem(v, GetData(i))
        End Sub

        Public Function GetData(i As Integer) As Integer
            Dim lst As IList = mItems()
            ' An index outside the list throws ArgumentException here, where VB6 ItemData raises
            ' run-time error 381 with this message; SetData does the same.
            If i < 0 OrElse i >= lst.Count Then Throw New ArgumentException("Invalid property array index")
            Dim li As VB6ListItem = TryCast(lst(i), VB6ListItem)
            Return If(li Is Nothing, 0, li.Data)
        End Function

        Public Sub SetData(i As Integer, v As Integer)
            Dim lst As IList = mItems()
            If i < 0 OrElse i >= lst.Count Then Throw New ArgumentException("Invalid property array index")
            Dim li As VB6ListItem = TryCast(lst(i), VB6ListItem)
            If li Is Nothing Then
                lst(i) = New VB6ListItem(If(lst(i) Is Nothing, "", lst(i).ToString()), v)
            Else
                li.Data = v
            End If
        End Sub

        Public Sub RemoveItem(i As Integer)
            mItems().RemoveAt(i)
        End Sub

        Public Sub Clear()
            mItems().Clear()
            NewIndex = -1
        End Sub
    End Class

    ''' <summary>List(i) of a VB6 list: the text of entry i.</summary>
    Public Class VB6ListText
        Private ReadOnly mModel As VB6ListModel
        Friend Sub New(model As VB6ListModel)
            mModel = model
        End Sub
        Default Public Property Item(Index As Integer) As String
            Get
                Return mModel.GetText(Index)
            End Get
            Set(value As String)
                mModel.SetText(Index, value)
            End Set
        End Property
    End Class

    ''' <summary>ItemData(i) of a VB6 list: the number kept with entry i.</summary>
    Public Class VB6ListData
        Private ReadOnly mModel As VB6ListModel
        Friend Sub New(model As VB6ListModel)
            mModel = model
        End Sub
        Default Public Property Item(Index As Integer) As Integer
            Get
                Return mModel.GetData(Index)
            End Get
            Set(value As Integer)
                mModel.SetData(Index, value)
            End Set
        End Property
    End Class

    ''' <summary>Selected(i) of a VB6 list.</summary>
    Public Class VB6ListSelected
        Private ReadOnly mGet As Func(Of Integer, Boolean)
        Private ReadOnly mSet As Action(Of Integer, Boolean)
        Friend Sub New(getter As Func(Of Integer, Boolean), setter As Action(Of Integer, Boolean))
            mGet = getter : mSet = setter
        End Sub
        Default Public Property Item(Index As Integer) As Boolean
            Get
                Return mGet(Index)
            End Get
            Set(value As Boolean)
                mSet(Index, value)
            End Set
        End Property
    End Class

    Public Class VB6ComboBox
        Inherits ComboBox
        Public Event Change()
        Private ReadOnly mModel As VB6ListModel
        Public ReadOnly ItemData As VB6ListData
        Public ReadOnly List As VB6ListText
        Private mStyle As ComboBoxConstants

        Public Sub New()
            mModel = New VB6ListModel(Function() Items)
            ItemData = New VB6ListData(mModel)
            List = New VB6ListText(mModel)
        End Sub

        Public Property HelpContextID As Integer

        ''' <summary>VB6 Style: 0 dropdown combo, 1 simple, 2 dropdown list.</summary>
        Public Property Style As ComboBoxConstants
            Get
                Return mStyle
            End Get
            Set(value As ComboBoxConstants)
                mStyle = value
                DropDownStyle = If(CInt(value) = 2, ComboBoxStyle.DropDownList, If(CInt(value) = 1, ComboBoxStyle.Simple, ComboBoxStyle.DropDown))
            End Set
        End Property

        Public Sub AddItem(Item As Object, Optional Index As Integer = -1)
            mModel.AddItem(Item, Index)
        End Sub

        ' Removing entries moves the selection without a VB6 Click.
        Private mQuiet As Boolean

        Public Sub RemoveItem(Index As Integer)
            mQuiet = True
            Try
                mModel.RemoveItem(Index)
            Finally
                mQuiet = False
            End Try
        End Sub

        Public Sub Clear()
            mQuiet = True
            Try
                mModel.Clear()
            Finally
                mQuiet = False
            End Try
            If DropDownStyle <> ComboBoxStyle.DropDownList Then Text = ""
        End Sub

        Public ReadOnly Property NewIndex As Integer
            Get
                Return mModel.NewIndex
            End Get
        End Property

        Public ReadOnly Property ListCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Property ListIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(value As Integer)
                SelectedIndex = value
            End Set
        End Property

        Public Function get_ItemData(Index As Integer) As Integer
            Return mModel.GetData(Index)
        End Function

        Public Sub set_ItemData(Index As Integer, value As Integer)
            mModel.SetData(Index, value)
        End Sub

        Public Function get_List(Index As Integer) As String
            Return mModel.GetText(Index)
        End Function

        Public Property SelStart As Integer
            Get
                Return SelectionStart
            End Get
            Set(value As Integer)
                SelectionStart = value
            End Set
        End Property

        Public Property SelLength As Integer
            Get
                Return SelectionLength
            End Get
            Set(value As Integer)
                SelectionLength = value
            End Set
        End Property

        Public Sub SetFocus()
            Focus()
        End Sub

        ' VB6 Click means "the selection changed" (also from code); a plain mouse click on the
        ' box raises nothing.
        Protected Overrides Sub OnClick(e As EventArgs)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not VB6Form.Initializing AndAlso Not mQuiet Then MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If DropDownStyle <> ComboBoxStyle.DropDownList AndAlso Not VB6Form.Initializing Then RaiseEvent Change()
        End Sub
    End Class

    Public Class VB6ListBox
        Inherits ListBox
        Private ReadOnly mModel As VB6ListModel
        Public ReadOnly ItemData As VB6ListData
        Public ReadOnly List As VB6ListText
        Public ReadOnly Selected As VB6ListSelected

        Public Sub New()
            mModel = New VB6ListModel(Function() Items)
            ItemData = New VB6ListData(mModel)
            List = New VB6ListText(mModel)
            Selected = New VB6ListSelected(AddressOf get_Selected, AddressOf set_Selected)
        End Sub

        ''' <summary>ItemData list as the designer wrote it ("name\r0"); the designer lists start empty.</summary>
        Public Property ItemDataValues As String

        Public Sub AddItem(Item As Object, Optional Index As Integer = -1)
            mModel.AddItem(Item, Index)
        End Sub

        ' Removing entries moves the selection without a VB6 Click.
        Private mQuiet As Boolean

        Public Sub RemoveItem(Index As Integer)
            mQuiet = True
            Try
                mModel.RemoveItem(Index)
            Finally
                mQuiet = False
            End Try
        End Sub

        Public Sub Clear()
            mQuiet = True
            Try
                mModel.Clear()
            Finally
                mQuiet = False
            End Try
        End Sub

        Public ReadOnly Property NewIndex As Integer
            Get
                Return mModel.NewIndex
            End Get
        End Property

        Public ReadOnly Property ListCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Property ListIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(value As Integer)
                SelectedIndex = value
            End Set
        End Property

        Public ReadOnly Property SelCount As Integer
            Get
                Return SelectedIndices.Count
            End Get
        End Property

        Public Function get_Selected(Index As Integer) As Boolean
            Return GetSelected(Index)
        End Function

        Public Sub set_Selected(Index As Integer, value As Boolean)
            SetSelected(Index, value)
        End Sub

        Public Function get_List(Index As Integer) As String
            Return mModel.GetText(Index)
        End Function

        Public Sub SetFocus()
            Focus()
        End Sub

        ' VB6 Click means "the selection changed" (also from code).
        Protected Overrides Sub OnClick(e As EventArgs)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not VB6Form.Initializing AndAlso Not mQuiet Then MyBase.OnClick(e)
        End Sub
    End Class

    Public Class VB6CheckedListBox
        Inherits CheckedListBox

        ''' <summary>VB6 Container: the control (frame, tab page, form) that holds this one.</summary>
        Public Property Container As Control
            Get
                Return Parent
            End Get
            Set(value As Control)
                value.Controls.Add(Me)
                BringToFront()
            End Set
        End Property
        Private ReadOnly mModel As VB6ListModel
        Public ReadOnly ItemData As VB6ListData
        Public ReadOnly List As VB6ListText
        ''' <summary>VB6 Selected(i) of a check-box list: the check mark of entry i.</summary>
        Public ReadOnly Selected As VB6ListSelected

        Public Sub New()
            mModel = New VB6ListModel(Function() Items)
            ItemData = New VB6ListData(mModel)
            List = New VB6ListText(mModel)
            Selected = New VB6ListSelected(AddressOf get_Selected, AddressOf set_Selected)
        End Sub

        Public Property ItemDataValues As String

        Public Sub AddItem(Item As Object, Optional Index As Integer = -1)
            mModel.AddItem(Item, Index)
        End Sub

        ' Removing entries moves the selection without a VB6 Click.
        Private mQuiet As Boolean

        Public Sub RemoveItem(Index As Integer)
            mQuiet = True
            Try
                mModel.RemoveItem(Index)
            Finally
                mQuiet = False
            End Try
        End Sub

        Public Sub Clear()
            mQuiet = True
            Try
                mModel.Clear()
            Finally
                mQuiet = False
            End Try
        End Sub

        Public ReadOnly Property NewIndex As Integer
            Get
                Return mModel.NewIndex
            End Get
        End Property

        Public ReadOnly Property ListCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Property ListIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(value As Integer)
                SelectedIndex = value
            End Set
        End Property

        Public ReadOnly Property SelCount As Integer
            Get
                Return CheckedIndices.Count
            End Get
        End Property

        Public Function get_Selected(Index As Integer) As Boolean
            Return GetItemChecked(Index)
        End Function

        Public Sub set_Selected(Index As Integer, value As Boolean)
            Dim before As Boolean = GetItemChecked(Index)
            mSettingByCode = True
            Try
                SetItemChecked(Index, value)
            Finally
                mSettingByCode = False
            End Try
            If before <> value AndAlso Not VB6Form.Initializing Then RaiseEvent ItemCheck(CShort(Index))
        End Sub

        ''' <summary>VB6 ItemCheck: raised after the check mark of entry Item changed.</summary>
        Public Shadows Event ItemCheck(ByRef Item As Short)
        Private mSettingByCode As Boolean

        Protected Overrides Sub OnItemCheck(ice As ItemCheckEventArgs)
            MyBase.OnItemCheck(ice)
            If mSettingByCode OrElse ice.NewValue = ice.CurrentValue OrElse VB6Form.Initializing OrElse Not IsHandleCreated Then Return
            Dim idx As Integer = ice.Index
            BeginInvoke(New MethodInvoker(Sub() RaiseEvent ItemCheck(CShort(idx))))
        End Sub

        Public Function get_List(Index As Integer) As String
            Return mModel.GetText(Index)
        End Function

        Public Sub SetFocus()
            Focus()
        End Sub

        ' VB6 Click means "the selection changed" (also from code).
        Protected Overrides Sub OnClick(e As EventArgs)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not VB6Form.Initializing AndAlso Not mQuiet Then MyBase.OnClick(e)
        End Sub
    End Class

    ' ---------------------------------------------------------------- tabs

    ''' <summary>An indexed VB6 tab property (TabEnabled, TabVisible, TabCaption).</summary>
    Public Class VB6TabProperty(Of TValue)
        Private ReadOnly mGet As Func(Of Integer, TValue)
        Private ReadOnly mSet As Action(Of Integer, TValue)
        Friend Sub New(getter As Func(Of Integer, TValue), setter As Action(Of Integer, TValue))
            mGet = getter : mSet = setter
        End Sub
        Default Public Property Item(Index As Integer) As TValue
            Get
                Return mGet(Index)
            End Get
            Set(value As TValue)
                mSet(Index, value)
            End Set
        End Property
    End Class

    ''' <summary>VB6 SSTab: tabs numbered from 0 in design order; hidden tabs keep their number.</summary>
    Public Class VB6SSTab
        Inherits TabControl
        Implements ISupportInitialize

        Public Shadows Event Click(ByRef PreviousTab As Short)
        Public ReadOnly TabEnabled As VB6TabProperty(Of Boolean)
        Public ReadOnly TabVisible As VB6TabProperty(Of Boolean)
        Public ReadOnly TabCaption As VB6TabProperty(Of String)
        Private ReadOnly mPages As New List(Of TabPage)
        Private ReadOnly mHidden As New HashSet(Of TabPage)
        Private mPrevious As Integer
        Private mQuiet As Boolean

        Public Sub New()
            TabEnabled = New VB6TabProperty(Of Boolean)(AddressOf get_TabEnabled, AddressOf set_TabEnabled)
            TabVisible = New VB6TabProperty(Of Boolean)(AddressOf get_TabVisible, AddressOf set_TabVisible)
            TabCaption = New VB6TabProperty(Of String)(Function(i) Page(i).Text, Sub(i, v) Page(i).Text = v)
        End Sub

        Public Property TabCaptionAlignment As StringAlignment
        Public Property TabMaxWidth As Single

        Private Function AllPages() As List(Of TabPage)
            For Each p As TabPage In TabPages
                If Not mPages.Contains(p) Then mPages.Add(p)
            Next
            Return mPages
        End Function

        Private Function Page(i As Integer) As TabPage
            Dim all As List(Of TabPage) = AllPages()
            If i < 0 OrElse i >= all.Count Then Throw New ArgumentException("Invalid tab index")
            Return all(i)
        End Function

        ''' <summary>VB6 Tab: number of the current tab.</summary>
        Public Property Tab As Integer
            Get
                If SelectedTab Is Nothing Then Return mPrevious
                Return AllPages().IndexOf(SelectedTab)
            End Get
            Set(value As Integer)
                If DesignModeLoading() Then
                    If value < TabPages.Count Then SelectedIndex = value
                    Return
                End If
                Dim p As TabPage = Page(value)
                If mHidden.Contains(p) Then Return
                Dim before As Integer = mPrevious
                SelectedTab = p
                If mPrevious = before AndAlso value <> before Then
                    ' No SelectedIndexChanged yet (no window): VB6 still raises Click.
                    mPrevious = value
                    If Not VB6Form.Initializing Then RaiseEvent Click(CShort(before))
                End If
            End Set
        End Property

        Private Function DesignModeLoading() As Boolean
            Return TabPages.Count = 0
        End Function

        Public Function get_TabEnabled(Index As Integer) As Boolean
            Return Page(Index).Enabled
        End Function

        Public Sub set_TabEnabled(Index As Integer, value As Boolean)
            Page(Index).Enabled = value
        End Sub

        Public Function get_TabVisible(Index As Integer) As Boolean
            Return Not mHidden.Contains(Page(Index))
        End Function

        Public Sub set_TabVisible(Index As Integer, value As Boolean)
            Dim p As TabPage = Page(Index)
            Dim all As List(Of TabPage) = AllPages()
            mQuiet = True
            Try
                If value AndAlso mHidden.Remove(p) Then
                    Dim pos As Integer = 0
                    For i As Integer = 0 To Index - 1
                        If Not mHidden.Contains(all(i)) Then pos += 1
                    Next
                    TabPages.Insert(pos, p)
                ElseIf Not value AndAlso mHidden.Add(p) Then
                    TabPages.Remove(p)
                End If
            Finally
                mQuiet = False
            End Try
        End Sub

        Protected Overrides Sub OnSelecting(e As TabControlCancelEventArgs)
            If e.TabPage IsNot Nothing AndAlso Not e.TabPage.Enabled Then e.Cancel = True
            MyBase.OnSelecting(e)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If mQuiet OrElse SelectedTab Is Nothing Then Return
            Dim prev As Short = CShort(mPrevious)
            mPrevious = Tab
            If prev <> mPrevious AndAlso Not VB6Form.Initializing Then RaiseEvent Click(prev)
        End Sub

        Private Sub BeginInit6() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Private Sub EndInit6() Implements ISupportInitialize.EndInit
            AllPages()
            mPrevious = Math.Max(0, Tab)
            ResumeLayout(False)
        End Sub
    End Class

    ''' <summary>A tab of a VB6 TabStrip (Index from 1).</summary>
    Public Class VB6Tab
        Friend ReadOnly Page As TabPage
        Friend Sub New(p As TabPage)
            Page = p
        End Sub
        Public ReadOnly Property Index As Integer
            Get
                Dim tc As TabControl = TryCast(Page.Parent, TabControl)
                Return If(tc Is Nothing, 0, tc.TabPages.IndexOf(Page) + 1)
            End Get
        End Property
        Public Property Caption As String
            Get
                Return Page.Text
            End Get
            Set(value As String)
                Page.Text = value
            End Set
        End Property
        Public Property Key As String
            Get
                Return Page.Name
            End Get
            Set(value As String)
                Page.Name = value
            End Set
        End Property
        ''' <summary>The container the tab stands for (its page).</summary>
        Public ReadOnly Property [Object] As Object
            Get
                Return Page
            End Get
        End Property
    End Class

    ''' <summary>VB6 Tabs collection (Item from 1).</summary>
    Public Class VB6Tabs
        Private ReadOnly mOwner As TabControl
        Friend Sub New(owner As TabControl)
            mOwner = owner
        End Sub
        Default Public ReadOnly Property Item(Index As Object) As VB6Tab
            Get
                If TypeOf Index Is String Then Return New VB6Tab(mOwner.TabPages(CStr(Index)))
                Return New VB6Tab(mOwner.TabPages(CInt(Index) - 1))
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return mOwner.TabPages.Count
            End Get
        End Property
        ' As in VB6, adding or clearing tabs raises no Click, even when the first tab becomes selected.
        Private Sub SemClique(acao As Action)
            Dim ts As VB6TabStrip = TryCast(mOwner, VB6TabStrip)
            If ts IsNot Nothing Then ts.SemClique = True
            Try
                acao()
            Finally
                If ts IsNot Nothing Then ts.SemClique = False
            End Try
        End Sub
        Public Sub Clear()
            SemClique(Sub() mOwner.TabPages.Clear())
        End Sub
        Public Function Add(Optional Index As Object = Nothing, Optional Key As Object = Nothing, Optional Caption As Object = Nothing) As VB6Tab
            Dim p As New TabPage(If(Caption Is Nothing, "", CStr(Caption)))
            If Key IsNot Nothing Then p.Name = CStr(Key)
            If Index Is Nothing OrElse CInt(Index) > mOwner.TabPages.Count Then
                SemClique(Sub() mOwner.TabPages.Add(p))
            Else
                SemClique(Sub() mOwner.TabPages.Insert(CInt(Index) - 1, p))
            End If
            Return New VB6Tab(p)
        End Function
    End Class

    Public Class VB6TabStrip
        Inherits TabControl
        Implements ISupportInitialize

        Public ReadOnly Tabs As VB6Tabs

        Public Sub New()
            Tabs = New VB6Tabs(Me)
        End Sub

        Public Property SelectedItem As VB6Tab
            Get
                Return If(SelectedTab Is Nothing, Nothing, New VB6Tab(SelectedTab))
            End Get
            Set(value As VB6Tab)
                SelectedTab = value.Page
            End Set
        End Property

        Public ReadOnly Property ClientWidth As Integer
            Get
                Return DisplayRectangle.Width
            End Get
        End Property

        Public ReadOnly Property ClientHeight As Integer
            Get
                Return DisplayRectangle.Height
            End Get
        End Property

        ' VB6 Click means "another tab was chosen" (also from code).
        Protected Overrides Sub OnClick(e As EventArgs)
        End Sub

        Friend SemClique As Boolean

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not VB6Form.Initializing AndAlso Not SemClique Then MyBase.OnClick(e)
        End Sub

        Private Sub BeginInit6() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Private Sub EndInit6() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

    ' ---------------------------------------------------------------- menus, bars

    Public Class VB6Menu
        Inherits ToolStripMenuItem
        Public Property HelpContextID As Integer
        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property
    End Class

    Public Class VB6MainMenu
        Inherits MenuStrip
    End Class

    ''' <summary>A VB6 toolbar button over a ToolStrip item; Key comes from the designer Tag ("Key"+CR+value+LF).</summary>
    Public Class VB6Button
        Private ReadOnly mItem As ToolStripItem
        Private mKey As String

        Public Sub New(item As ToolStripItem)
            mItem = item
            mKey = TagValue(item.Tag, "Key")
        End Sub

        ''' <summary>A button known only by its key (toolbars drawn by other controls).</summary>
        Public Sub New(key As String)
            mKey = key
        End Sub

        Friend Shared Function TagValue(tag As Object, name As String) As String
            Dim s As String = TryCast(tag, String)
            If s Is Nothing Then Return ""
            For Each pair As String In s.Split(ChrW(10))
                Dim cut As Integer = pair.IndexOf(ChrW(13))
                If cut > 0 AndAlso String.Equals(pair.Substring(0, cut), name, StringComparison.OrdinalIgnoreCase) Then Return pair.Substring(cut + 1)
            Next
            Return ""
        End Function

        Public ReadOnly Property Key As String
            Get
                Return mKey
            End Get
        End Property

        Public ReadOnly Property Item As ToolStripItem
            Get
                Return mItem
            End Get
        End Property

        Public Property Enabled As Boolean
            Get
                Return mItem IsNot Nothing AndAlso mItem.Enabled
            End Get
            Set(value As Boolean)
                If mItem IsNot Nothing Then mItem.Enabled = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mItem IsNot Nothing AndAlso mItem.Available
            End Get
            Set(value As Boolean)
                If mItem IsNot Nothing Then mItem.Visible = value
            End Set
        End Property

        Public Property ToolTipText As String
            Get
                Return If(mItem Is Nothing, "", mItem.ToolTipText)
            End Get
            Set(value As String)
                If mItem IsNot Nothing Then mItem.ToolTipText = value
            End Set
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return If(mItem Is Nothing OrElse mItem.Owner Is Nothing, 0, mItem.Owner.Items.IndexOf(mItem) + 1)
            End Get
        End Property
    End Class

    ''' <summary>VB6 Buttons collection: Item(index from 1, or key).</summary>
    Public Class VB6Buttons
        Private ReadOnly mOwner As VB6Toolbar
        Friend Sub New(owner As VB6Toolbar)
            mOwner = owner
        End Sub
        Default Public ReadOnly Property Item(Index As Object) As VB6Button
            Get
                Dim ts As ToolStrip = mOwner.ToolStrip
                If ts Is Nothing Then Throw New IndexOutOfRangeException("Toolbar has no buttons")
                If TypeOf Index Is String Then
                    For Each it As ToolStripItem In ts.Items
                        If String.Equals(VB6Button.TagValue(it.Tag, "Key"), CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return mOwner.ButtonFor(it)
                    Next
                    Throw New ArgumentException("Element not found: " & CStr(Index))
                End If
                Return mOwner.ButtonFor(ts.Items(CInt(Index) - 1))
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return If(mOwner.ToolStrip Is Nothing, 0, mOwner.ToolStrip.Items.Count)
            End Get
        End Property
    End Class

    ''' <summary>VB6 Toolbar: stands beside the real ToolStrip given by the designer and raises ButtonClick.</summary>
    Public Class VB6Toolbar
        Inherits Control
        Implements ISupportInitialize

        Public Event ButtonClick(ByVal Button As VB6Button)
        Public ReadOnly Buttons As VB6Buttons
        Private mStrip As ToolStrip
        Private ReadOnly mButtons As New Dictionary(Of ToolStripItem, VB6Button)

        Public Sub New()
            Buttons = New VB6Buttons(Me)
        End Sub

        Public Property ButtonHeight As Single
        Public Property ButtonWidth As Single
        Public Property ImageList As VB6ImageList

        ''' <summary>The real tool strip; each of its buttons raises ButtonClick.</summary>
        Public Property ToolStrip As ToolStrip
            Get
                Return mStrip
            End Get
            Set(value As ToolStrip)
                If mStrip IsNot Nothing Then
                    RemoveHandler mStrip.ItemAdded, AddressOf StripItemAdded
                    For Each it As ToolStripItem In mStrip.Items
                        RemoveHandler it.Click, AddressOf ItemClick
                    Next
                End If
                mStrip = value
                If mStrip IsNot Nothing Then
                    AddHandler mStrip.ItemAdded, AddressOf StripItemAdded
                    For Each it As ToolStripItem In mStrip.Items
                        AddHandler it.Click, AddressOf ItemClick
                    Next
                End If
            End Set
        End Property

        Friend Function ButtonFor(it As ToolStripItem) As VB6Button
            Dim b As VB6Button = Nothing
            If Not mButtons.TryGetValue(it, b) Then
                b = New VB6Button(it)
                mButtons(it) = b
            End If
            Return b
        End Function

        Private Sub StripItemAdded(sender As Object, e As ToolStripItemEventArgs)
            RemoveHandler e.Item.Click, AddressOf ItemClick
            AddHandler e.Item.Click, AddressOf ItemClick
        End Sub

        Private Sub ItemClick(sender As Object, e As EventArgs)
            Dim it As ToolStripItem = CType(sender, ToolStripItem)
            If TypeOf it Is ToolStripSeparator OrElse Not it.Enabled Then Return
            RaiseEvent ButtonClick(ButtonFor(it))
        End Sub

        Private Sub BeginInit6() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Private Sub EndInit6() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

    ''' <summary>VB6 Panels collection of a status bar (Item from 1).</summary>
    Public Class VB6Panels
        Private ReadOnly mOwner As VB6StatusBar
        Friend Sub New(owner As VB6StatusBar)
            mOwner = owner
        End Sub
        Default Public ReadOnly Property Item(Index As Object) As ToolStripItem
            Get
                Dim ss As StatusStrip = mOwner.StatusStrip
                If ss Is Nothing Then Throw New IndexOutOfRangeException("Status bar has no panels")
                If TypeOf Index Is String Then
                    For Each it As ToolStripItem In ss.Items
                        If String.Equals(VB6Button.TagValue(it.Tag, "Key"), CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return it
                    Next
                    Throw New ArgumentException("Element not found: " & CStr(Index))
                End If
                Return ss.Items(CInt(Index) - 1)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return If(mOwner.StatusStrip Is Nothing, 0, mOwner.StatusStrip.Items.Count)
            End Get
        End Property
    End Class

    Public Class VB6StatusBar
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Panels As VB6Panels
        Public Property StatusStrip As StatusStrip

        Public Sub New()
            Panels = New VB6Panels(Me)
        End Sub

        Private Sub BeginInit6() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Private Sub EndInit6() Implements ISupportInitialize.EndInit
            ResumeLayout(False)
        End Sub
    End Class

    ' ---------------------------------------------------------------- tree

    Public Class VB6Node
        Inherits TreeNode
        Friend Owner As VB6Nodes
        Private mImage As Object

        Public Property Key As String
            Get
                Return Name
            End Get
            Set(value As String)
                Name = value
            End Set
        End Property

        ''' <summary>VB6 Index: position (from 1) in the tree's Nodes collection.</summary>
        Public Shadows ReadOnly Property Index As Integer
            Get
                Return If(Owner Is Nothing, MyBase.Index + 1, Owner.IndexOf(Me))
            End Get
        End Property

        Public Shadows ReadOnly Property Parent As VB6Node
            Get
                Return TryCast(MyBase.Parent, VB6Node)
            End Get
        End Property

        ''' <summary>VB6 Image: number (from 1) or key of the picture in the tree's image list.</summary>
        Public Property Image As Object
            Get
                Return mImage
            End Get
            Set(value As Object)
                mImage = value
                If TypeOf value Is String Then
                    ImageKey = CStr(value)
                ElseIf value IsNot Nothing Then
                    ImageIndex = CInt(value) - 1
                End If
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return IsExpanded
            End Get
            Set(value As Boolean)
                If value Then Expand() Else Collapse()
            End Set
        End Property

        Public Property Selected As Boolean
            Get
                Return IsSelected
            End Get
            Set(value As Boolean)
                If value AndAlso TreeView IsNot Nothing Then TreeView.SelectedNode = Me
            End Set
        End Property

        Public ReadOnly Property Child As VB6Node
            Get
                Return If(MyBase.Nodes.Count = 0, Nothing, TryCast(MyBase.Nodes(0), VB6Node))
            End Get
        End Property

        Public ReadOnly Property FirstSibling As VB6Node
            Get
                Dim coll As TreeNodeCollection = If(MyBase.Parent IsNot Nothing, MyBase.Parent.Nodes, TreeView?.Nodes)
                Return If(coll Is Nothing OrElse coll.Count = 0, Me, TryCast(coll(0), VB6Node))
            End Get
        End Property
    End Class

    ''' <summary>VB6 Nodes collection: every node of the tree, Item from 1 or by key.</summary>
    Public Class VB6Nodes
        Private ReadOnly mTree As VB6TreeView
        Private ReadOnly mList As New List(Of VB6Node)

        Friend Sub New(tree As VB6TreeView)
            mTree = tree
        End Sub

        Friend Function IndexOf(n As VB6Node) As Integer
            Return mList.IndexOf(n) + 1
        End Function

        Default Public ReadOnly Property Item(Index As Object) As VB6Node
            Get
                If TypeOf Index Is String Then
                    For Each n As VB6Node In mList
                        If n.Name = CStr(Index) Then Return n
                    Next
                    Throw New ArgumentException("Element not found: " & CStr(Index))
                End If
                Dim i As Integer = CInt(Index)
                If i < 1 OrElse i > mList.Count Then Throw New IndexOutOfRangeException("Index out of bounds")
                Return mList(i - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Public Sub Clear()
            mTree.BaseNodes.Clear()
            mList.Clear()
        End Sub

        Public Sub Remove(Index As Object)
            Dim n As VB6Node = Item(Index)
            Dim gone As New List(Of VB6Node)
            Collect(n, gone)
            n.Remove()
            mList.RemoveAll(Function(x) gone.Contains(x))
        End Sub

        Private Shared Sub Collect(n As VB6Node, into As List(Of VB6Node))
            into.Add(n)
            For Each c As TreeNode In n.Nodes
                If TypeOf c Is VB6Node Then Collect(CType(c, VB6Node), into)
            Next
        End Sub

        ''' <summary>VB6 Nodes.Add(relative, relationship, key, text, image, selectedImage).</summary>
        Public Function Add(Optional Relative As Object = Nothing, Optional Relationship As Object = Nothing, Optional Key As Object = Nothing,
                            Optional Text As Object = Nothing, Optional Image As Object = Nothing, Optional SelectedImage As Object = Nothing) As VB6Node
            Dim n As New VB6Node()
            n.Owner = Me
            n.Text = If(Text Is Nothing, "", CStr(Text))
            If Key IsNot Nothing AndAlso CStr(Key) <> "" Then
                For Each x As VB6Node In mList
                    If x.Name = CStr(Key) Then Throw New ArgumentException("Key is not unique in collection")
                Next
                n.Name = CStr(Key)
            End If
            If Image IsNot Nothing Then n.Image = Image
            If SelectedImage IsNot Nothing Then
                If TypeOf SelectedImage Is String Then n.SelectedImageKey = CStr(SelectedImage) Else n.SelectedImageIndex = CInt(SelectedImage) - 1
            ElseIf Image IsNot Nothing AndAlso Not TypeOf Image Is String Then
                n.SelectedImageIndex = CInt(Image) - 1
            End If
            If Relative Is Nothing OrElse (TypeOf Relative Is String AndAlso CStr(Relative) = "") Then
                mTree.BaseNodes.Add(n)
            Else
                Dim rel As VB6Node = If(TypeOf Relative Is VB6Node, CType(Relative, VB6Node), Item(Relative))
                Dim how As Integer = If(Relationship Is Nothing, CInt(MSComctlLib.TreeRelationshipConstants.tvwNext), CInt(Relationship))
                Dim siblings As TreeNodeCollection = If(rel.Parent IsNot Nothing, CType(rel, TreeNode).Parent.Nodes, mTree.BaseNodes)
                Select Case how
                    Case CInt(MSComctlLib.TreeRelationshipConstants.tvwChild) : rel.Nodes.Add(n)
                    Case CInt(MSComctlLib.TreeRelationshipConstants.tvwFirst) : siblings.Insert(0, n)
                    Case CInt(MSComctlLib.TreeRelationshipConstants.tvwLast) : siblings.Add(n)
                    Case CInt(MSComctlLib.TreeRelationshipConstants.tvwPrevious) : siblings.Insert(CType(rel, TreeNode).Index, n)
                    Case Else : siblings.Insert(CType(rel, TreeNode).Index + 1, n)
                End Select
            End If
            mList.Add(n)
            Return n
        End Function
    End Class

    Public Class VB6TreeView
        Inherits TreeView
        Public Event NodeClick(ByVal Node As VB6Node)
        Public Event DblClick()
        Private ReadOnly mNodes As VB6Nodes

        Public Sub New()
            mNodes = New VB6Nodes(Me)
        End Sub

        Public Shadows ReadOnly Property Nodes As VB6Nodes
            Get
                Return mNodes
            End Get
        End Property

        Friend ReadOnly Property BaseNodes As TreeNodeCollection
            Get
                Return MyBase.Nodes
            End Get
        End Property

        Public Property Style As MSComctlLib.TreeStyleConstants

        ''' <summary>VB6 Indentation (pixels here).</summary>
        Public Property Indentation As Integer
            Get
                Return Indent
            End Get
            Set(value As Integer)
                Indent = Math.Max(value, 1)
            End Set
        End Property

        ''' <summary>VB6 LabelEdit: tvwAutomatic (0) lets the user edit labels, tvwManual (1) not.</summary>
        Public Shadows Property LabelEdit As MSComctlLib.LabelEditConstants
            Get
                Return If(MyBase.LabelEdit, MSComctlLib.LabelEditConstants.tvwAutomatic, MSComctlLib.LabelEditConstants.tvwManual)
            End Get
            Set(value As MSComctlLib.LabelEditConstants)
                MyBase.LabelEdit = (value = MSComctlLib.LabelEditConstants.tvwAutomatic)
            End Set
        End Property

        Public Property SelectedItem As VB6Node
            Get
                Return TryCast(SelectedNode, VB6Node)
            End Get
            Set(value As VB6Node)
                SelectedNode = value
            End Set
        End Property

        Public Sub SetFocus()
            Focus()
        End Sub

        Protected Overrides Sub OnNodeMouseClick(e As TreeNodeMouseClickEventArgs)
            MyBase.OnNodeMouseClick(e)
            If e.Button = MouseButtons.Left AndAlso TypeOf e.Node Is VB6Node Then
                SelectedNode = e.Node
                RaiseEvent NodeClick(CType(e.Node, VB6Node))
            End If
        End Sub

        Protected Overrides Sub OnAfterSelect(e As TreeViewEventArgs)
            MyBase.OnAfterSelect(e)
            If e.Action = TreeViewAction.ByKeyboard AndAlso TypeOf e.Node Is VB6Node Then RaiseEvent NodeClick(CType(e.Node, VB6Node))
        End Sub

        Protected Overrides Sub OnNodeMouseDoubleClick(e As TreeNodeMouseClickEventArgs)
            MyBase.OnNodeMouseDoubleClick(e)
            RaiseEvent DblClick()
        End Sub
    End Class

    ' ---------------------------------------------------------------- others

    Public Class VB6ProgressBar
        Inherits ProgressBar
        Private mAlign As AlignConstants

        ''' <summary>VB6 Align: 0 none, 1 top, 2 bottom, 3 left, 4 right.</summary>
        Public Property Align As AlignConstants
            Get
                Return mAlign
            End Get
            Set(value As AlignConstants)
                mAlign = value
                Select Case CInt(value)
                    Case 1 : Dock = DockStyle.Top
                    Case 2 : Dock = DockStyle.Bottom
                    Case 3 : Dock = DockStyle.Left
                    Case 4 : Dock = DockStyle.Right
                    Case Else : Dock = DockStyle.None
                End Select
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Empty here, so VB6 Slider code finds no Min, Max or Change, only the TrackBar's own Minimum,
    ''' Maximum and Scroll; the VB6 Slider has Min, Max, Scroll and Change of its own.
    ''' </summary>
    Public Class VB6Slider
        Inherits TrackBar
    End Class

    Public Class VB6Timer
        Inherits Timer
        ''' <summary>VB6 Timer event (each Interval while Enabled).</summary>
        Public Event Timer()
        Public Property Name6 As String
        Public Property ParentForm As Form

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        Protected Overrides Sub OnTick(e As EventArgs)
            MyBase.OnTick(e)
            RaiseEvent Timer()
        End Sub
    End Class

    ''' <summary>Base of the VB6 objects that are not WinForms controls.</summary>
    Public Class VB6Component
        Inherits Component
        Public Property Name As String
        Public Property Name6 As String
        Public Property ParentForm As Form
    End Class

    Public Class VB6ImageList
        Inherits VB6Component
        Implements ISupportInitialize

        ''' <summary>A VB6 ImageList given where WinForms takes an ImageList (TreeView.ImageList).</summary>
        Public Shared Widening Operator CType(value As VB6ImageList) As ImageList
            Return If(value Is Nothing, Nothing, value.ImageList)
        End Operator

        Public Property ImageList As ImageList
        Private mMaskColor As Color = Color.Silver

        Public Property MaskColor As Color
            Get
                Return mMaskColor
            End Get
            Set(value As Color)
                mMaskColor = value
                If ImageList IsNot Nothing AndAlso Not mInit Then ImageList.TransparentColor = value
            End Set
        End Property

        Private mInit As Boolean

        Private Sub BeginInit6() Implements ISupportInitialize.BeginInit
            mInit = True
        End Sub

        Private Sub EndInit6() Implements ISupportInitialize.EndInit
            mInit = False
            If ImageList IsNot Nothing Then ImageList.TransparentColor = mMaskColor
        End Sub
    End Class

    ''' <summary>VB6 CommonDialog: Action 1 opens the Open dialog, 2 the Save As dialog; with
    ''' CancelError a Cancel raises error 32755.</summary>
    Public Class VB6CommonDialog
        Inherits VB6Component

        Public Property OpenFileDialog As OpenFileDialog
        Public Property SaveFileDialog As SaveFileDialog
        Public Property PrintDialog As PrintDialog
        Public Property ColorDialog As ColorDialog
        Public Property FontDialog As FontDialog
        Public Property FontSize As Single
        Public Property FileName As String = ""
        Public Property CancelError As Boolean
        Public Property DialogTitle As String = ""
        Public Property Filter As String = ""
        Public Property FilterIndex As Integer
        Public Property InitDir As String = ""
        Private mAction As Integer

        Public ReadOnly Property FileTitle As String
            Get
                Return If(String.IsNullOrEmpty(FileName), "", IO.Path.GetFileName(FileName))
            End Get
        End Property

        Public Property Action As Integer
            Get
                Return mAction
            End Get
            Set(value As Integer)
                mAction = value
                Select Case value
                    Case 1
                        If OpenFileDialog Is Nothing Then OpenFileDialog = New OpenFileDialog()
                        RunFileDialog(OpenFileDialog)
                    Case 2
                        If SaveFileDialog Is Nothing Then SaveFileDialog = New SaveFileDialog()
                        RunFileDialog(SaveFileDialog)
                    Case Else
                        ' Actions 3 to 6 throw ArgumentException here, though ColorDialog,
                        ' FontDialog and PrintDialog properties exist. In VB6 those values open
                        ' the Color, Font and Print dialogs and Help.
                        Throw New ArgumentException("Invalid Action value")
                End Select
            End Set
        End Property

        ''' <summary>When set, answers the file dialogs in the user's place (tests): the file name
        ''' chosen, Nothing to cancel.</summary>
        Public Shared Property FileDialogHook As Func(Of FileDialog, String)

        Private Sub RunFileDialog(d As FileDialog)
            d.FileName = If(FileName, "")
            d.Filter = If(Filter, "")
            If FilterIndex > 0 Then d.FilterIndex = FilterIndex
            d.InitialDirectory = If(InitDir, "")
            d.Title = If(DialogTitle, "")
            Dim ok As Boolean
            If FileDialogHook IsNot Nothing Then
                Dim escolhido As String = FileDialogHook(d)
                ok = escolhido IsNot Nothing
                If ok Then d.FileName = escolhido
            Else
                ok = d.ShowDialog(ParentForm) = DialogResult.OK
            End If
            If ok Then
                FileName = d.FileName
                FilterIndex = d.FilterIndex
            ElseIf CancelError Then
                Err.Raise(32755, "CommonDialog", "Cancel was selected.")
            End If
        End Sub
    End Class

    ''' <summary>Base of VB6 windowless shapes and lines: drawn by their container (VB6 twips).</summary>
    Public MustInherit Class VB6LightweightControl
        Inherits VB6Component
        Private mContainer As Control
        Private mBorderColor As Color = SystemColors.WindowText

        Public Property Container As Control
            Get
                Return mContainer
            End Get
            Set(value As Control)
                If mContainer IsNot Nothing Then RemoveHandler mContainer.Paint, AddressOf ContainerPaint
                mContainer = value
                If mContainer IsNot Nothing Then AddHandler mContainer.Paint, AddressOf ContainerPaint
                Refresh()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return mBorderColor
            End Get
            Set(value As Color)
                mBorderColor = value
                Refresh()
            End Set
        End Property

        Protected Initializing As Boolean

        Protected Sub Refresh()
            If Not Initializing Then mContainer?.Invalidate()
        End Sub

        Private Sub ContainerPaint(sender As Object, e As PaintEventArgs)
            Draw(e.Graphics)
        End Sub

        ''' <summary>Draws the shape on its container (each kind draws itself).</summary>
        Protected MustOverride Sub Draw(g As Graphics)
    End Class

    Public Class VB6Shape
        Inherits VB6LightweightControl
        Implements ISupportInitialize
        Private mLeft, mTop, mWidth, mHeight As Single
        Private mFillColor As Color = Color.Empty

        Public Property Left As Single
            Get
                Return mLeft
            End Get
            Set(value As Single)
                mLeft = value : Refresh()
            End Set
        End Property
        Public Property Top As Single
            Get
                Return mTop
            End Get
            Set(value As Single)
                mTop = value : Refresh()
            End Set
        End Property
        Public Property Width As Single
            Get
                Return mWidth
            End Get
            Set(value As Single)
                mWidth = value : Refresh()
            End Set
        End Property
        Public Property Height As Single
            Get
                Return mHeight
            End Get
            Set(value As Single)
                mHeight = value : Refresh()
            End Set
        End Property
        Public Property FillColor As Color
            Get
                Return mFillColor
            End Get
            Set(value As Color)
                mFillColor = value : Refresh()
            End Set
        End Property

        ''' <summary>
        ''' Only a rectangle is drawn, in twips at 15 to a pixel. VB6 Shape also draws squares,
        ''' ovals, circles and rounded forms, chosen by its Shape property, which this class lacks.
        ''' </summary>
        Protected Overrides Sub Draw(g As Graphics)
            Dim r As New Rectangle(CInt(mLeft / 15), CInt(mTop / 15), CInt(mWidth / 15) - 1, CInt(mHeight / 15) - 1)
            If Not mFillColor.IsEmpty Then
                Using b As New SolidBrush(mFillColor)
                    g.FillRectangle(b, r)
                End Using
            End If
            Using p As New Pen(BorderColor)
                g.DrawRectangle(p, r)
            End Using
        End Sub

        Private Sub BeginInit6() Implements ISupportInitialize.BeginInit
            Initializing = True
        End Sub

        Private Sub EndInit6() Implements ISupportInitialize.EndInit
            Initializing = False
            Refresh()
        End Sub
    End Class

    Public Class VB6Line
        Inherits VB6LightweightControl
        Implements ISupportInitialize
        Private mX1, mY1, mX2, mY2 As Single
        Private mBorderWidth As Short = 1

        Public Property X1 As Single
            Get
                Return mX1
            End Get
            Set(value As Single)
                mX1 = value : Refresh()
            End Set
        End Property
        Public Property Y1 As Single
            Get
                Return mY1
            End Get
            Set(value As Single)
                mY1 = value : Refresh()
            End Set
        End Property
        Public Property X2 As Single
            Get
                Return mX2
            End Get
            Set(value As Single)
                mX2 = value : Refresh()
            End Set
        End Property
        Public Property Y2 As Single
            Get
                Return mY2
            End Get
            Set(value As Single)
                mY2 = value : Refresh()
            End Set
        End Property
        Public Property BorderWidth As Short
            Get
                Return mBorderWidth
            End Get
            Set(value As Short)
                mBorderWidth = value : Refresh()
            End Set
        End Property

        Protected Overrides Sub Draw(g As Graphics)
            Using p As New Pen(BorderColor, Math.Max(1, CInt(mBorderWidth)))
                g.DrawLine(p, mX1 / 15, mY1 / 15, mX2 / 15, mY2 / 15)
            End Using
        End Sub

        Private Sub BeginInit6() Implements ISupportInitialize.BeginInit
            Initializing = True
        End Sub

        Private Sub EndInit6() Implements ISupportInitialize.EndInit
            Initializing = False
            Refresh()
        End Sub
    End Class

    Public Class VB6UserControl
        Inherits UserControl
        Private mAlign As AlignConstants

        ''' <summary>VB6 Align: 0 none, 1 top, 2 bottom, 3 left, 4 right.</summary>
        Public Property Align As AlignConstants
            Get
                Return mAlign
            End Get
            Set(value As AlignConstants)
                mAlign = value
                Select Case CInt(value)
                    Case 1 : Dock = DockStyle.Top
                    Case 2 : Dock = DockStyle.Bottom
                    Case 3 : Dock = DockStyle.Left
                    Case 4 : Dock = DockStyle.Right
                    Case Else : Dock = DockStyle.None
                End Select
            End Set
        End Property

        ''' <summary>VB6 AutoRedraw: keep the drawing in a buffer (double buffering here).</summary>
        Public Property AutoRedraw As Boolean
            Get
                Return DoubleBuffered
            End Get
            Set(value As Boolean)
                DoubleBuffered = value
            End Set
        End Property
    End Class

    ''' <summary>Common base of VB6 controls measured in twips (Left/Top/Width/Height, 15 twips a pixel),
    ''' the scale of the forms that hold them.</summary>
    Public Class VB6Control
        Inherits Control

        ''' <summary>VB6 Container: the control (frame, tab page, form) that holds this one.</summary>
        Public Shadows Property Container As Control
            Get
                Return Parent
            End Get
            Set(value As Control)
                value.Controls.Add(Me)
                BringToFront()
            End Set
        End Property

        Public Shadows Property Left As Integer
            Get
                Return MyBase.Left * 15
            End Get
            Set(value As Integer)
                MyBase.Left = value \ 15
            End Set
        End Property

        Public Shadows Property Top As Integer
            Get
                Return MyBase.Top * 15
            End Get
            Set(value As Integer)
                MyBase.Top = value \ 15
            End Set
        End Property

        ' A size worked out in twips from a container measured in pixels (frame.Height - 1200) can
        ' come out below zero; such a size is ignored and the control keeps its own.
        Public Shadows Property Width As Integer
            Get
                Return MyBase.Width * 15
            End Get
            Set(value As Integer)
                If value > 0 Then MyBase.Width = value \ 15
            End Set
        End Property

        Public Shadows Property Height As Integer
            Get
                Return MyBase.Height * 15
            End Get
            Set(value As Integer)
                If value > 0 Then MyBase.Height = value \ 15
            End Set
        End Property
    End Class

End Namespace
