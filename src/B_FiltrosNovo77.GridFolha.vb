' Lays out a late-bound grid as a seven-column list with a header row, then widens the description
' column so all columns fill the grid's width.
Option Strict Off
Option Explicit On
Partial Module B_FiltrosNovo77

    Public Sub sMontaGridFolha77(ByRef pObj As Object)
        Dim iCols As Short
        With pObj
            iCols = .Width
            .Cols = 7
            .Rows = 1
            ' Dropping to one row first discards earlier rows; the grid then gets one row per 230
            ' units of height, e.g. a height of 4600 gives 20 rows.
            .Rows = .Height / 230
            .Row = 0
            '
            .col = 0
            .Text = "Empresa"
            .ColWidth(0) = 750
            .ColAlignment(0) = 4
            '
            .col = 1
            .Text = "Folha"
            .ColWidth(1) = 750
            .ColAlignment(1) = 4
            '
            .col = 2
            .Text = "Denominação"
            .ColWidth(2) = 4500
            .ColAlignment(2) = 2
            '
            .col = 3
            .Text = "Inic. Vig."
            .ColWidth(3) = 1100
            .ColAlignment(3) = 4
            '
            .col = 4
            .Text = "Fim Vig."
            .ColWidth(4) = 1100
            .ColAlignment(4) = 4
            '
            .col = 5
            .Text = "Carac."
            .ColWidth(5) = 770
            .ColAlignment(5) = 4
            '
            .col = 6
            .Text = "?"
            .ColWidth(6) = 300
            .ColAlignment(6) = 4

            Dim lLargura, lIndice As Short

            For lIndice = 0 To CShort(.Cols - 1)
                lLargura = lLargura + .ColWidth(lIndice)
            Next
            ' Excluding column 2 leaves 4770, so a width of 10000 gives column 2 a width of 10000
            ' - 4770 - 350 = 4880.
            lLargura = lLargura - .ColWidth(2)
            .ColWidth(2) = iCols - lLargura - 350
        End With
    End Sub
End Module
