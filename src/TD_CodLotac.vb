''' <summary>
''' Holds String CodLot and CodAgrup, Integer CodResp and Short Filial.
''' </summary>
Structure TD_CodLotac
    Dim CodLot As String
    Dim CodResp As Integer
    Dim Filial As Short
    Dim CodAgrup As String
End Structure
