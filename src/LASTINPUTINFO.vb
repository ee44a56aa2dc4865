''' <summary>
''' Matches the Win32 LASTINPUTINFO layout: a 32-bit cbSize followed by a 32-bit dwTime.
''' </summary>
Structure LASTINPUTINFO
    Dim cbSize As Integer
    Dim dwTime As Integer
End Structure
