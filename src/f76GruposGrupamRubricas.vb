''' <summary>
''' Lists the rubricas of one group-subgroup in a grid and lets the user link or unlink each one,
''' with a multiplier, a divisor and an R/V reference, saving or deleting through oGrpRub and
''' logging every change through oAudit. Form_Load lays out the grid and gives oGrpRub its
''' connection, then sMontaGrid fills the rows by walking oGrpRub's record set. A single click
''' copies the chosen row into the edit panel and remembers it in liLinha. cmdProcessa_Click then
''' writes the panel back to the database and to that same grid row. A double-click flips the row's
''' linked state and processes it at once.
''' </summary>
Friend Class f76GruposGrupamRubricas
    'Gerencia a vinculação de rubricas com os grupos-subgrupos

    Dim liCodRBase As Short
    ''' <summary>
    ''' Grid row picked by the last click or double-click; cmdProcessa_Click reads and writes this
    ''' row, so a row must be picked first.
    ''' </summary>
    Dim liLinha As Short
    Dim lsUsrPrivInd As String = "" 'Guarda o tipo de privilégio do usuário na tela

    ''' <summary>
    ''' One data object serves both the listing and the save or delete; its key properties are
    ''' overwritten before each operation.
    ''' </summary>
    Dim oGrpRub As New o76GrupamRubrica

    Private Sub cmdProcessa_Click() Handles cmdProcessa.Click
        On Error GoTo Err_cmdProcessa_Click

        ' The delete privilege is required for both branches, saving as well as removing.
        If Not CR77Lib.CR_f76ChecaUsrPriv(F_REM.F_grpUsrPriv, crSEG_EXCLUIR, 0) Then Exit Sub

        Me.MousePointer = 11
        With Me.grBase
            .Row = liLinha
            .Col = 0
            ' The rubrica code comes from column 0 of the remembered row and is converted
            ' implicitly to Short.
            Dim liCodRub As Short = .Text
            .Col = 2
            ' optSN(1) means "not linked", so processing with it selected deletes the link.
            If Me.optSN(1).Value = True Then 'Desvincula a rubrica
                With Me.oGrpRub
                    .CodEmpresa = P_EmpRubrica
                    .CodGrupo = F_REM.F_sCodigo
                    .CodSubGrupo = F_REM.F_sCodSubGrp
                    .CodigoRubrica = liCodRub
                    .Exclui()
                End With
                oAudit.CR_Registra("Vinc. Rubricas ao grupo-subgrupo: " & F_REM.F_sCodigo & "/" & F_REM.F_sCodSubGrp & "(" & liCodRub & ") removida")
                ' After a removal the factors become 0 and the reference becomes R, and these are
                ' the values then shown in the grid row.
                Me.txMult.Text = 0
                Me.txDiv.Text = 0
                Me.optRV(0).Value = True
            Else
                ' A blank or zero multiplier is replaced by 1; for example "0" becomes "1" and is
                ' then formatted as "1,0000" before saving.
                If Trim(Me.txMult.Text) = "" Then Me.txMult.Text = 1
                If VBLibrary.VB6Methods.IsNumeric6(Me.txMult.Text) AndAlso Me.txMult.Text = 0 Then Me.txMult.Text = 1
                If Not VBLibrary.VB6Methods.IsNumeric6(Me.txMult.Text) Then
                    oErr.CR_Msg(168, 16, "Multiplicador")
                    Me.txMult.SetFocus()
                    Me.MousePointer = 0
                    Exit Sub
                End If
                Me.txMult.Text = VBLibrary.VB6Methods.Format6(txMult.Text, "#,##0.0000", 0, 0)

                If Trim(Me.txDiv.Text) = "" Then Me.txDiv.Text = 1
                If VBLibrary.VB6Methods.IsNumeric6(Me.txDiv.Text) AndAlso Me.txDiv.Text = 0 Then Me.txDiv.Text = 1
                ' Non-numeric text is rejected with a message and focus returns to the field,
                ' without saving.
                If Not VBLibrary.VB6Methods.IsNumeric6(Me.txDiv.Text) Then
                    oErr.CR_Msg(168, 16, "Divisor")
                    Me.txDiv.SetFocus()
                    Me.MousePointer = 0
                    Exit Sub
                End If
                ' The divisor is stored with two decimals, whereas the multiplier keeps four.
                Me.txDiv.Text = VBLibrary.VB6Methods.Format6(txDiv.Text, "#,##0.00", 0, 0)

                With Me.oGrpRub
                    .CodEmpresa = P_EmpRubrica
                    .CodGrupo = F_REM.F_sCodigo
                    .CodSubGrupo = F_REM.F_sCodSubGrp
                    .CodigoRubrica = liCodRub
                    .FatorMultipl = Me.txMult.Text
                    .FatorDivisao = Me.txDiv.Text
                    ' The reference is saved as 0 for R and 1 for V, the same coding sMontaGrid
                    ' reads back.
                    .ReferValor = If(Me.optRV(0).Value, 0, 1)
                    .Salva()
                End With
                oAudit.CR_Registra("Vinc. Rubricas ao grupo-subgrupo: " & F_REM.F_sCodigo & "/" & F_REM.F_sCodSubGrp & "(" & liCodRub & ") associada")
            End If

            ' The grid row is updated in place rather than reloaded: column 2 gets the check
            ' picture when linked and an empty picture otherwise.
            Me.grBase.Col = 2
            If Me.optSN(1).Value = True Then
                .CellPicture = VBLibrary.VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
            Else
                Me.grBase.CellPicture = Me.picOk.Picture
            End If

            .Col = 3
            .Text = VBLibrary.VB6Methods.Format6(txMult.Text, "#,##0.0000", 0, 0)
            .Col = 4
            .Text = VBLibrary.VB6Methods.Format6(txDiv.Text, "#,##0.0000", 0, 0)
            .Col = 5
            If Me.optRV(0).Value Then
                .Text = "R"
            Else
                .Text = "V"
            End If
        End With

        ' The edit panel returns to its defaults (factors 1, unlinked, V) and stays disabled until
        ' another row is clicked.
        Me.txMult.Text = VBLibrary.VB6Methods.Format6(1, "#,##0.00", 0, 0)
        txDiv.Text = VBLibrary.VB6Methods.Format6(1, "#,##0.00", 0, 0)
        Me.optSN(1).Value = True
        Me.optRV(0).Value = False
        Me.optRV(1).Value = True
        Me.frEdVinc.Enabled = False

        Me.MousePointer = 0

        Exit Sub

Err_cmdProcessa_Click:
        Me.MousePointer = 0
        ' Every choice in the error dialog simply leaves the handler, with the grid possibly half
        ' updated.
        Select Case oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Processamento", 0)
            Case crVOLTAR
            Case crCONTINUAR
            Case crAVALIAR
        End Select
    End Sub


    'Fecha o form
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo Err_Unload
        ' Any toolbar button closes the form.
        VBLibrary.VB6Methods.Unload6(Me)

Sai:
        Exit Sub

Err_Unload:
        Select Case oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
            Case crVOLTAR
            Case crCONTINUAR
            Case crAVALIAR
        End Select
        Resume Sai
    End Sub


    ''' <summary>
    ''' Order matters here: oGrpRub gets its connection and class before sMontaGrid queries it.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)

        Me.Left = 750
        Me.Top = 750

        'Coloca no botão o código de privilégio associado para este programa
        Me.CRTBAR1.CR_SetBarra("00002")
        Me.lsUsrPrivInd = F_REM.F_grpUsrPriv

        With oGrpRub
            CR77LibLogin.SetaConexao(.BDConexao)
            .BDClasse = HSIS.BDClasse
        End With

        Me.stBar_Control.Width = Me.Width / 15 - 1
        Me.stBar_Panel1.Text = F_REM.F_sCodSubGrp
        Me.stBar_Panel2.Text = F_REM.F_sDenomSubGrp

        Me.txMult.Text = VBLibrary.VB6Methods.Format6(1, "#,##0.00", 0, 0)
        txDiv.Text = VBLibrary.VB6Methods.Format6(1, "#,##0.00", 0, 0)
        Me.optSN(1).Value = True
        Me.optRV(0).Value = False
        Me.optRV(1).Value = True
        Me.frEdVinc.Enabled = False

        With Me.grBase
            ' The row count comes from the grid height at 230 per row, so empty rows fill the
            ' visible area.
            .Rows = .Height / 230
            .Cols = 6
            .FixedRows = 1
            .FixedCols = 0
            .ColWidth(0) = 750
            .ColWidth(1) = 3240
            .ColWidth(2) = 250
            .ColWidth(3) = 1350
            .ColWidth(4) = 1350
            .ColWidth(5) = 480
            .FixedAlignment(0) = 4
            .FixedAlignment(1) = 4
            .FixedAlignment(2) = 4
            .FixedAlignment(3) = 4
            .FixedAlignment(4) = 4
            .FixedAlignment(5) = 4
            .Row = 0
            .Col = 0
            .Text = "Rub"
            .Col = 1
            .Text = "Nome da Rubrica "
            .Col = 2
            .Text = "?"
            .Col = 3
            .Text = "Fator X"
            .Col = 4
            .Text = "Fator /"
            .Col = 5
            .Text = "R/V"
        End With

        Call sMontaGrid()
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
    End Sub


    ''' <summary>
    ''' Rows whose code column is empty, such as the padding rows, are ignored. Linked status is
    ''' read by comparing the cell picture with picOk.Picture by reference.
    ''' </summary>
    Private Sub grBase_Click() Handles grBase.Click
        Me.grBase.Col = 0
        If Me.grBase.Text = "" Then Exit Sub

        With Me.grBase
            liLinha = .RowSel
            .Col = 2
            If .CellPicture Is Me.picOk.Picture Then
                Me.optSN(0).Value = True
            Else
                Me.optSN(1).Value = True
            End If
            .Col = 3
            Me.txMult.Text = VBLibrary.VB6Methods.Format6(.Text, "#,##0.0000", 0, 0)
            .Col = 4
            Me.txDiv.Text = VBLibrary.VB6Methods.Format6(.Text, "#,##0.0000", 0, 0)
            .Col = 5
            ' Any text not starting with R is treated as V.
            If Strings.Left(.Text, 1) = "R" Then
                Me.optRV(0).Value = True
            Else
                Me.optRV(1).Value = True
            End If

            Me.frEdVinc.Enabled = True
            Me.frEdVinc.ForeColor = System.Drawing.Color.Blue
            .Col = 2
            If Me.optSN(0).Value Then
                Me.optSN(0).SetFocus()
            Else
                Me.optSN(1).SetFocus()
            End If
            .Col = 0
            ' Extending the selection to the last column highlights the whole row.
            .ColSel = .Cols - 1
        End With
    End Sub


    ''' <summary>
    ''' Selects the opposite of the row's current linked state and forces V before calling
    ''' cmdProcessa_Click, so one double-click toggles the link. The privilege is checked here and
    ''' again inside cmdProcessa_Click.
    ''' </summary>
    Private Sub grBase_DblClick() Handles grBase.DblClick
        If Not CR77Lib.CR_f76ChecaUsrPriv(F_REM.F_grpUsrPriv, crSEG_EXCLUIR, 0) Then Exit Sub

        Me.grBase.Col = 0
        If Me.grBase.Text = "" Then Exit Sub
        With Me.grBase
            liLinha = .RowSel
            .Col = 2
            If .CellPicture Is Me.picOk.Picture Then
                Me.optSN(1).Value = True
            Else
                Me.optSN(0).Value = True
            End If
            .Col = 3
            Me.txMult.Text = VBLibrary.VB6Methods.Format6(.Text, "#,##0.0000", 0, 0)
            .Col = 4
            Me.txDiv.Text = VBLibrary.VB6Methods.Format6(.Text, "#,##0.0000", 0, 0)
            .Col = 5
            Me.optRV(1).Value = True
            .Col = 0
            .ColSel = .Cols - 1

            Me.frEdVinc.Enabled = True
            Me.frEdVinc.ForeColor = System.Drawing.Color.Blue
            Call cmdProcessa_Click()
        End With
    End Sub

    ''' <summary>
    ''' Clears the grid by shrinking it to the header row and then restoring its height-based size.
    ''' It reads records with MontaSet and LeProximo while Retorno stays 0.
    ''' </summary>
    Private Sub sMontaGrid()
        On Error GoTo Err_MontaGrid
        Dim siCt As Short, slRef As String = ""

        Me.MousePointer = 11
        VBLibrary.VB6Methods.DoEvents6()

        With Me.grBase
            .Rows = 1
            .Rows = Me.grBase.Height / 230
        End With
        With Me.oGrpRub
            .CodEmpresa = P_EmpRubrica
            .CodGrupo = F_REM.F_sCodigo
            .CodSubGrupo = F_REM.F_sCodSubGrp
            .MontaSet()
            siCt = 1
            If .Retorno = 0 Then
                Do While .Retorno = 0
                    Me.grBase.Row = siCt
                    Me.grBase.Col = 0
                    Me.grBase.ColAlignment(0) = 2
                    Me.grBase.Text = .CodigoRubrica
                    Me.grBase.Col = 1
                    Me.grBase.Text = .Denominacao
                    Me.grBase.Col = 2
                    ' A check is shown only when the record's subgroup equals the form's subgroup,
                    ' compared numerically through Val.
                    If .CodSubGrupo = (Val(F_REM.F_sCodSubGrp)) Then
                        Me.grBase.CellPicture = Me.picOk.Picture
                    Else
                        Me.grBase.CellPicture = VBLibrary.VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
                    End If
                    Me.grBase.Col = 3
                    ' Null factors are displayed as 1.
                    If IsDBNull(.FatorMultipl) Then
                        Me.grBase.Text = VBLibrary.VB6Methods.Format6(1, "##,##0.0000", 0, 0)
                    Else
                        Me.grBase.Text = VBLibrary.VB6Methods.Format6(.FatorMultipl, "##,##0.0000;-##,##0.0000", 0, 0)
                    End If

                    Me.grBase.Col = 4
                    If IsDBNull(.FatorDivisao) Then
                        Me.grBase.Text = VBLibrary.VB6Methods.Format6(1, "##,##0.0000", 0, 0)
                    Else
                        Me.grBase.Text = VBLibrary.VB6Methods.Format6(.FatorDivisao, "##,##0.0000;-##,##0.0000", 0, 0)
                    End If
                    Me.grBase.Col = 5
                    ' Only a stored 0 shows R; null or any other value shows V.
                    If IsDBNull(.ReferValor) Then
                        slRef = "V"
                    Else
                        If .ReferValor = 0 Then
                            slRef = "R"
                        Else
                            slRef = "V"
                        End If
                    End If
                    Me.grBase.Text = slRef

                    siCt = siCt + 1
                    ' The grid grows one row at a time. For example, with 10 rows (0 to 9),
                    ' filling row 9 makes siCt 10, so Rows becomes 11 and one blank row remains.
                    If siCt > Me.grBase.Rows - 1 Then
                        Me.grBase.Rows = siCt + 1
                    End If

                    .LeProximo()
                    ' DoEvents keeps the form responsive while long lists load.
                    VBLibrary.VB6Methods.DoEvents6()
                Loop
            End If
        End With

' Both the normal end and the error path (via Resume) hide the status message and restore the
' cursor.
Exit_MontaGrid:
        Call CR77Lib.oErr.CR_HideStaticMsg("")
        Me.MousePointer = 0
        Exit Sub

Err_MontaGrid:
        Select Case oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
            Case crVOLTAR
            Case crCONTINUAR
            Case crAVALIAR
        End Select
        Resume Exit_MontaGrid
    End Sub

    Private Sub txDiv_KeyPress(ByRef KeyAscii As Short) Handles txDiv.KeyPress
        ' Enter is swallowed, and a typed period (46) is turned into a comma (44).
        If KeyAscii = 13 Then KeyAscii = 0
        If KeyAscii = 46 Then KeyAscii = 44
    End Sub

    Private Sub txMult_KeyPress(ByRef KeyAscii As Short) Handles txMult.KeyPress
        If KeyAscii = 13 Then KeyAscii = 0
        If KeyAscii = 46 Then KeyAscii = 44
    End Sub
End Class
