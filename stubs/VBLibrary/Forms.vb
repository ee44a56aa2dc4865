' Stand-in for the VB6 migration runtime VBLibrary: the VB6 form bases (VB6Form, VB6MdiForm) with
' the VB6 life cycle (Load, Activate, QueryUnload/Unload with Cancel, Show modal/modeless, MDI
' children), and the VisualBasic6_Support globals (Screen6, App6, Printer6).
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System.Drawing
Imports System.Reflection
Imports VBLibrary.VBRUN

Namespace VBLibrary

    Public Class VB6Form
        Inherits Form

        ''' <summary>The tool tip the converted designers call (Me.ToolTip1.SetToolTip).</summary>
        Public ToolTip1 As New ToolTip()

        Public Shadows Event Activate()
        Public Event QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short)
        Public Event Unload(ByRef Cancel As Short)

        Private mInitializing As Boolean
        Private mLoaded As Boolean
        Private mInLoad As Boolean
        Private mPendingUnload As Boolean
        Private mUnloadByCode As Boolean
        Private mUnloaded As Boolean
        Private mActivatedOnce As Boolean
        Private mShowingModal As Boolean
        Private mHidingModal As Boolean
        Private mMousePointer As MousePointerConstants
        Private mBorderStyle As FormBorderStyleConstants = CType(2, FormBorderStyleConstants)

        Public Property HelpContextID As Integer
        Public Property MDIChild As Boolean
        ''' <summary>As in VB6, a form measures its inside in twips unless it sets another scale.</summary>
        Public Property ScaleMode As ScaleModeConstants = ScaleModeConstants.vbTwips
        Public Property DrawStyle As DrawStyleConstants

        ''' <summary>Overridden by each converted form: builds the controls and the control arrays.</summary>
        Protected Overridable Sub InitializeComponents()
            ObjectIsInitializing = True
            ObjectIsInitializing = False
        End Sub

        ''' <summary>True while the form builds its controls; when it turns False the control arrays
        ''' found in the form's fields are joined to the form's indexed handlers.</summary>
        Public Property ObjectIsInitializing As Boolean
            Get
                Return mInitializing
            End Get
            Set(value As Boolean)
                Dim wasInitializing As Boolean = mInitializing
                mInitializing = value
                If value AndAlso Not wasInitializing Then mInitDepth += 1
                If wasInitializing AndAlso Not value Then
                    mInitDepth -= 1
                    HookControlArrays(Me)
                End If
            End Set
        End Property

        <ThreadStatic> Private Shared mInitDepth As Integer

        ''' <summary>True while a form builds its controls: the controls raise no VB6 events
        ''' (Change, Click) for the values the designer sets, as in VB6.</summary>
        Friend Shared ReadOnly Property Initializing As Boolean
            Get
                Return mInitDepth > 0
            End Get
        End Property

        ''' <summary>Joins every VB6ControlArray field of owner to owner's methods named
        ''' &lt;field&gt;_&lt;Event&gt;(ByRef Index As Short, ...).</summary>
        Friend Shared Sub HookControlArrays(owner As Object)
            Dim t As Type = owner.GetType()
            Dim seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            While t IsNot Nothing AndAlso t IsNot GetType(VB6Form)
                For Each f As FieldInfo In t.GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
                    If Not GetType(IVB6ControlArray).IsAssignableFrom(f.FieldType) Then Continue For
                    If Not seen.Add(f.Name) Then Continue For
                    Dim arr As IVB6ControlArray = TryCast(f.GetValue(owner), IVB6ControlArray)
                    If arr IsNot Nothing Then arr.AttachHandlers(owner, f.Name)
                Next
                t = t.BaseType
            End While
        End Sub

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public Shadows Property BorderStyle As FormBorderStyleConstants
            Get
                Return mBorderStyle
            End Get
            Set(value As FormBorderStyleConstants)
                mBorderStyle = value
                Select Case CInt(value)
                    Case 0 : FormBorderStyle = FormBorderStyle.None
                    Case 1 : FormBorderStyle = FormBorderStyle.FixedSingle
                    Case 3 : FormBorderStyle = FormBorderStyle.FixedDialog
                    Case 4 : FormBorderStyle = FormBorderStyle.FixedToolWindow
                    Case 5 : FormBorderStyle = FormBorderStyle.SizableToolWindow
                    Case Else : FormBorderStyle = FormBorderStyle.Sizable
                End Select
            End Set
        End Property

        Public Property MaxButton As Boolean
            Get
                Return MaximizeBox
            End Get
            Set(value As Boolean)
                MaximizeBox = value
            End Set
        End Property

        Public Property MinButton As Boolean
            Get
                Return MinimizeBox
            End Get
            Set(value As Boolean)
                MinimizeBox = value
            End Set
        End Property

        Public ReadOnly Property ScaleWidth As Integer
            Get
                Return ClientSize.Width * ScaleFactor()
            End Get
        End Property

        Public ReadOnly Property ScaleHeight As Integer
            Get
                Return ClientSize.Height * ScaleFactor()
            End Get
        End Property

        Public ReadOnly Property ScaleLeft As Integer
            Get
                Return 0
            End Get
        End Property

        Private Function ScaleFactor() As Integer
            Return If(ScaleMode = ScaleModeConstants.vbTwips, 15, 1)
        End Function

        Public ReadOnly Property hWnd As Integer
            Get
                Return Handle.ToInt32()
            End Get
        End Property

        ''' <summary>VB6 MousePointer: the form's cursor (vbHourglass = wait cursor).</summary>
        Public Property MousePointer As MousePointerConstants
            Get
                Return mMousePointer
            End Get
            Set(value As MousePointerConstants)
                mMousePointer = value
                Cursor = VB6Cursor(CInt(value))
                If value = MousePointerConstants.vbDefault Then UseWaitCursor = False
            End Set
        End Property

        Friend Shared Function VB6Cursor(pointer As Integer) As Cursor
            Select Case pointer
                Case 11 : Return Cursors.WaitCursor
                Case 13 : Return Cursors.AppStarting
                Case 1 : Return Cursors.Arrow
                Case 2 : Return Cursors.Cross
                Case 3 : Return Cursors.IBeam
                Case 12 : Return Cursors.No
                Case 15 : Return Cursors.SizeAll
                Case Else : Return Cursors.Default
            End Select
        End Function

        ''' <summary>Finds a control of the form by name (VB6 Controls("name")).</summary>
        Public Function Controls6(name As String) As Object
            Dim found As Control() = Controls.Find(name, True)
            If found.Length > 0 Then Return found(0)
            ' A WithEvents control is a property over a hidden field.
            For Each p As PropertyInfo In Me.GetType().GetProperties(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
                If p.GetIndexParameters().Length = 0 AndAlso String.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase) AndAlso GetType(Control).IsAssignableFrom(p.PropertyType) Then Return p.GetValue(Me, Nothing)
            Next
            Throw New ArgumentException("Controle não encontrado: " & name)
        End Function

        ''' <summary>VB6 Show: 1 (vbModal) shows the form as a dialog, 0 modeless (an MDI child goes
        ''' into the MDI form).</summary>
        Public Overloads Sub Show(Modal As Integer, Optional OwnerForm As Object = Nothing)
            If IsDisposed Then Return
            If Modal = FormShowConstants.vbModal Then
                If Visible Then Throw New InvalidOperationException("Form already displayed; can't show modally")
                mShowingModal = True
                mHidingModal = False
                Try
                    Dim owner As IWin32Window = TryCast(OwnerForm, IWin32Window)
                    If owner Is Nothing Then ShowDialog() Else ShowDialog(owner)
                Finally
                    mShowingModal = False
                    mHidingModal = False
                End Try
                If mUnloaded AndAlso Not IsDisposed Then Dispose()
                ' As on Windows, the MDI window's active child is activated again when the modal
                ' form closes (Mono does not do it), and its Activated/Activate handlers run.
                Dim mdi = Application.OpenForms.OfType(Of VB6MdiForm)().FirstOrDefault()
                Dim filho = If(mdi Is Nothing, Nothing, TryCast(mdi.ActiveMdiChild, VB6Form))
                If filho IsNot Nothing AndAlso filho IsNot Me AndAlso Not filho.IsDisposed Then filho.OnActivated(EventArgs.Empty)
            Else
                Dim owner As Form = TryCast(OwnerForm, Form)
                If Visible Then
                    If WindowState = FormWindowState.Minimized Then WindowState = FormWindowState.Normal
                    BringToFront()
                    MyBase.Activate()
                ElseIf owner IsNot Nothing AndAlso Not MDIChild Then
                    MyBase.Show(owner)
                Else
                    MyBase.Show()
                End If
            End If
        End Sub

        Protected Overrides Sub SetVisibleCore(value As Boolean)
            ' Hide on a modal form ends ShowDialog but, as in VB6, leaves the form loaded.
            mHidingModal = Not value AndAlso (mShowingModal OrElse Modal) AndAlso Not mUnloadByCode
            If value AndAlso MDIChild AndAlso Not mShowingModal AndAlso Not Modal AndAlso MdiParent Is Nothing AndAlso Not TypeOf Me Is VB6MdiForm Then
                Dim mdi As VB6MdiForm = VB6MdiForm.Current
                If mdi IsNot Nothing AndAlso Not mdi.IsDisposed AndAlso mdi IsNot Me Then MdiParent = mdi
            End If
            MyBase.SetVisibleCore(value)
        End Sub

        ''' <summary>VB6 Load statement: raises Load once without showing the form.</summary>
        Friend Sub Load6()
            If IsDisposed OrElse mLoaded Then Return
            OnLoad(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            If mLoaded Then Return
            mLoaded = True
            mInLoad = True
            Try
                MyBase.OnLoad(e)
            Finally
                mInLoad = False
            End Try
            If mPendingUnload Then
                mPendingUnload = False
                If Modal OrElse mShowingModal Then
                    mUnloadByCode = True
                    DialogResult = DialogResult.Cancel
                ElseIf IsHandleCreated Then
                    BeginInvoke(New MethodInvoker(AddressOf Unload6))
                Else
                    Unload6()
                End If
            End If
        End Sub

        ''' <summary>VB6 Resize: raised when the form is sized by the user or by code, not when it fits
        ''' itself to its controls (AutoSize) - a handler that fits the controls to the form would then
        ''' shrink them again each time, to nothing.</summary>
        Public Shadows Event Resize As EventHandler
        Private mFitting As Boolean

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            Dim wasFitting As Boolean = mFitting
            mFitting = True
            Try
                MyBase.OnLayout(e)
            Finally
                mFitting = wasFitting
            End Try
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            If Not mFitting Then RaiseEvent Resize(Me, e)
        End Sub

        Protected Overrides Sub OnActivated(e As EventArgs)
            MyBase.OnActivated(e)
            mActivatedOnce = True
            RaiseEvent Activate()
        End Sub

        Protected Overrides Sub OnShown(e As EventArgs)
            ' Mono's ShowDialog disables every open form, this one too when Load6 loaded it before
            ' Show 1; a form cannot be shown modally while disabled, so it is enabled again here.
            If mShowingModal AndAlso Not Enabled Then Enabled = True
            MyBase.OnShown(e)
            If Not mActivatedOnce Then
                mActivatedOnce = True
                RaiseEvent Activate()
            End If
        End Sub

        ''' <summary>Raises QueryUnload then Unload; True when neither cancelled.</summary>
        Private Function RaiseUnloadEvents(mode As Short) As Boolean
            Dim cancel As Short = 0
            RaiseEvent QueryUnload(cancel, mode)
            If cancel <> 0 Then Return False
            RaiseEvent Unload(cancel)
            Return cancel = 0
        End Function

        Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
            MyBase.OnFormClosing(e)
            If e.Cancel OrElse mUnloaded OrElse mHidingModal Then Return
            Dim mode As Short = 0
            If mUnloadByCode Then
                mode = QueryUnloadConstants.vbFormCode
            ElseIf e.CloseReason = CloseReason.MdiFormClosing Then
                mode = 4
            ElseIf e.CloseReason = CloseReason.FormOwnerClosing Then
                mode = 5
            End If
            mUnloadByCode = False
            If RaiseUnloadEvents(mode) Then
                mUnloaded = True
            Else
                e.Cancel = True
            End If
        End Sub

        Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
            mUnloaded = True
            MyBase.OnFormClosed(e)
        End Sub

        ''' <summary>VB6 Unload statement on this form.</summary>
        Friend Sub Unload6()
            If IsDisposed OrElse mUnloaded Then Return
            If mInLoad Then
                mPendingUnload = True
                Return
            End If
            If Not mLoaded Then
                Dispose()
                Return
            End If
            If Visible Then
                mUnloadByCode = True
                If Modal OrElse mShowingModal Then
                    DialogResult = DialogResult.Cancel
                    If Visible AndAlso Not mUnloaded Then Close()
                Else
                    Close()
                End If
                mUnloadByCode = False
            ElseIf RaiseUnloadEvents(QueryUnloadConstants.vbFormCode) Then
                mUnloaded = True
                If Not (Modal OrElse mShowingModal) Then Dispose()
            End If
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso ToolTip1 IsNot Nothing Then ToolTip1.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class VB6MdiForm
        Inherits VB6Form

        Friend Shared Current As VB6MdiForm

        Public Sub New()
            MyBase.New()
            IsMdiContainer = True
            ' Its inside stays in pixels: the children size themselves from it (Me.Width =
            ' FMDI.ScaleWidth - 120), and a form's own Width and Height are in pixels here.
            ScaleMode = ScaleModeConstants.vbPixels
            Current = Me
        End Sub

        ''' <summary>VB6 MDIForm.ActiveForm: the active MDI child, Nothing when no child is open.</summary>
        Public Shadows ReadOnly Property ActiveForm As Form
            Get
                Return ActiveMdiChild
            End Get
        End Property

        Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
            MyBase.OnFormClosed(e)
            If Current Is Me Then Current = Nothing
        End Sub
    End Class

End Namespace

''' <summary>VB6 global objects of the migration runtime: Screen, App and Printer.</summary>
Public Module VisualBasic6_Support

    Private mInitialized As Boolean

    ''' <summary>Library start-up: the program runs with the Brazilian locale (dd/mm/yyyy dates,
    ''' comma decimals) as the VB6 program did on its Windows.</summary>
    Public Sub EnsureVB6LibraryInitialization()
        If mInitialized Then Return
        mInitialized = True
        Dim pt As Globalization.CultureInfo = VBLibrary.VB6Methods.PtBR
        Threading.Thread.CurrentThread.CurrentCulture = pt
        Globalization.CultureInfo.DefaultThreadCurrentCulture = pt
    End Sub

    Public ReadOnly Screen6 As New VB6Screen()
    Public ReadOnly App6 As New VB6App()
    Public ReadOnly Printer6 As New VB6Printer()

    Public Class VB6Screen
        Private mPointer As Integer

        ''' <summary>Global wait cursor for the whole application.</summary>
        Public Property MousePointer As VBLibrary.VBRUN.MousePointerConstants
            Get
                Return CType(mPointer, VBLibrary.VBRUN.MousePointerConstants)
            End Get
            Set(value As VBLibrary.VBRUN.MousePointerConstants)
                mPointer = CInt(value)
                Dim c As Cursor = VBLibrary.VB6Form.VB6Cursor(mPointer)
                Cursor.Current = c
                Application.UseWaitCursor = (c Is Cursors.WaitCursor)
            End Set
        End Property

        Public ReadOnly Property Width As Integer
            Get
                Return Screen.PrimaryScreen.Bounds.Width
            End Get
        End Property

        Public ReadOnly Property Height As Integer
            Get
                Return Screen.PrimaryScreen.Bounds.Height
            End Get
        End Property
    End Class

    Public Class VB6App
        Public Property HelpFile As String = ""

        Private mMutex As Threading.Mutex
        Private mPrev As Boolean?

        ''' <summary>True when another instance of the program holds the program's named mutex.</summary>
        Public ReadOnly Property PrevInstance As Boolean
            Get
                If Not mPrev.HasValue Then
                    Dim createdNew As Boolean
                    mMutex = New Threading.Mutex(True, "VB6App_" & IO.Path.GetFileNameWithoutExtension(Application.ExecutablePath), createdNew)
                    mPrev = Not createdNew
                End If
                Return mPrev.Value
            End Get
        End Property

        ''' <summary>Folder of the program.</summary>
        Public ReadOnly Property Path As String
            Get
                Return IO.Path.GetDirectoryName(Application.ExecutablePath)
            End Get
        End Property
    End Class

    Public Class VB6Printer
        ''' <summary>Port of the default printer, for the "printer not on line" messages.</summary>
        Public ReadOnly Property Port As String
            Get
                Try
                    Dim ps As New Drawing.Printing.PrinterSettings()
                    Return ps.PrinterName
                Catch ex As Exception
                    Return ""
                End Try
            End Get
        End Property
    End Class
End Module
