''' <summary>
''' Holds two Short fields, NroIR and NroSF, in one value type.
''' </summary>
Structure TD_DepTrib
    Dim NroIR As Short
    Dim NroSF As Short
End Structure
