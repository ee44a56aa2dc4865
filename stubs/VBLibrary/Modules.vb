' Stand-in for the VB6 migration runtime VBLibrary: the VB6 functions of the runtime modules
' (VB6Methods, VB6VariantMethods, VB6ArrayMethods, VB6FileMethods, VB6SpecialMethods, VB6Support)
' with VB6 semantics under the Brazilian locale (dd/mm/yyyy, comma decimals), and the VB6
' fixed-length string (FixedString, VB6FixedString).
Option Strict Off
Option Explicit On

Imports System.Globalization
Imports System.Text
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime.CompilerServices

Namespace VBLibrary

    Public Module VB6Methods

        ''' <summary>The locale the VB6 program ran under.</summary>
        Public ReadOnly PtBR As CultureInfo = CultureInfo.ReadOnly(New CultureInfo("pt-BR"))

        ''' <summary>When set (tests), MsgBox6 calls it with (prompt, style, title) instead of
        ''' showing a message box, and returns its answer.</summary>
        Public MsgBoxHook As Func(Of String, MsgBoxStyle, String, MsgBoxResult)

        ''' <summary>VB6 MsgBox.</summary>
        Public Function MsgBox6(Prompt As Object, Optional Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional Title As Object = Nothing) As MsgBoxResult
            Dim text As String = If(Prompt Is Nothing OrElse IsDBNull(Prompt), "", CStr(Prompt))
            Dim caption As String = If(Title Is Nothing OrElse IsDBNull(Title), Application.ProductName, CStr(Title))
            Dim hook As Func(Of String, MsgBoxStyle, String, MsgBoxResult) = MsgBoxHook
            If hook IsNot Nothing Then Return hook(text, Buttons, caption)
            Dim btn As MessageBoxButtons
            Select Case CInt(Buttons) And 7
                Case 1 : btn = MessageBoxButtons.OKCancel
                Case 2 : btn = MessageBoxButtons.AbortRetryIgnore
                Case 3 : btn = MessageBoxButtons.YesNoCancel
                Case 4 : btn = MessageBoxButtons.YesNo
                Case 5 : btn = MessageBoxButtons.RetryCancel
                Case Else : btn = MessageBoxButtons.OK
            End Select
            Dim icon As MessageBoxIcon
            Select Case CInt(Buttons) And &H70
                Case &H10 : icon = MessageBoxIcon.Error
                Case &H20 : icon = MessageBoxIcon.Question
                Case &H30 : icon = MessageBoxIcon.Warning
                Case &H40 : icon = MessageBoxIcon.Information
                Case Else : icon = MessageBoxIcon.None
            End Select
            Dim def As MessageBoxDefaultButton
            Select Case CInt(Buttons) And &H300
                Case &H100 : def = MessageBoxDefaultButton.Button2
                Case &H200 : def = MessageBoxDefaultButton.Button3
                Case Else : def = MessageBoxDefaultButton.Button1
            End Select
            Dim owner As Form = Form.ActiveForm
            Dim r As DialogResult = If(owner IsNot Nothing, MessageBox.Show(owner, text, caption, btn, icon, def), MessageBox.Show(text, caption, btn, icon, def))
            Select Case r
                Case DialogResult.OK : Return MsgBoxResult.Ok
                Case DialogResult.Cancel : Return MsgBoxResult.Cancel
                Case DialogResult.Abort : Return MsgBoxResult.Abort
                Case DialogResult.Retry : Return MsgBoxResult.Retry
                Case DialogResult.Ignore : Return MsgBoxResult.Ignore
                Case DialogResult.Yes : Return MsgBoxResult.Yes
                Case DialogResult.No : Return MsgBoxResult.No
                Case Else : Return MsgBoxResult.Cancel
            End Select
        End Function

        ' ---------------------------------------------------------------- conversions

        Private ReadOnly DateFormats As String() = {
            "d/M/yyyy", "d/M/yy", "d/M/yyyy H:mm:ss", "d/M/yyyy H:mm", "d/M/yy H:mm:ss", "d/M/yyyy HH:mm:ss",
            "d-M-yyyy", "d.M.yyyy", "yyyy-M-d", "yyyy/M/d", "yyyy-M-d H:mm:ss", "yyyy-M-dTH:mm:ss", "yyyy/M/d H:mm:ss",
            "d/M", "M/yyyy", "H:mm:ss", "H:mm", "d MMM yyyy", "d MMMM yyyy", "d 'de' MMMM 'de' yyyy"}

        ''' <summary>Reads a VB6 date (Date, dd/mm/yyyy text, yyyy-mm-dd text); Nothing when it is not one.</summary>
        Friend Function TryDate(value As Object, ByRef result As Date) As Boolean
            If value Is Nothing OrElse IsDBNull(value) Then Return False
            If TypeOf value Is Date Then
                result = CDate(value)
                Return True
            End If
            If Not TypeOf value Is String Then Return False
            Dim s As String = CStr(value).Trim()
            If s = "" Then Return False
            Return Date.TryParseExact(s, DateFormats, PtBR, DateTimeStyles.AllowWhiteSpaces, result)
        End Function

        ''' <summary>VB6 IsDate.</summary>
        Public Function IsDate6(Expression As Object) As Boolean
            Dim d As Date
            Return TryDate(Expression, d)
        End Function

        ''' <summary>VB6 CDate: dd/mm/yyyy text or a number of days; error 13 otherwise.</summary>
        Public Function CDate6(Expression As Object) As Date
            Dim d As Date
            If TryDate(Expression, d) Then Return d
            If Expression IsNot Nothing AndAlso Not IsDBNull(Expression) AndAlso Not TypeOf Expression Is String AndAlso IsNumeric6(Expression) Then Return Date.FromOADate(CDbl(Expression))
            Throw New InvalidCastException("Type mismatch: '" & If(Expression Is Nothing, "", Expression.ToString()) & "' is not a date")
        End Function

        ''' <summary>VB6 IsNumeric under the Brazilian locale.</summary>
        Public Function IsNumeric6(Expression As Object) As Boolean
            If Expression Is Nothing OrElse IsDBNull(Expression) Then Return False
            If TypeOf Expression Is String Then
                Dim s As String = CStr(Expression).Trim()
                If s = "" Then Return False
                Dim d As Double
                If Double.TryParse(s, NumberStyles.Any, PtBR, d) Then Return True
                If s.StartsWith("&H", StringComparison.OrdinalIgnoreCase) Then Return Long.TryParse(s.Substring(2), NumberStyles.HexNumber, PtBR, Nothing)
                Return False
            End If
            If TypeOf Expression Is Boolean OrElse TypeOf Expression Is Char OrElse TypeOf Expression Is Date Then Return TypeOf Expression Is Boolean
            Return TypeOf Expression Is IConvertible AndAlso Type.GetTypeCode(Expression.GetType()) >= TypeCode.SByte AndAlso Type.GetTypeCode(Expression.GetType()) <= TypeCode.Decimal
        End Function

        Private Function ToNumber(value As Object) As Object
            If TypeOf value Is String Then Return Double.Parse(CStr(value).Trim(), NumberStyles.Any, PtBR)
            If TypeOf value Is Boolean Then Return If(CBool(value), -1, 0)
            Return value
        End Function

        ''' <summary>VB6 Format$: date patterns (mm is the month, nn or mm after h the minutes),
        ''' number patterns (#, 0, ',', '.', sections), named formats and @ string patterns.</summary>
        Public Function Format6(Expression As Object, Optional Style As String = "", Optional DayOfWeek As Integer = 0, Optional WeekOfYear As Integer = 0) As String
            If Expression Is Nothing OrElse IsDBNull(Expression) Then Return ""
            If Style Is Nothing Then Style = ""
            If TypeOf Expression Is String AndAlso CStr(Expression) = "" Then Return ""
            Dim named As String = Style.Trim().ToLowerInvariant()
            If Style = "" Then
                If TypeOf Expression Is Date Then Return FormatDate(CDate(Expression), If(CDate(Expression).TimeOfDay.Ticks = 0, "dd/mm/yyyy", If(CDate(Expression).Date = New Date(1899, 12, 30), "hh:nn:ss", "dd/mm/yyyy hh:nn:ss")))
                If TypeOf Expression Is Boolean Then Return If(CBool(Expression), "Verdadeiro", "Falso")
                If TypeOf Expression Is String Then Return CStr(Expression)
                Return Convert.ToString(Expression, PtBR)
            End If
            If Style.IndexOf("@"c) >= 0 AndAlso Style.IndexOfAny("#0".ToCharArray()) < 0 Then Return FormatString(CStr(Expression), Style)
            Select Case named
                Case "short date" : Return FormatDate(CDate6(Expression), "dd/mm/yyyy")
                Case "general date" : Return Format6(CDate6(Expression))
                Case "long date" : Return CDate6(Expression).ToString("D", PtBR)
                Case "medium date" : Return FormatDate(CDate6(Expression), "dd-mmm-yy")
                Case "short time" : Return FormatDate(CDate6(Expression), "hh:nn")
                Case "long time", "medium time" : Return FormatDate(CDate6(Expression), "hh:nn:ss")
            End Select
            Select Case named
                Case "fixed", "standard", "percent", "currency", "general number", "scientific", "yes/no", "true/false", "on/off"
                    If TypeOf Expression Is String AndAlso Not IsNumeric6(Expression) Then Return CStr(Expression)
                    Return FormatNumber(ToNumber(Expression), Style, named)
            End Select
            Dim dateStyle As Boolean = IsDateStyle(Style)
            If TypeOf Expression Is Date OrElse (dateStyle AndAlso Not (TypeOf Expression Is String AndAlso Not IsDate6(Expression) AndAlso Not IsNumeric6(Expression))) Then
                If Not dateStyle Then
                    If TypeOf Expression Is Date Then Return FormatNumber(CDate(Expression).ToOADate(), Style, named)
                End If
                Dim d As Date
                If Not TryDate(Expression, d) Then d = Date.FromOADate(CDbl(ToNumber(Expression)))
                Return FormatDate(d, Style)
            End If
            If TypeOf Expression Is String AndAlso Not IsNumeric6(Expression) Then Return CStr(Expression)
            Return FormatNumber(ToNumber(Expression), Style, named)
        End Function

        Private Function FormatNumber(n As Object, style As String, named As String) As String
            Dim f As IFormattable = TryCast(n, IFormattable)
            If f Is Nothing Then Return Convert.ToString(n, PtBR)
            Select Case named
                Case "fixed" : Return f.ToString("F2", PtBR)
                Case "standard" : Return f.ToString("N2", PtBR)
                Case "percent" : Return (CDbl(n) * 100).ToString("F2", PtBR) & "%"
                Case "currency" : Return f.ToString("C", PtBR)
                Case "general number" : Return Convert.ToString(n, PtBR)
                Case "scientific" : Return f.ToString("0.00E+00", PtBR)
                Case "yes/no" : Return If(CDbl(n) <> 0, "Sim", "Não")
                Case "true/false" : Return If(CDbl(n) <> 0, "Verdadeiro", "Falso")
                Case "on/off" : Return If(CDbl(n) <> 0, "Ativado", "Desativado")
            End Select
            Return f.ToString(style, PtBR)
        End Function

        ''' <summary>True when the pattern holds date/time placeholders and no number placeholders.</summary>
        Private Function IsDateStyle(style As String) As Boolean
            Dim i As Integer = 0
            Dim hasDate As Boolean = False
            While i < style.Length
                Dim c As Char = Char.ToLowerInvariant(style(i))
                If c = "\"c Then
                    i += 2
                    Continue While
                ElseIf c = """"c Then
                    Dim j As Integer = style.IndexOf(""""c, i + 1)
                    i = If(j < 0, style.Length, j + 1)
                    Continue While
                ElseIf c = "#"c OrElse c = "0"c OrElse c = "@"c Then
                    Return False
                ElseIf "dmyhnsqw".IndexOf(c) >= 0 Then
                    hasDate = True
                End If
                i += 1
            End While
            Return hasDate
        End Function

        Private Function FormatDate(d As Date, style As String) As String
            Dim sb As New StringBuilder()
            Dim dtf As DateTimeFormatInfo = PtBR.DateTimeFormat
            Dim i As Integer = 0
            Dim lastWasHour As Boolean = False
            While i < style.Length
                Dim c As Char = style(i)
                Dim lc As Char = Char.ToLowerInvariant(c)
                If c = "\"c Then
                    If i + 1 < style.Length Then sb.Append(style(i + 1))
                    i += 2
                    Continue While
                End If
                If c = """"c Then
                    Dim j As Integer = style.IndexOf(""""c, i + 1)
                    If j < 0 Then j = style.Length
                    sb.Append(style, i + 1, j - i - 1)
                    i = j + 1
                    Continue While
                End If
                If style.Substring(i).StartsWith("AM/PM", StringComparison.OrdinalIgnoreCase) Then
                    sb.Append(If(d.Hour < 12, "AM", "PM"))
                    i += 5
                    Continue While
                End If
                If "dmyhnsqw".IndexOf(lc) < 0 Then
                    sb.Append(c)
                    i += 1
                    Continue While
                End If
                Dim n As Integer = 1
                While i + n < style.Length AndAlso Char.ToLowerInvariant(style(i + n)) = lc
                    n += 1
                End While
                Select Case lc
                    Case "d"c
                        Select Case n
                            Case 1 : sb.Append(d.Day)
                            Case 2 : sb.Append(d.Day.ToString("00"))
                            Case 3 : sb.Append(dtf.GetAbbreviatedDayName(d.DayOfWeek))
                            Case 4 : sb.Append(dtf.GetDayName(d.DayOfWeek))
                            Case 5 : sb.Append(FormatDate(d, "dd/mm/yyyy"))
                            Case Else : sb.Append(d.ToString("D", PtBR))
                        End Select
                        lastWasHour = False
                    Case "m"c
                        Dim isMinute As Boolean = n <= 2 AndAlso (lastWasHour OrElse NextIsSecond(style, i + n))
                        If isMinute Then
                            sb.Append(If(n = 1, d.Minute.ToString(), d.Minute.ToString("00")))
                        Else
                            Select Case n
                                Case 1 : sb.Append(d.Month)
                                Case 2 : sb.Append(d.Month.ToString("00"))
                                Case 3 : sb.Append(dtf.GetAbbreviatedMonthName(d.Month))
                                Case Else : sb.Append(dtf.GetMonthName(d.Month))
                            End Select
                        End If
                        lastWasHour = False
                    Case "y"c
                        Select Case n
                            Case 1 : sb.Append(d.DayOfYear)
                            Case 2 : sb.Append((d.Year Mod 100).ToString("00"))
                            Case Else : sb.Append(d.Year.ToString("0000"))
                        End Select
                        lastWasHour = False
                    Case "h"c
                        sb.Append(If(n = 1, d.Hour.ToString(), d.Hour.ToString("00")))
                        lastWasHour = True
                    Case "n"c
                        sb.Append(If(n = 1, d.Minute.ToString(), d.Minute.ToString("00")))
                        lastWasHour = False
                    Case "s"c
                        sb.Append(If(n = 1, d.Second.ToString(), d.Second.ToString("00")))
                        lastWasHour = False
                    Case "q"c
                        sb.Append((d.Month - 1) \ 3 + 1)
                    Case "w"c
                        ' The w and ww tokens always count from Sunday, and Format6's DayOfWeek
                        ' and WeekOfYear arguments never reach this code, whereas VB6 Format
                        ' applies those arguments to the w and ww tokens.
                        If n = 1 Then sb.Append(CInt(d.DayOfWeek) + 1) Else sb.Append(PtBR.Calendar.GetWeekOfYear(d, CalendarWeekRule.FirstDay, System.DayOfWeek.Sunday))
                End Select
                i += n
            End While
            Return sb.ToString()
        End Function

        Private Function NextIsSecond(style As String, pos As Integer) As Boolean
            While pos < style.Length
                Dim c As Char = Char.ToLowerInvariant(style(pos))
                If c = "s"c Then Return True
                If "dmyhnqw".IndexOf(c) >= 0 Then Return False
                pos += 1
            End While
            Return False
        End Function

        ''' <summary>VB6 @ pattern: characters fill the placeholders from the right (from the left with !).</summary>
        Private Function FormatString(s As String, style As String) As String
            Dim leftToRight As Boolean = style.StartsWith("!")
            If leftToRight Then style = style.Substring(1)
            Dim res As New StringBuilder()
            If leftToRight Then
                Dim lastSlot As Integer = style.LastIndexOf("@"c)
                Dim k As Integer = 0
                For i As Integer = 0 To style.Length - 1
                    If style(i) <> "@"c Then
                        res.Append(style(i))
                    ElseIf i = lastSlot AndAlso k < s.Length Then
                        res.Append(s.Substring(k))
                        k = s.Length
                    ElseIf k < s.Length Then
                        res.Append(s(k))
                        k += 1
                    Else
                        res.Append(" "c)
                    End If
                Next
            Else
                Dim firstSlot As Integer = style.IndexOf("@"c)
                Dim k As Integer = s.Length - 1
                For i As Integer = style.Length - 1 To 0 Step -1
                    If style(i) <> "@"c Then
                        res.Insert(0, style(i))
                    ElseIf i = firstSlot AndAlso k >= 0 Then
                        res.Insert(0, s.Substring(0, k + 1))
                        k = -1
                    ElseIf k >= 0 Then
                        res.Insert(0, s(k))
                        k -= 1
                    Else
                        res.Insert(0, " "c)
                    End If
                Next
            End If
            Return res.ToString()
        End Function

        ''' <summary>VB6 Len: characters of a string, bytes of a structure.</summary>
        Public Function Len6(Expression As Object) As Integer
            If Expression Is Nothing OrElse IsDBNull(Expression) Then Return 0
            If TypeOf Expression Is String Then Return CStr(Expression).Length
            Dim t As Type = Expression.GetType()
            If t.IsValueType AndAlso Not t.IsPrimitive AndAlso Not TypeOf Expression Is Decimal AndAlso Not TypeOf Expression Is Date Then
                Return Runtime.InteropServices.Marshal.SizeOf(Expression)
            End If
            Return CStr(Expression).Length
        End Function

        ''' <summary>VB6 String$(n, character).</summary>
        Public Function String6(Number As Integer, Character As Object) As String
            Dim ch As Char
            If TypeOf Character Is String Then
                If CStr(Character) = "" Then Throw New ArgumentException("Invalid procedure call or argument")
                ch = CStr(Character)(0)
            ElseIf TypeOf Character Is Char Then
                ch = CChar(Character)
            Else
                ch = ChrW(CInt(Character) Mod 256)
            End If
            Return New String(ch, Number)
        End Function

        ''' <summary>VB6 Str$: leading space for positive numbers, '.' decimals.</summary>
        Public Function Str6(Number As Object) As String
            Return Str(Number)
        End Function

        ''' <summary>VB6 Abs, keeping the number's type.</summary>
        Public Function Abs6(Number As Object) As Object
            If Number Is Nothing OrElse IsDBNull(Number) Then Return Number
            Select Case Type.GetTypeCode(Number.GetType())
                Case TypeCode.Int16 : Return Math.Abs(CShort(Number))
                Case TypeCode.Int32 : Return Math.Abs(CInt(Number))
                Case TypeCode.Int64 : Return Math.Abs(CLng(Number))
                Case TypeCode.Single : Return Math.Abs(CSng(Number))
                Case TypeCode.Decimal : Return Math.Abs(CDec(Number))
                Case TypeCode.Byte : Return Number
                Case Else : Return Math.Abs(CDbl(ToNumber(Number)))
            End Select
        End Function

        ''' <summary>VB6 DoEvents.</summary>
        Public Function DoEvents6() As Integer
            Application.DoEvents()
            Return Application.OpenForms.Count
        End Function

        ''' <summary>VB6 LoadPicture: no file gives the empty picture (Nothing).</summary>
        Public Function LoadPicture6(Optional FileName As Object = Nothing, Optional Size As Object = Nothing, Optional ColorDepth As Object = Nothing,
                                     Optional X As Object = Nothing, Optional Y As Object = Nothing) As Image
            If FileName Is Nothing OrElse CStr(FileName) = "" Then Return Nothing
            If Not IO.File.Exists(CStr(FileName)) Then Throw New IO.FileNotFoundException("File not found", CStr(FileName))
            Using fs As New IO.FileStream(CStr(FileName), IO.FileMode.Open, IO.FileAccess.Read)
                Return New Bitmap(Image.FromStream(fs))
            End Using
        End Function

        ''' <summary>VB6 Load statement: the form is created and its Load runs, without showing it.</summary>
        Public Sub Load6(Form As Object)
            Dim f As VB6Form = TryCast(Form, VB6Form)
            If f IsNot Nothing Then
                f.Load6()
            ElseIf TypeOf Form Is Control Then
                CType(Form, Control).CreateControl()
            End If
        End Sub

        ''' <summary>VB6 Unload statement: QueryUnload and Unload run (Cancel keeps the form), then it closes.</summary>
        Public Sub Unload6(Form As Object)
            If Form Is Nothing Then Return
            Dim f As VB6Form = TryCast(Form, VB6Form)
            If f IsNot Nothing Then
                f.Unload6()
            ElseIf TypeOf Form Is Form Then
                CType(Form, Form).Close()
            End If
        End Sub

        ''' <summary>VB6 Split.</summary>
        Public Function Split6(Expression As String, Optional Delimiter As String = " ", Optional Limit As Integer = -1, Optional Compare As CompareMethod = CompareMethod.Binary) As String()
            Return Strings.Split(If(Expression, ""), Delimiter, Limit, Compare)
        End Function

        ''' <summary>VB6 Forms collection: the open forms.</summary>
        Public ReadOnly Property Forms6 As List(Of Form)
            Get
                Dim l As New List(Of Form)
                For Each f As Form In Application.OpenForms
                    l.Add(f)
                Next
                Return l
            End Get
        End Property

        ''' <summary>VB6 Print #n, text; (no new line).</summary>
        Public Sub FilePrint6(FileNumber As Integer, ParamArray Output() As Object)
            VB6FileMethods.WriteItems(FileNumber, Output, False)
        End Sub
    End Module

    Public Module VB6VariantMethods

        ''' <summary>VB6 DateAdd on a Variant date ("d", "m", "yyyy", "ww", "h", "n", "s", ...).</summary>
        Public Function DateAdd6(Interval As String, Number As Double, [Date] As Object) As Object
            Return DateAndTime.DateAdd(Interval, Number, CDate6([Date]))
        End Function

        ''' <summary>VB6 DateDiff.</summary>
        Public Function DateDiff6(Interval As String, Date1 As Object, Date2 As Object, Optional DayOfWeek As FirstDayOfWeek = FirstDayOfWeek.Sunday,
                                  Optional WeekOfYear As FirstWeekOfYear = FirstWeekOfYear.Jan1) As Long
            Return DateAndTime.DateDiff(Interval, CDate6(Date1), CDate6(Date2), DayOfWeek, WeekOfYear)
        End Function

        ''' <summary>VB6 Left on a Variant.</summary>
        Public Function Left6(Expression As Object, Length As Integer) As Object
            If Expression Is Nothing OrElse IsDBNull(Expression) Then Return Expression
            Return Strings.Left(CStr(Expression), Length)
        End Function

        ''' <summary>VB6 Empty.</summary>
        Public ReadOnly Property Empty6 As Object
            Get
                Return Nothing
            End Get
        End Property
    End Module

    Public Module VB6ArrayMethods

        ''' <summary>VB6 UBound(array, dimension); error 9 for an unallocated array.</summary>
        Public Function UBound6(Array As Array, Optional Rank As Integer = 1) As Integer
            If Array Is Nothing Then Throw New IndexOutOfRangeException("Subscript out of range")
            Return Array.GetUpperBound(Rank - 1)
        End Function

        ''' <summary>VB6 LBound(array, dimension).</summary>
        Public Function LBound6(Array As Array, Optional Rank As Integer = 1) As Integer
            If Array Is Nothing Then Throw New IndexOutOfRangeException("Subscript out of range")
            Return Array.GetLowerBound(Rank - 1)
        End Function

        ''' <summary>VB6 Erase: every element back to its empty value.</summary>
        Public Sub Erase6(ParamArray Arrays() As Object)
            If Arrays Is Nothing Then Return
            For Each a As Object In Arrays
                ClearArray6(TryCast(a, Array))
            Next
        End Sub

        Public Sub ClearArray6(Array As Array)
            If Array Is Nothing Then Return
            System.Array.Clear(Array, 0, Array.Length)
        End Sub
    End Module

    Public Module VB6FileMethods
        Private ReadOnly Files As New Dictionary(Of Integer, VB6File)
        Private ReadOnly FileEncoding As Encoding = GetAnsi()

        Private Class VB6File
            Public Reader As IO.StreamReader
            Public Writer As IO.StreamWriter
        End Class

        Private Function GetAnsi() As Encoding
            Try
                Return Encoding.GetEncoding(1252)
            Catch ex As Exception
                Return Encoding.GetEncoding(28591)
            End Try
        End Function

        ''' <summary>VB6 FreeFile: the lowest file number not in use.</summary>
        Public Function FreeFile6(Optional RangeNumber As Integer = 0) As Short
            ' No upper limit is checked here, so the number keeps rising past 255 (or 511); VB6
            ' FreeFile raises a "Too many files" error once every number in its range is in use.
            Dim n As Integer = If(RangeNumber = 1, 256, 1)
            SyncLock Files
                While Files.ContainsKey(n)
                    n += 1
                End While
            End SyncLock
            Return CShort(n)
        End Function

        ''' <summary>VB6 Open path For Input/Output/Append As #n.</summary>
        Public Sub FileOpen6(FileNumber As Integer, FileName As String, Mode As OpenMode, Optional Access As OpenAccess = OpenAccess.Default,
                             Optional Share As OpenShare = OpenShare.Default, Optional RecordLength As Integer = -1)
            SyncLock Files
                If Files.ContainsKey(FileNumber) Then Throw New IO.IOException("File already open")
                Dim f As New VB6File()
                ' This stub handles only Input, Output and Append and ignores Access, Share and
                ' RecordLength; VB6 Open also accepts Random and Binary modes and applies its
                ' access, lock and record-length clauses.
                Select Case Mode
                    Case OpenMode.Input
                        If Not IO.File.Exists(FileName) Then Throw New IO.FileNotFoundException("File not found", FileName)
                        f.Reader = New IO.StreamReader(New IO.FileStream(FileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite), FileEncoding, False)
                    Case OpenMode.Output
                        f.Writer = New IO.StreamWriter(New IO.FileStream(FileName, IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.Read), FileEncoding)
                    Case OpenMode.Append
                        f.Writer = New IO.StreamWriter(New IO.FileStream(FileName, IO.FileMode.Append, IO.FileAccess.Write, IO.FileShare.Read), FileEncoding)
                    Case Else
                        Throw New NotSupportedException("Open mode not used by the program: " & Mode.ToString())
                End Select
                Files(FileNumber) = f
            End SyncLock
        End Sub

        Private Function GetFile(n As Integer) As VB6File
            Dim f As VB6File = Nothing
            SyncLock Files
                If Not Files.TryGetValue(n, f) Then Throw New IO.IOException("Bad file name or number")
            End SyncLock
            Return f
        End Function

        Friend Sub WriteItems(n As Integer, items As Object(), newLine As Boolean)
            Dim f As VB6File = GetFile(n)
            If f.Writer Is Nothing Then Throw New IO.IOException("Bad file mode")
            If items IsNot Nothing Then
                For i As Integer = 0 To items.Length - 1
                    If i > 0 Then f.Writer.Write(vbTab)
                    Dim o As Object = items(i)
                    If o IsNot Nothing AndAlso Not IsDBNull(o) Then f.Writer.Write(If(TypeOf o Is String, CStr(o), Convert.ToString(o, VB6Methods.PtBR)))
                Next
            End If
            If newLine Then f.Writer.Write(vbCrLf)
        End Sub

        ''' <summary>VB6 Print #n, text (with new line).</summary>
        Public Sub FilePrintLine6(FileNumber As Integer, ParamArray Output() As Object)
            WriteItems(FileNumber, Output, True)
        End Sub

        ''' <summary>VB6 Line Input #n.</summary>
        Public Function FileLineInput6(FileNumber As Integer) As String
            Dim f As VB6File = GetFile(FileNumber)
            If f.Reader Is Nothing Then Throw New IO.IOException("Bad file mode")
            Dim s As String = f.Reader.ReadLine()
            If s Is Nothing Then Throw New IO.EndOfStreamException("Input past end of file")
            Return s
        End Function

        ''' <summary>VB6 EOF(n).</summary>
        Public Function EOF6(FileNumber As Integer) As Boolean
            Dim f As VB6File = GetFile(FileNumber)
            If f.Reader Is Nothing Then Return True
            Return f.Reader.Peek() < 0
        End Function

        ''' <summary>VB6 Close #n (no number: every file).</summary>
        Public Sub FileClose6(ParamArray FileNumbers() As Integer)
            SyncLock Files
                Dim nums As IEnumerable(Of Integer) = If(FileNumbers Is Nothing OrElse FileNumbers.Length = 0, Files.Keys.ToList(), FileNumbers)
                For Each n As Integer In nums
                    Dim f As VB6File = Nothing
                    If Files.TryGetValue(n, f) Then
                        f.Reader?.Dispose()
                        f.Writer?.Dispose()
                        Files.Remove(n)
                    End If
                Next
            End SyncLock
        End Sub
    End Module

    Public Module VB6SpecialMethods
        ''' <summary>VB6 ByVal / parenthesised argument: a copy of the value.</summary>
        Public Function ByVal6(Of T)(Value As T) As T
            Return Value
        End Function
    End Module

    Public Module VB6Support
        Private ReadOnly PictureIds As New ConditionalWeakTable(Of Object, Object)
        Private NextHandle As Integer

        ''' <summary>VB6 Weekday(date, firstDayOfWeek).</summary>
        Public Function Weekday6(DateValue As Object, Optional DayOfWeek As FirstDayOfWeek = FirstDayOfWeek.Sunday) As Integer
            Return DateAndTime.Weekday(VB6Methods.CDate6(DateValue), DayOfWeek)
        End Function

        ''' <summary>Color to the OLE (BGR) number.</summary>
        Public Function ToOleColor6(Color As Color) As Integer
            Return ColorTranslator.ToOle(Color)
        End Function

        ''' <summary>OLE (BGR) number to Color.</summary>
        Public Function FromOleColor6(OleColor As Integer) As Color
            Return ColorTranslator.FromOle(OleColor)
        End Function

        ''' <summary>VB6 Picture.Handle: 0 for no picture, otherwise a number proper to the picture.</summary>
        Public Function GetPictureHandle6(Picture As Object) As Integer
            If Picture Is Nothing Then Return 0
            SyncLock PictureIds
                Return CInt(PictureIds.GetValue(Picture, Function(k) Threading.Interlocked.Increment(NextHandle)))
            End SyncLock
        End Function

        ''' <summary>Copy of an array of structures (each element copied).</summary>
        Public Function CloneArray6(Of T)(Source As T(), Optional Deep As Boolean = False) As T()
            If Source Is Nothing Then Return Nothing
            Return CType(Source.Clone(), T())
        End Function
    End Module

    ''' <summary>VB6 String * n: Value is always n characters (padded with spaces or cut).</summary>
    Public Class FixedString
        Private ReadOnly mLength As Integer
        Private mValue As String

        Public Sub New(Length As Integer)
            mLength = Length
            mValue = New String(" "c, Length)
        End Sub

        Public Property Value As String
            Get
                Return mValue
            End Get
            Set(value As String)
                If value Is Nothing Then value = ""
                mValue = If(value.Length >= mLength, value.Substring(0, mLength), value.PadRight(mLength))
            End Set
        End Property
    End Class

    ''' <summary>Same as FixedString (VB6 String * n).</summary>
    Public Class VB6FixedString
        Inherits FixedString
        Public Sub New(Length As Integer)
            MyBase.New(Length)
        End Sub
    End Class

End Namespace
