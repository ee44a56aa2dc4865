' Declares two forms of one header record. TFolha adds a Competencia Integer and keeps its dates
' as Object, while TFolha77 holds both dates as Strings.
Option Explicit On

Friend Structure TFolha

    Dim CodEmpresa As String
    Dim TipoFolha As Short
    Dim TipoFolhaSecund As String
    Dim Competencia As Integer
    Dim DtInicVigencia As Object
    Dim DtFimVigencia As Object
    Dim CaracFolha As Short

End Structure

Friend Structure TFolha77

    Dim CodEmpresa As String
    Dim TipoFolha As Short
    Dim TipoFolhaSecund As String
    Dim DtInicVigencia As String
    Dim DtFimVigencia As String
    Dim CaracFolha As Short

End Structure
