''' <summary>
''' Lists the incident rubrics for one base rubric and lets the user link or unlink each one and set
''' its factors. The base code and name are taken from f76RubricaEditaESocial30's text boxes into
''' the status panels, and stBar_Panel1 keys every query and save. sMontaGrid fills grBase from
''' oBase. A click copies a row into the edit frame, and cmdProcessa writes the frame back to that
''' row. A double-click toggles the link in place. Both paths call SalvaIncidente, which reads the
''' row back from the grid and saves or deletes it according to the column 2 picture.
''' </summary>
Friend Class f76RubricaIncidentes

    ''' <summary>
    ''' Shared record and cursor: CodEmpresa and CodigoRubricaBase are set before each MontaSet,
    ''' Salva or Exclui, and Retorno/LeProximo step through the rows that MontaSet returns.
    ''' </summary>
    Private oBase As New o76RubricasBases
    ''' <summary>
    ''' Grid row picked by the last click or double-click; cmdProcessa writes to and saves this row,
    ''' so a row must be clicked before processing.
    ''' </summary>
    Private liLinha As Short


    ''' <summary>
    ''' Validates the two factors, copies the edit frame into row liLinha, saves that row, then
    ''' resets the frame to the load-time defaults.
    ''' </summary>
    Private Sub cmdProcessa_Click() Handles cmdProcessa.Click

        Dim psOpcao As String = ""

        ' An empty or zero factor becomes 1; non-numeric text stops here with focus on the box,
        ' before anything is written to the grid.
        If Trim(txMult.Text) = "" Then txMult.Text = 1
        If Not VBLibrary.VB6Methods.IsNumeric6(txMult.Text) Then
            CR77Lib.oErr.CR_Msg(168, 16, "Multiplicador")
            txMult.SetFocus()
            Exit Sub
        ElseIf CDbl(txMult.Text) = 0 Then
            txMult.Text = 1
        End If
        ' For example, 1.5 shows as 1.5000 under a dot-decimal locale. The divisor below also keeps
        ' 4 decimals, as both grid cells do.
        txMult.Text = VBLibrary.VB6Methods.Format6(txMult.Text, "#,##0.0000", 0, 0)

        If Trim(txDiv.Text) = "" Then txDiv.Text = 1
        If Not VBLibrary.VB6Methods.IsNumeric6(txDiv.Text) Then
            CR77Lib.oErr.CR_Msg(168, 16, "Divisor")
            txDiv.SetFocus()
            Exit Sub
        ElseIf CDbl(VBLibrary.VB6Methods.Format6(txDiv.Text, "#,##0.0000", 0, 0)) = 0 Then
            txDiv.Text = 1
        End If
        txDiv.Text = VBLibrary.VB6Methods.Format6(txDiv.Text, "#,##0.0000", 0, 0)

        grBase.Row = liLinha
        grBase.Col = 2

        ' optSN(1) means not linked and clears the picture; the column 2 picture is the only link
        ' flag SalvaIncidente reads.
        If optSN(1).Value Then
            grBase.CellPicture = VBLibrary.VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
        Else
            grBase.CellPicture = picOk.Picture
        End If

        grBase.Col = 3
        grBase.Text = VBLibrary.VB6Methods.Format6(txMult.Text, "#,##0.0000", 0, 0)

        grBase.Col = 4
        grBase.Text = VBLibrary.VB6Methods.Format6(txDiv.Text, "#,##0.0000", 0, 0)

        grBase.Col = 5
        ' Column 5 holds two characters: R or V from optRV, then + or - from optOp, so optRV(1)
        ' with optOp(0) gives "V+"; grBase_Click and SalvaIncidente read the same two positions.
        If optRV(0).Value Then
            psOpcao = "R"
        Else
            psOpcao = "V"
        End If

        If optOp(0).Value Then
            psOpcao = psOpcao & "+"
        Else
            psOpcao = psOpcao & "-"
        End If
        grBase.Text = psOpcao

        ' The boxes go back to 1 with two decimals, the same text Form_Load shows.
        txMult.Text = VBLibrary.VB6Methods.Format6(1, "#,##0.00", 0, 0)
        txDiv.Text = VBLibrary.VB6Methods.Format6(1, "#,##0.00", 0, 0)

        ' Must come after the cells are filled, because SalvaIncidente takes its values from the
        ' grid row, not from the text boxes.
        Call SalvaIncidente(liLinha)

        optSN(1).Value = True
        optRV(0).Value = False
        optRV(1).Value = True
        optOp(0).Value = True
        optOp(1).Value = False

        frEdVinc.ForeColor = VBLibrary.VB6Support.FromOleColor6(0)

        ' Ends by pressing the toolbar's Limpa button through code.
        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crBotaoLimpa)
    End Sub


    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        ' Any error in the toolbar handler is ignored; keys other than SAI and CANCELA do nothing
        ' here.
        On Error Resume Next
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)

            Case "CANCELA"
                frEdVinc.Enabled = False

                txMult.Text = "" : txDiv.Text = ""

                ' Puts the toolbar back in the same state Form_Load sets.
                CRTBAR1.CR_SetBarra("00002")

                Exit Sub
        End Select
    End Sub


    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        CR_s76CenterForm(Me)

        CRTBAR1.CR_SetBarra("00002")
        SetaConexao(oBase.BD)

        stBar_Control.Width = CInt(Me.Width / 15 - 1)
        ' These panels must hold the base rubric before sMontaGrid runs, since its query and later
        ' saves convert stBar_Panel1 to the base code.
        stBar_Panel1.Text = f76RubricaEditaESocial30.txCodRub.Text
        stBar_Panel2.Text = f76RubricaEditaESocial30.txDenom.Text

        txMult.Text = VBLibrary.VB6Methods.Format6(1, "#,##0.00", 0, 0)
        txDiv.Text = VBLibrary.VB6Methods.Format6(1, "#,##0.00", 0, 0)

        optSN(1).Value = True
        optRV(0).Value = False
        optRV(1).Value = True
        optOp(0).Value = True
        optOp(1).Value = False

        frEdVinc.Enabled = False

        '--- Monta GRID -----------------------------------------------------------

        grBase.Rows = CInt(grBase.Height / 230)
        ' Columns: code, name, link picture, multiplier, divisor and the R/V sign code, titled
        ' below in that order.
        grBase.Cols = 6
        grBase.FixedRows = 1
        grBase.FixedCols = 0

        grBase.ColWidth(0) = 750
        grBase.ColWidth(1) = 4315
        grBase.ColWidth(2) = 250
        grBase.ColWidth(3) = 1350
        grBase.ColWidth(4) = 1350
        grBase.ColWidth(5) = 480

        grBase.FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grBase.FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grBase.FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grBase.FixedAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grBase.FixedAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grBase.FixedAlignment(5) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom

        '--- Titulos ---

        grBase.Row = 0

        grBase.Col = 0 : grBase.Text = "Rub"
        grBase.Col = 1 : grBase.Text = "Nome da Rubrica Incidente"
        grBase.Col = 2 : grBase.Text = "?"
        grBase.Col = 3 : grBase.Text = "Fator X"
        grBase.Col = 4 : grBase.Text = "Fator /"
        grBase.Col = 5 : grBase.Text = "R/V"

        ' Runs after the titles because it fills data rows from row 1 onward.
        Call sMontaGrid()
    End Sub


    ''' <summary>
    ''' pCol is used as a grid row number. Nothing is saved without the include privilege. A linked
    ''' row has its factors and codes parsed and is passed to Salva; an unlinked row goes to Exclui.
    ''' Either case writes an audit entry, and errors go to CR_TrataErros before the pointer is
    ''' restored.
    ''' </summary>
    Private Sub SalvaIncidente(ByVal pCol As Short)
        On Error GoTo TrataErro

        Dim piCodRubrImposto As Short
        Dim pdFatorMultipl As Single
        Dim pdFatorDivisao As Single
        Dim piReferValor As Short
        Dim piOperacao As Short

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        If CR_f76ChecaUsrPriv(F_REM.F_Priv.CadRubr, CRSegMgr80.crEnumPrivilegios.crPrivInclui, 0) Then
            With oBase

                .CodEmpresa = P_EmpRubrica
                .CodigoRubricaBase = CShort(stBar_Panel1.Text)

                grBase.Row = pCol
                ' Val turns a non-numeric code cell into 0 instead of raising an error.
                grBase.Col = 0 : piCodRubrImposto = CShort(Val(grBase.Text))
                .CodigoRubricaIncid = piCodRubrImposto

                '-- Se tiver Check Vincula

                grBase.Col = 2
                ' Reference comparison: only a cell given the picOk.Picture object itself counts
                ' as linked.
                If grBase.CellPicture Is picOk.Picture Then

                    '--- Completa OBJETO ...

                    grBase.Col = 3
                    ' Parses the four-decimal text that cmdProcessa or sMontaGrid wrote into the
                    ' cell.
                    pdFatorMultipl = CSng(grBase.Text)

                    grBase.Col = 4
                    pdFatorDivisao = CSng(grBase.Text)

                    grBase.Col = 5

                    ' "R" stores ReferValor 0 and anything else 1; "+" stores Operacao 0 and
                    ' anything else 1, mirroring how sMontaGrid decodes them.
                    If Strings.Left(grBase.Text, 1) = "R" Then
                        piReferValor = 0
                    Else
                        piReferValor = 1
                    End If

                    If Strings.Right(grBase.Text, 1) = "+" Then
                        piOperacao = 0
                    Else
                        piOperacao = 1
                    End If

                    .FatorMultipl = pdFatorMultipl
                    .FatorDivisao = pdFatorDivisao
                    .ReferValor = piReferValor
                    .Operacao = piOperacao

                    Call .Salva()
                    oAudit.CR_Registra("Vinculação Base às Rubricas Incidentes (Vinculação) " & _
                                       "Base/Rubrica: " & Val(stBar.Panels(1).Text) & " / " & piCodRubrImposto)
                Else
                    .Exclui()
                    oAudit.CR_Registra("Vinculação Base às Rubricas Incidentes (Desvinculação) " & _
                                       "Base/Rubrica: " & Val(stBar.Panels(1).Text) & " / " & piCodRubrImposto)
                End If

            End With

        End If

' Common exit for the normal and error paths, so the hourglass is always cleared.
Fim:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Atualização")
        Resume Fim

    End Sub


    ''' <summary>
    ''' Rows with an empty code cell are filler rows and are ignored. Otherwise the row is
    ''' remembered in liLinha and loaded into the frame, which is then enabled with a blue caption.
    ''' </summary>
    Private Sub grBase_Click() Handles grBase.Click
        On Error Resume Next

        With grBase
            .Col = 0

            If .Text = "" Then
                Exit Sub
            End If

            liLinha = .RowSel

            .Col = 2
            If .CellPicture Is picOk.Picture Then
                optSN(0).Value = True
            Else
                optSN(1).Value = True
            End If

            .Col = 3 : txMult.Text = VBLibrary.VB6Methods.Format6(.Text, "#,##0.0000", 0, 0)
            .Col = 4 : txDiv.Text = VBLibrary.VB6Methods.Format6(.Text, "#,##0.0000", 0, 0)

            .Col = 5
            If Strings.Left(.Text, 1) = "R" Then
                optRV(0).Value = True
            Else
                optRV(1).Value = True
            End If

            If Strings.Right(.Text, 1) = "+" Then
                optOp(0).Value = True
            Else
                optOp(1).Value = True
            End If

            frEdVinc.Enabled = True
            frEdVinc.ForeColor = System.Drawing.Color.Blue

            ' The selection spans the whole row, and focus goes to whichever link option matches
            ' the cell.
            .Col = 0 : .ColSel = 5
            If optSN(0).Value Then
                optSN(0).SetFocus()
            Else
                optSN(1).SetFocus()
            End If

            .Col = 0 : .ColSel = .Cols - 1

        End With

    End Sub

    ''' <summary>
    ''' Toggles the link of the double-clicked row and saves it at once. liLinha is set even when
    ''' the row is empty, in which case only Limpa is pressed.
    ''' </summary>
    Private Sub grBase_DblClick() Handles grBase.DblClick
        On Error Resume Next
        With grBase

            liLinha = .RowSel
            .Col = 0

            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crBotaoLimpa)
                Exit Sub
            End If

            .Col = 2

            If .CellPicture Is picOk.Picture Then
                .CellPicture = VBLibrary.VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
            Else
                .CellPicture = picOk.Picture
            End If

            ' A toggled row always restarts at 1.0000 / 1.0000 / "V+", whatever factors it held
            ' before.
            .Col = 3 : .Text = VBLibrary.VB6Methods.Format6(1.0, "#,##0.0000", 0, 0)
            .Col = 4 : .Text = VBLibrary.VB6Methods.Format6(1.0, "#,##0.0000", 0, 0)
            .Col = 5 : .Text = "V+"

            txMult.Text = VBLibrary.VB6Methods.Format6(1, "#,##0.00", 0, 0)
            txDiv.Text = VBLibrary.VB6Methods.Format6(1, "#,##0.00", 0, 0)

            optSN(1).Value = True
            optRV(0).Value = False
            optRV(1).Value = True
            optOp(0).Value = True
            optOp(1).Value = False

            ' The grid cells are already reset at this point, so the save stores the neutral
            ' factors with the new link state.
            Call SalvaIncidente(liLinha)

            .Col = 0 : .ColSel = 5
            frEdVinc.ForeColor = VBLibrary.VB6Support.FromOleColor6(0)
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crBotaoLimpa)

        End With
    End Sub

    Private Sub Form_Resize() Handles MyBase.Resize
        If Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized Then
            ' Panel 2 takes the width left after panel 1; this is skipped while the form is
            ' minimized.
            stBar_Panel2.Width = CInt(Me.Width - stBar_Panel1.Width - 90)
        End If
    End Sub


    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
    End Sub

    ''' <summary>
    ''' Refills grBase for the current base rubric. If MontaSet leaves Retorno nonzero, no rows are
    ''' written; otherwise rows are written until LeProximo makes Retorno nonzero.
    ''' </summary>
    Private Sub sMontaGrid()
        Dim viLin As Short
        Dim psTipo As String = ""

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        VBLibrary.VB6Methods.DoEvents6()

        On Error GoTo TrataErro

        ' The starting row count comes from the grid height, and the loop below adds rows as
        ' needed.
        grBase.Rows = CInt(grBase.Height / 230)   'col altura/ usada para trabalhar c/ redimencionamento

        Dim x As Short

        With oBase

            .CodEmpresa = P_EmpRubrica
            .CodigoRubricaBase = CShort(stBar_Panel1.Text)

            Call .MontaSet(0)

            If .Retorno Then
            Else

                viLin = 1 'atualiza índice da array para montar grBase

                Do While .Retorno = 0

                    grBase.Row = viLin
                    grBase.Col = 0 : grBase.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                    grBase.Text = .CodigoRubricaIncid

                    grBase.Col = 1 : grBase.Text = .Denominacao

                    grBase.Col = 2
                    ' A record is shown as linked when its base code equals the code in
                    ' stBar_Panel1.
                    If .CodigoRubricaBase = Val(stBar_Panel1.Text) Then
                        grBase.CellPicture = picOk.Picture
                    Else
                        grBase.CellPicture = VBLibrary.VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
                    End If

                    grBase.Col = 3
                    ' Null factors show as 1.0000; a null ReferValor shows V and a null Operacao
                    ' shows +, matching the double-click defaults.
                    If IsDBNull(.FatorMultipl) Then
                        grBase.Text = VBLibrary.VB6Methods.Format6(1, "##,##0.0000", 0, 0)
                    Else
                        grBase.Text = VBLibrary.VB6Methods.Format6(.FatorMultipl, "##,##0.0000;-##,##0.0000", 0, 0)
                    End If

                    grBase.Col = 4
                    If IsDBNull(.FatorDivisao) Then
                        grBase.Text = VBLibrary.VB6Methods.Format6(1, "##,##0.0000", 0, 0)
                    Else
                        grBase.Text = VBLibrary.VB6Methods.Format6(.FatorDivisao, "##,##0.0000;-##,##0.0000", 0, 0)
                    End If

                    grBase.Col = 5
                    If IsDBNull(.ReferValor) Then
                        psTipo = "V"
                    ElseIf .ReferValor = 0 Then
                        psTipo = "R"
                    Else
                        psTipo = "V"
                    End If

                    If IsDBNull(.Operacao) Then
                        psTipo = psTipo & "+"
                    ElseIf .Operacao = 0 Then
                        psTipo = psTipo & "+"
                    Else
                        psTipo = psTipo & "-"
                    End If
                    grBase.Text = psTipo


                    viLin = viLin + 1 'incrementa indice para array grBase( Lin, Col)

                    ' Keeps one row past the last written one; with 10 rows, writing row 9 makes
                    ' viLin 10, which exceeds 9, so Rows becomes 11.
                    If viLin > (grBase.Rows - 1) Then grBase.Rows = viLin + 1 'fim Grid

                    .LeProximo() 'le proximo resultado

                Loop

            End If
        End With

Fim:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        x = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
        ' When the handler returns 5, the loop continues after the failing statement; any other
        ' result ends the load through Fim.
        If x = 5 Then
            Resume Next
        End If
        Resume Fim

    End Sub


End Class
