' Module entry whose Boolean fields Opcional and Ticado marshal as VARIANT_BOOL, where True is -1.
Imports System.Runtime.InteropServices

Structure TD_Modulo
    Dim Nome As String
    <MarshalAs(UnmanagedType.VariantBool)> Dim Opcional As Boolean
    Dim Chave As Integer
    Dim Exec As String
    <MarshalAs(UnmanagedType.VariantBool)> Dim Ticado As Boolean
End Structure
