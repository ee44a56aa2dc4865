''' <summary>
''' Holds four Integer totals, each of which is zero in a freshly declared instance.
''' </summary>
Friend Structure TD_QdroLotacao
    Dim iTotQP As Integer
    Dim iTotQE As Integer
    Dim iTotFP As Integer
    Dim iTotFE As Integer
End Structure
