' Stand-in for the VB6 migration runtime VBLibrary: VB6 control arrays. The index of an element is
' the number at the end of its name (optRep_003 is 3); the elements' events are raised on the
' form's methods named <array>_<Event>(ByRef Index As Short[, ...]), found by name without case.
Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.Windows.Forms

Namespace VBLibrary

    Friend Interface IVB6ControlArray
        Sub AttachHandlers(owner As Object, fieldName As String)
    End Interface

    Public Class VB6ControlArray(Of T)
        Implements IVB6ControlArray, IEnumerable(Of T)

        Private ReadOnly mItems As New SortedDictionary(Of Integer, T)
        Private ReadOnly mSinks As New List(Of HandlerInfo)

        Private Class HandlerInfo
            Public Owner As Object
            Public Method As MethodInfo
            Public EventName As String
        End Class

        Public Sub New(ParamArray items() As T)
            If items Is Nothing Then Return
            Dim pos As Integer = 0
            For Each it As T In items
                If it Is Nothing Then Continue For
                Dim idx As Integer = IndexFromName(NameOf_(it))
                If idx < 0 OrElse mItems.ContainsKey(idx) Then idx = pos
                While mItems.ContainsKey(idx)
                    idx += 1
                End While
                mItems(idx) = it
                pos = idx + 1
            Next
        End Sub

        Private Shared Function NameOf_(item As Object) As String
            Dim p As PropertyInfo = item.GetType().GetProperty("Name", BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.FlattenHierarchy, Nothing, GetType(String), Type.EmptyTypes, Nothing)
            If p Is Nothing Then Return Nothing
            Return TryCast(p.GetValue(item, Nothing), String)
        End Function

        Private Shared Function IndexFromName(name As String) As Integer
            If String.IsNullOrEmpty(name) Then Return -1
            Dim i As Integer = name.Length
            While i > 0 AndAlso Char.IsDigit(name(i - 1))
                i -= 1
            End While
            If i = name.Length OrElse i = 0 OrElse name(i - 1) <> "_"c Then Return -1
            Return Integer.Parse(name.Substring(i))
        End Function

        ''' <summary>The element with VB6 index Index.</summary>
        Default Public ReadOnly Property Item(Index As Integer) As T
            Get
                Dim v As T = Nothing
                If Not mItems.TryGetValue(Index, v) Then Throw New IndexOutOfRangeException("Control array element '" & Index & "' doesn't exist")
                Return v
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mItems.Count
            End Get
        End Property

        Public Function LBound() As Integer
            Return If(mItems.Count = 0, 0, mItems.Keys.First())
        End Function

        Public Function UBound() As Integer
            Return If(mItems.Count = 0, -1, mItems.Keys.Last())
        End Function

        ''' <summary>VB6 Load ctl(Index): a new, hidden element copied from the lowest-indexed one.</summary>
        Public Sub Load(Index As Integer)
            If mItems.ContainsKey(Index) Then Throw New InvalidOperationException("Object already loaded")
            If mItems.Count = 0 Then Throw New InvalidOperationException("Control array has no element to copy")
            Dim model As T = mItems(mItems.Keys.First())
            Dim item As T = CType(Activator.CreateInstance(model.GetType()), T)
            Dim baseName As String = NameOf_(model)
            If baseName IsNot Nothing Then
                Dim cut As Integer = baseName.LastIndexOf("_"c)
                Dim stem As String = If(cut >= 0, baseName.Substring(0, cut), baseName)
                SetProp(item, "Name", stem & "_" & Index.ToString("000"))
            End If
            Dim mc As Control = TryCast(model, Control)
            Dim ic As Control = TryCast(item, Control)
            If mc IsNot Nothing AndAlso ic IsNot Nothing Then
                ' Only the property names in this list are copied, and each only when the model
                ' has it and it can be read and written, so Tag and any other unlisted property
                ' keep the new object's defaults. VB6 Load instead gives the new element every
                ' property of the lowest-indexed element except Visible, Index and TabIndex.
                For Each pn As String In New String() {"Font", "ForeColor", "BackColor", "Size", "Location", "Text", "Enabled", "AutoSize", "BackStyle", "Appearance", "BorderStyle", "TextAlign", "Sorted", "CheckOnClick", "SelectionMode", "Style", "DropDownStyle", "IntegralHeight", "Anchor", "FlatStyle", "UseVisualStyleBackColor"}
                    CopyProp(model, item, pn)
                Next
                ic.Visible = False
                If mc.Parent IsNot Nothing Then
                    mc.Parent.Controls.Add(ic)
                    ic.BringToFront()
                End If
            Else
                Dim mm As ToolStripItem = TryCast(model, ToolStripItem)
                Dim im As ToolStripItem = TryCast(item, ToolStripItem)
                If mm IsNot Nothing AndAlso im IsNot Nothing Then
                    im.Text = mm.Text
                    im.Visible = False
                    Dim owner As ToolStripItemCollection = If(mm.OwnerItem IsNot Nothing, CType(mm.OwnerItem, ToolStripDropDownItem).DropDownItems, mm.Owner?.Items)
                    owner?.Add(im)
                End If
            End If
            mItems(Index) = item
            For Each h As HandlerInfo In mSinks
                Hook(item, Index, h)
            Next
        End Sub

        ''' <summary>VB6 Unload ctl(Index): removes an element created by Load.</summary>
        Public Sub UnLoad(Index As Integer)
            Dim item As T = Nothing
            ' An index that holds no element returns silently here, whereas VB6 Unload raises an
            ' error for an element that does not exist.
            If Not mItems.TryGetValue(Index, item) Then Return
            ' Any element is removed here, including those the array was constructed with, whereas
            ' VB6 allows Unload only for elements added by Load and raises an error for elements
            ' created at design time.
            mItems.Remove(Index)
            Dim c As Control = TryCast(item, Control)
            If c IsNot Nothing Then
                c.Parent?.Controls.Remove(c)
                c.Dispose()
            Else
                Dim ti As ToolStripItem = TryCast(item, ToolStripItem)
                If ti IsNot Nothing Then ti.Dispose()
            End If
        End Sub

        Private Shared Sub SetProp(target As Object, name As String, value As Object)
            Dim p As PropertyInfo = FindProp(target.GetType(), name)
            If p IsNot Nothing AndAlso p.CanWrite Then p.SetValue(target, value, Nothing)
        End Sub

        Private Shared Function FindProp(t As Type, name As String) As PropertyInfo
            While t IsNot Nothing
                Dim p As PropertyInfo = t.GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.DeclaredOnly)
                If p IsNot Nothing AndAlso p.GetIndexParameters().Length = 0 Then Return p
                t = t.BaseType
            End While
            Return Nothing
        End Function

        Private Shared Sub CopyProp(source As Object, target As Object, name As String)
            Dim p As PropertyInfo = FindProp(source.GetType(), name)
            If p Is Nothing OrElse Not p.CanRead OrElse Not p.CanWrite Then Return
            Try
                p.SetValue(target, p.GetValue(source, Nothing), Nothing)
            Catch ex As TargetInvocationException
            End Try
        End Sub

        ''' <summary>Finds owner's methods named fieldName_Event and raises them from the elements' events.</summary>
        Private Sub AttachHandlers(owner As Object, fieldName As String) Implements IVB6ControlArray.AttachHandlers
            Dim prefix As String = fieldName & "_"
            Dim t As Type = owner.GetType()
            Dim seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            While t IsNot Nothing AndAlso t IsNot GetType(Form)
                For Each m As MethodInfo In t.GetMethods(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
                    If Not m.Name.StartsWith(prefix, StringComparison.OrdinalIgnoreCase) Then Continue For
                    Dim ps As ParameterInfo() = m.GetParameters()
                    If ps.Length = 0 Then Continue For
                    Dim pt As Type = If(ps(0).ParameterType.IsByRef, ps(0).ParameterType.GetElementType(), ps(0).ParameterType)
                    If pt IsNot GetType(Short) AndAlso pt IsNot GetType(Integer) Then Continue For
                    Dim evName As String = m.Name.Substring(prefix.Length)
                    If Not seen.Add(evName) Then Continue For
                    Dim h As New HandlerInfo With {.Owner = owner, .Method = m, .EventName = evName}
                    mSinks.Add(h)
                    For Each kv As KeyValuePair(Of Integer, T) In mItems
                        Hook(kv.Value, kv.Key, h)
                    Next
                Next
                t = t.BaseType
            End While
        End Sub

        Private Shared Sub Hook(item As T, index As Integer, h As HandlerInfo)
            If item Is Nothing Then Return
            Dim ev As EventInfo = FindEvent(item.GetType(), h.EventName)
            If ev Is Nothing Then Return
            Dim sink As New ArrayEventSink(h.Owner, h.Method, index)
            Dim d As [Delegate] = sink.MakeDelegate(ev.EventHandlerType)
            If d IsNot Nothing Then ev.AddEventHandler(item, d)
        End Sub

        Private Shared Function FindEvent(t As Type, name As String) As EventInfo
            While t IsNot Nothing
                For Each ev As EventInfo In t.GetEvents(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.DeclaredOnly)
                    If String.Equals(ev.Name, name, StringComparison.OrdinalIgnoreCase) Then Return ev
                Next
                t = t.BaseType
            End While
            Return Nothing
        End Function

        Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return mItems.Values.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>Receives one element's event and calls the form's indexed handler.</summary>
    Friend Class ArrayEventSink
        Private ReadOnly mOwner As Object
        Private ReadOnly mMethod As MethodInfo
        Private ReadOnly mIndex As Integer

        Public Sub New(owner As Object, method As MethodInfo, index As Integer)
            mOwner = owner : mMethod = method : mIndex = index
        End Sub

        Public Function MakeDelegate(delegateType As Type) As [Delegate]
            Dim inv As MethodInfo = delegateType.GetMethod("Invoke")
            Dim ps As ParameterInfo() = inv.GetParameters()
            Dim name As String
            If ps.Length = 0 Then
                name = "On0"
            ElseIf ps.Length = 1 AndAlso ps(0).ParameterType Is GetType(Short).MakeByRefType() Then
                name = "OnS"
            ElseIf ps.Length = 2 AndAlso ps(0).ParameterType Is GetType(Short).MakeByRefType() AndAlso ps(1).ParameterType Is GetType(Short).MakeByRefType() Then
                name = "OnSS"
            ElseIf ps.Length = 2 AndAlso GetType(EventArgs).IsAssignableFrom(ps(1).ParameterType) AndAlso Not ps(1).ParameterType.IsByRef Then
                name = "OnEA"
            ElseIf ps.Length = 1 AndAlso Not ps(0).ParameterType.IsValueType Then
                name = "On1"
            Else
                Return Nothing
            End If
            Return [Delegate].CreateDelegate(delegateType, Me, GetType(ArrayEventSink).GetMethod(name, BindingFlags.Instance Or BindingFlags.Public))
        End Function

        Public Sub On0()
            Call_(New Object() {})
        End Sub

        Public Sub On1(arg As Object)
            Call_(New Object() {arg})
        End Sub

        Public Sub OnS(ByRef a As Short)
            Dim extra As Object() = {a}
            Call_(extra)
            a = CShort(extra(0))
        End Sub

        Public Sub OnSS(ByRef a As Short, ByRef b As Short)
            Dim extra As Object() = {a, b}
            Call_(extra)
            a = CShort(extra(0)) : b = CShort(extra(1))
        End Sub

        Public Sub OnEA(sender As Object, e As EventArgs)
            Dim ic As ItemCheckEventArgs = TryCast(e, ItemCheckEventArgs)
            If ic IsNot Nothing Then
                Call_(New Object() {CShort(ic.Index)})
            Else
                Call_(New Object() {})
            End If
        End Sub

        ''' <summary>Calls the handler with (Index, extra...) and copies ByRef values back into extra.</summary>
        Private Sub Call_(extra As Object())
            Dim ps As ParameterInfo() = mMethod.GetParameters()
            Dim args(ps.Length - 1) As Object
            For i As Integer = 0 To ps.Length - 1
                Dim pt As Type = If(ps(i).ParameterType.IsByRef, ps(i).ParameterType.GetElementType(), ps(i).ParameterType)
                Dim v As Object
                If i = 0 Then
                    v = mIndex
                ElseIf i - 1 < extra.Length Then
                    v = extra(i - 1)
                ElseIf ps(i).IsOptional Then
                    v = ps(i).DefaultValue
                Else
                    v = Nothing
                End If
                If v IsNot Nothing AndAlso pt IsNot GetType(Object) AndAlso Not pt.IsInstanceOfType(v) AndAlso TypeOf v Is IConvertible Then v = Convert.ChangeType(v, pt)
                If v Is Nothing AndAlso pt.IsValueType Then v = Activator.CreateInstance(pt)
                args(i) = v
            Next
            Try
                mMethod.Invoke(mOwner, args)
            Catch ex As TargetInvocationException When ex.InnerException IsNot Nothing
                Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            End Try
            For i As Integer = 1 To Math.Min(ps.Length - 1, extra.Length)
                If ps(i).ParameterType.IsByRef Then extra(i - 1) = args(i)
            Next
        End Sub
    End Class

End Namespace
