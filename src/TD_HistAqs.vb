''' <summary>
''' Keeps dtIniAqs and dtFimAqs as strings; DirMax, Saldo and Antecip are Single.
''' </summary>
Structure TD_HistAqs
    Dim dtIniAqs As String
    Dim dtFimAqs As String
    Dim DirMax As Single
    Dim Saldo As Single
    Dim Antecip As Single
End Structure
