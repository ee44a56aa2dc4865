''' <summary>
''' Name prefixes match the declared types: s for String, i for Short, l for Integer. Note that
''' iCodCargo is Short, while TD_CodCargo holds CodCargo as a String.
''' </summary>
Structure TD_CritCalculo
    Dim sCodRegra As String
    Dim sCodEmp As String
    Dim iNroFilial As Short
    Dim sCdAgrMatr As String
    Dim iPesFisJur As Short
    Dim iCadNorRed As Short
    Dim sTpPessoa As String
    Dim sCodLotacao As String
    Dim sCodSindic As String
    Dim iCodCargo As Short
    Dim lCodPessoa As Integer
End Structure
