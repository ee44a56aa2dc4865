' Builds a seven-column grid of payroll sheets, reads the rows marked in it into vFolha, and sets
' the selection of every item in a list control. sMontaGridFolha lays out the grid headers and
' widths. sCarregaVetorFolha then scans the data rows, keeping only those whose column 3 shows the
' same picture as picOk.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Imports VBLibrary

Partial Module B_FiltrosDemIndiv

    Public Sub sMarcaDesmarcaTodos(ByRef pObj As Object, ByRef pSel As Boolean)

        Dim i As Short

        With pObj
            ' The control stays hidden while each item is set. Afterwards the first item becomes
            ' current, but only when the list is not empty.
            .Visible = False
            For i = 0 To CShort(.ListCount - 1)
                .Selected(i) = pSel
            Next i
            .Visible = True

            If .ListCount > 0 Then .ListIndex = 0

        End With

    End Sub

    Public Sub sCarregaVetorFolha(ByRef pFrm As Object)

        On Error GoTo TrataErro

        Dim i As Short
        Dim j As Short
        Dim xCont As Short

        xCont = 0
        ' vFolha is reset to a single slot 0 that stays unused. Records start at index 1, so
        ' UBound(vFolha) equals the number of marked rows.
        ReDim vFolha(xCont)

        With pFrm
            For i = 1 To CShort(.msfFolha.Rows - 1)
                .msfFolha.Row = i
                .msfFolha.Col = 3
                If .msfFolha.CellPicture Is .picOk.Picture Then
                    xCont = xCont + 1
                    ReDim Preserve vFolha(xCont)
                    .msfFolha.Col = 0
                    vFolha(xCont).CodEmpresa = .msfFolha.Text
                    .msfFolha.Col = 1
                    ' The sheet code keeps the text before the dot plus its last two characters.
                    ' For example, "12.34" gives j = 3 and becomes "12" & "34" = "1234".
                    j = InStr(.msfFolha.Text, ".")
                    vFolha(xCont).TipoFolhaSecund = Left(.msfFolha.Text, j - 1) & Right(.msfFolha.Text, 2)
                    .msfFolha.Col = 4
                    vFolha(xCont).DtInicVigencia = .msfFolha.Text
                    .msfFolha.Col = 5
                    vFolha(xCont).DtFimVigencia = .msfFolha.Text
                    .msfFolha.Col = 6
                    ' TipoFolha must be set before CR_fCaracFolhaNum, which reads it together with
                    ' column 6.
                    vFolha(xCont).TipoFolha = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, Trim(vFolha(xCont).TipoFolhaSecund))
                    vFolha(xCont).CaracFolha = CR_fCaracFolhaNum(.msfFolha.Text, vFolha(xCont).TipoFolha)
                End If
            Next i
        End With

Saida:
        Exit Sub
TrataErro:
        j = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Sub: sCarregaVetorFolha")
        ' A handler result of 5 resumes at the statement after the failing one. Any other result
        ' leaves the sub.
        If j = 5 Then Resume Next
        Resume Saida

    End Sub

    Public Sub sMontaGridFolha(ByRef pObj As Object)

        With pObj
            ' The row count follows the control height. For example, a height of 2350 gives 10
            ' rows, and row 0 holds the headers.
            .Rows = .Height / 235
            .Cols = 7
            .ColWidth(0) = 750
            .ColWidth(1) = 750
            .ColWidth(2) = 4250
            .ColWidth(3) = 300
            .ColWidth(4) = 1245
            .ColWidth(5) = 1245
            .ColWidth(6) = 770
            .FixedAlignment(0) = 4
            .FixedAlignment(1) = 4
            .FixedAlignment(2) = 2
            .FixedAlignment(3) = 2
            .FixedAlignment(4) = 4
            .FixedAlignment(5) = 4
            .FixedAlignment(6) = 4
            .Row = 0
            .Col = 0
            .Text = "Empresa"
            .Col = 1
            .Text = "Folha"
            .Col = 2
            .Text = "Denominação"
            .Col = 3
            .Text = "?"
            .Col = 4
            .Text = "Inic. Vig."
            .Col = 5
            .Text = "Fim Vig."
            .Col = 6
            .Text = "Carac."
        End With

    End Sub
End Module
