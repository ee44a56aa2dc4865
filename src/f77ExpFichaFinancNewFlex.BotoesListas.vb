' Manages the list and checkbox controls on this form. The chkQuebraEFT handler makes that box
' exclusive of the other four quebra checkboxes and falls back to chkQuebraEFL when none is left
' checked. The lstCampos pair works as two transfer lists: selected entries move from the clicked
' side to the other side along with their ItemData. Reordering is handed to sReMontagemListBox.
' The Desm/Des buttons only clear selections and leave list contents untouched.
Partial Class f77ExpFichaFinancNewFlex
    Inherits VBLibrary.VB6Form

    Private Sub chkQuebraEFt_Click() Handles chkQuebraEFT.Click

        ' Checking this box unchecks the other four, so it behaves like a radio option.
        If chkQuebraEFT.Value = 1 Then
            chkQuebraEF.Value = 0
            chkQuebraE.Value = 0
            chkQuebraEFG.Value = 0
            chkQuebraEFL.Value = 0
        End If

        ' When the user has just unchecked this box and none of the five is set, chkQuebraEFL is
        ' checked so the handler never leaves all five empty.
        If chkQuebraEFL.Value = 0 And _
            chkQuebraEF.Value = 0 And _
            chkQuebraE.Value = 0 And _
            chkQuebraEFG.Value = 0 And _
            chkQuebraEFT.Value = 0 Then
            chkQuebraEFL.Value = 1
        End If

    End Sub


    Private Sub cmdCimaOuBaixo_Click(ByRef Index As Short)
        ' The button index is passed through unchanged to sReMontagemListBox.
        sReMontagemListBox(Index)
    End Sub

    Private Sub cmdAdicionaOuRemove_Click(ByRef Index As Short)

        Dim iUltimoIndice As Short
        Dim iIndiceAtual As Short
        Dim iIndiceContrario As Short

        iIndiceAtual = 0

        ' With nothing selected in the source list, neither list changes.
        If lstCampos(Index).SelCount >= 1 Then

            ' Index 0 or 1 picks the source list, and the other one becomes the destination.
            If Index = 0 Then
                iIndiceContrario = 1
            Else
                iIndiceContrario = 0
            End If

            iUltimoIndice = lstCampos(Index).ListCount - 1
            Do While iIndiceAtual <= iUltimoIndice
                If lstCampos(Index).Selected(iIndiceAtual) Then

                    lstCampos(iIndiceContrario).AddItem(lstCampos(Index).List(iIndiceAtual), -1)

                    ' NewIndex is the position of the item just added, so the source ItemData is
                    ' copied onto that moved entry.
                    lstCampos(iIndiceContrario).ItemData(lstCampos(iIndiceContrario).NewIndex) = lstCampos(Index).ItemData(iIndiceAtual)

                    lstCampos(Index).RemoveItem(iIndiceAtual)
                    ' Removing an item shifts the next one into this slot, so the index and the
                    ' bound both step back. For example, with A and B selected in A,B,C, both are
                    ' moved at position 0 and C stays.
                    iIndiceAtual = iIndiceAtual - 1
                    iUltimoIndice = iUltimoIndice - 1

                End If
                iIndiceAtual = iIndiceAtual + 1
            Loop
        End If

    End Sub

    ''' <summary>
    ''' These handlers clear every selection in their own list, from position 0 to ListCount - 1.
    ''' </summary>
    Private Sub cmdDesmCodRecebTodos_Click() Handles cmdDesmCodRecebTodos.Click
        Dim i As Short
        For i = 0 To (lstCodReceb.ListCount - 1)
            lstCodReceb.Selected(i) = False
        Next i
    End Sub

    Private Sub cmdDesmCrgTodos_Click() Handles cmdDesmCrgTodos.Click
        Dim i As Short
        For i = 0 To (lstCargo.ListCount - 1)
            lstCargo.Selected(i) = False
        Next i
    End Sub

    Private Sub cmdDesmEmpTodos_Click() Handles cmdDesmEmpTodos.Click
        Dim i As Short
        For i = 0 To (lstEmpresa.ListCount - 1)
            lstEmpresa.Selected(i) = False
        Next i

    End Sub

    Private Sub cmdDesmFilTodos_Click() Handles cmdDesmFilTodos.Click
        Dim i As Short
        For i = 0 To (lstFilial.ListCount - 1)
            lstFilial.Selected(i) = False
        Next i

    End Sub

    Private Sub cmdDesmLotacTodos_Click() Handles cmdDesmLotacTodos.Click
        Dim i As Short
        For i = 0 To (lstLotac.ListCount - 1)
            lstLotac.Selected(i) = False
        Next i

    End Sub

    Private Sub cmdDesMO_Click() Handles cmdDesMO.Click
        Dim i As Short
        For i = 0 To (LstMO.ListCount - 1)
            LstMO.Selected(i) = False
        Next i

    End Sub

    Private Sub CmdDesmSit_Click() Handles CmdDesmSit.Click
        Dim i As Short
        For i = 0 To (LstSit.ListCount - 1)
            LstSit.Selected(i) = False
        Next i
    End Sub

    Private Sub cmdDesmTimeTodos_Click() Handles cmdDesmTimeTodos.Click
        Dim i As Short
        For i = 0 To (lstTime.ListCount - 1)
            lstTime.Selected(i) = False
        Next i
    End Sub

    Private Sub cmdDesmTpPess_Click() Handles cmdDesmTpPess.Click
        Dim i As Short
        For i = 0 To (lstTpPess.ListCount - 1)
            lstTpPess.Selected(i) = False
        Next i
    End Sub

    ''' <summary>
    ''' Clears only lstTpFolha.
    ''' </summary>
    Private Sub cmdDesTodos_Click() Handles CmdDesTodos.Click
        Dim i As Short
        For i = 0 To (lstTpFolha.ListCount - 1)
            lstTpFolha.Selected(i) = False
        Next i
    End Sub


End Class
