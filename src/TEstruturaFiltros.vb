' Declares three structures that describe filter and column entries. Every Boolean field is marked
' VariantBool, so it marshals as a 16-bit COM VARIANT_BOOL rather than a 4-byte Win32 BOOL.
Imports System.Runtime.InteropServices

Friend Structure TEstruturaFiltros
<MarshalAs(UnmanagedType.VariantBool)> _
Dim Empresa As Boolean
    Dim Dados As Short
    Dim Index As Short
<MarshalAs(UnmanagedType.VariantBool)> _
Dim Visivel As Boolean
<MarshalAs(UnmanagedType.VariantBool)> _
Dim Grupo As Boolean
<MarshalAs(UnmanagedType.VariantBool)> _
Dim Habilitado As Boolean
    Dim Guia As String
    Dim Label As String

End Structure

''' <summary>
''' Has the same fields as TEstruturaFiltros minus Index, plus Ordem, and moves Visivel later, so
''' the two marshalled layouts are not interchangeable.
''' </summary>
Friend Structure TEstruturaFiltros77
<MarshalAs(UnmanagedType.VariantBool)> _
Dim Empresa As Boolean
    Dim Dados As Short
<MarshalAs(UnmanagedType.VariantBool)> _
Dim Grupo As Boolean
<MarshalAs(UnmanagedType.VariantBool)> _
Dim Habilitado As Boolean
    Dim Guia As String
    Dim Label As String
<MarshalAs(UnmanagedType.VariantBool)> _
Dim Visivel As Boolean
    Dim Ordem As Short
End Structure

''' <summary>
''' One column entry: an index, a display name, SQL field text, a Short user value and an OrdemReal
''' position.
''' </summary>
Friend Structure TEstruturaCampos
    Dim Indice As Integer
    Dim NomeColuna As String
    Dim CampoSql As String
    Dim CampoUsuario As Short
    Dim OrdemReal As Integer

End Structure
