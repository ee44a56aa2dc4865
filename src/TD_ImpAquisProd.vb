''' <summary>
''' Twenty-three String fields named C001 through C023, with no other logic. In a new instance each
''' field starts as Nothing until it is assigned.
''' </summary>
Structure TD_ImpAquisProd
    Dim C001 As String
    Dim C002 As String
    Dim C003 As String
    Dim C004 As String
    Dim C005 As String
    Dim C006 As String
    Dim C007 As String
    Dim C008 As String
    Dim C009 As String
    Dim C010 As String
    Dim C011 As String
    Dim C012 As String
    Dim C013 As String
    Dim C014 As String
    Dim C015 As String
    Dim C016 As String
    Dim C017 As String
    Dim C018 As String
    Dim C019 As String
    Dim C020 As String
    Dim C021 As String
    Dim C022 As String
    Dim C023 As String
End Structure
