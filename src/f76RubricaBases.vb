' Lets the user link base rubrics to the incidence rubric whose code and name come from
' f76RubricaEditaESocial30 and are shown in the status bar. sMontaGrid fills grBase from oBase,
' one row per base rubric, with a check picture in column 2 marking the linked ones. Clicking a
' row copies it into the edit frame, and cmdProcessa writes the edited values back into that row.
' Double-clicking a row toggles its link instead. Both paths then call SalvaBase, which reads the
' row back from the grid, so the grid is the only source for what gets saved or deleted.
Imports F_REM.F_Priv
Imports CR77Lib
Imports CR77LibView
Imports CR77LibLogin
Imports CRToolBar80
Imports CRErro80
Imports CRSegMgr80
Imports CRLib80
Imports CRCadPes80
Imports VBLibrary.VB6Methods

Partial Friend Class f76RubricaBases
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Grid row picked by the last click or double-click; cmdProcessa writes to and saves this row.
    ''' </summary>
    Private liLinha As Short
    ''' <summary>
    ''' Shared by Form_Load (connection), sMontaGrid (reading) and SalvaBase (saving and deleting),
    ''' so its key fields are set again before each use.
    ''' </summary>
    Private oBase As New o76RubricasBases
    Public optSN As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optOp As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optRV As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        optSN = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optSN_001, optSN_000})
        optOp = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOp_001, optOp_000})
        optRV = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optRV_001, optRV_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    Private Sub cmdProcessa_Click() Handles cmdProcessa.Click
        'No período de protótipo e estudo preliminar do ESocial, não existe "códigos ESocial" para Rubricas Base.
        Dim texto As String = ""
        ' An empty multiplier becomes 1; the same happens for the divisor below.
        If Trim(txMult.Text) = "" Then txMult.Text = 1

        If Not IsNumeric6(txMult.Text) Then
            ' Message 168 names the bad field, and focus returns to it so nothing is written to
            ' the grid.
            oErr.CR_Msg(168, vbCritical, "Multiplicador")
            txMult.SetFocus()
            Exit Sub
        End If
        If CDbl(txMult.Text) = 0 Then txMult.Text = 1

        txMult.Text = Format6(txMult.Text, "#,##0.0000", 0, 0)

        If Trim(txDiv.Text) = "" Then txDiv.Text = 1
        If Not IsNumeric6(txDiv.Text) Then
            oErr.CR_Msg(168, vbCritical, "Divisor")
            txDiv.SetFocus()
            Exit Sub
        End If
        ' Zero is tested after rounding to four decimals, so a divisor of 0.00001 formats to
        ' 0.0000 and is replaced by 1.
        If CDbl(Format6(txDiv.Text, "#,##0.0000", 0, 0)) = 0 Then txDiv.Text = 1
        txDiv.Text = Format6(txDiv.Text, "#,##0.0000", 0, 0)

        ' The edited values go into the grid row first, because SalvaBase reads the grid and not
        ' the edit controls.
        grBase.Row = liLinha
        grBase.Col = 2
        ' optSN(1) means "not linked" and clears the check picture, which SalvaBase later treats
        ' as a delete.
        If optSN(1).Value = True Then
            grBase.CellPicture = LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
        Else
            grBase.CellPicture = picOk.Picture
        End If
        grBase.Col = 3
        grBase.Text = Format6(txMult.Text, "#,##0.0000", 0, 0)
        grBase.Col = 4
        grBase.Text = Format6(txDiv.Text, "#,##0.0000", 0, 0)
        grBase.Col = 5
        ' Column 5 holds two characters, R or V and then + or -. For example, optRV(1) with
        ' optOp(0) gives "V+".
        If optRV(0).Value Then
            texto = "R"
        Else
            texto = "V"
        End If
        If optOp(0).Value Then
            texto = texto & "+"
        Else
            texto = texto & "-"
        End If
        grBase.Text = texto

        ' The editor is reset to its defaults (factors 1, not linked, V, +) before saving; this is
        ' harmless because SalvaBase uses the grid row already written.
        txMult.Text = Format6(1, "#,##0.00", 0, 0)
        txDiv.Text = Format6(1, "#,##0.00", 0, 0)

        optSN(1).Value = True
        optRV(0).Value = False
        optRV(1).Value = True
        optOp(0).Value = True
        optOp(1).Value = False

        Call SalvaBase(liLinha)
        ' OLE color 0 turns the frame caption back to black, undoing the blue set by grBase_Click.
        frEdVinc.ForeColor = VBLibrary.VB6Support.FromOleColor6(0)

        Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIncluir)
        grBase.Col = 0
    End Sub
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        ' Errors in the toolbar handler are ignored.
        On Error Resume Next

        Select Case Button.Key
            Case "SAI"
                Unload6(Me)
            Case "CANCELA"
                ' Cancel disables and clears the editor without touching the grid or the database.
                frEdVinc.Enabled = False
                txMult.Text = ""
                txDiv.Text = ""
                Call CRTBAR1.CR_SetBarra("00002")
            Case Else
        End Select

    End Sub
    Private Sub Form_Load() Handles MyBase.Load

        Call setaHelpContextID(Me)
        Call CR_s76CenterForm(Me)
        Call CRTBAR1.CR_SetBarra("00002")

        With oBase
            ' The data object must have its connection before sMontaGrid runs at the end of the
            ' load.
            Call SetaConexao(.BD)
        End With

        stBar_Control.Width = (Me.Width / 15) - 1
        ' The incidence rubric's code is kept in panel 1. SalvaBase and sMontaGrid both read it
        ' back from here.
        stBar_Panel1.Text = f76RubricaEditaESocial30.txCodRub.Text
        stBar_Panel2.Text = f76RubricaEditaESocial30.txDenom.Text

        txMult.Text = Format6(1, "#,##0.00", 0, 0)
        txDiv.Text = Format6(1, "#,##0.00", 0, 0)

        optSN(1).Value = True
        optRV(0).Value = False
        optRV(1).Value = True
        optOp(0).Value = True
        optOp(1).Value = False

        frEdVinc.Enabled = False

        ' Creates as many rows as fit in the grid's height at 230 per row. A height of 2300 gives
        ' 10 rows, including the fixed header row.
        grBase.Rows = (grBase.Height / 230)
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
        grBase.Row = 0
        grBase.Col = 0
        grBase.Text = "Rub"
        grBase.Col = 1
        grBase.Text = "Nome da Rubrica Base"
        grBase.Col = 2
        grBase.Text = "?"
        grBase.Col = 3
        grBase.Text = "Fator X"
        grBase.Col = 4
        grBase.Text = "Fator /"
        grBase.Col = 5
        grBase.Text = "R/V"

        Call sMontaGrid()
    End Sub
    ''' <summary>
    ''' While the form is not minimized, panel 2 takes the width panel 1 leaves, less a margin of
    ''' 90.
    ''' </summary>
    Private Sub Form_Resize() Handles MyBase.Resize
        If Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized Then
            stBar_Panel2.Width = (Me.Width - stBar_Panel1.Width) - (90)
        End If
    End Sub
    ''' <summary>
    ''' pCol is a grid row index. A checked row is saved with its factors and R/V and +/- codes, and
    ''' an unchecked row is deleted. The check is skipped without a read-write privilege on rubric
    ''' records.
    ''' </summary>
    Private Sub SalvaBase(ByVal pCol As Short)
        On Error GoTo Err_Renamed

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        If CR_f76ChecaUsrPriv(F_REM.F_Priv.CadRubr, CRSegMgr80.crEnumPrivilegios.crPrivReadWrite, 0) Then

            Dim liRubr As Short
            Dim lsRubr As Single
            Dim ldRubr As Single
            Dim liRefer As Short
            Dim liSoma As Short
            With oBase
                grBase.Row = pCol
                .CodEmpresa = P_EmpRubrica
                .CodigoRubricaIncid = Val(stBar_Panel1.Text)

                grBase.Col = 0
                liRubr = Val(grBase.Text)

                .CodigoRubricaBase = liRubr

                grBase.Col = 2
                ' The link state is read from the cell picture itself, by comparing it with
                ' picOk.Picture.
                If grBase.CellPicture Is picOk.Picture Then
                    grBase.Col = 3
                    ' The formatted cell text is converted implicitly to Single.
                    lsRubr = grBase.Text
                    grBase.Col = 4
                    ldRubr = grBase.Text
                    grBase.Col = 5
                    ' The codes are the reverse of sMontaGrid: R maps to ReferValor 0 and V to 1,
                    ' and "+" maps to Operacao 0 and anything else to 1.
                    If Strings.Left(grBase.Text, 1) = "R" Then
                        liRefer = 0
                    Else
                        liRefer = 1
                    End If
                    If Strings.Right(grBase.Text, 1) = "+" Then
                        liSoma = 0
                    Else
                        liSoma = 1
                    End If
                    .FatorMultipl = lsRubr
                    .FatorDivisao = ldRubr
                    .ReferValor = liRefer
                    .Operacao = liSoma

                    Call .Salva()
                Else
                    Call .Exclui()
                End If
            End With
        End If

Err_sai:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Err_Renamed:
        ' Any failure is reported under "Atualização", and the mouse pointer is restored through
        ' Err_sai.
        Call oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Atualização")
        Resume Err_sai
    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    End Sub
    Private Sub grBase_Click() Handles grBase.Click
        With grBase
            .Col = 0
            ' An empty code cell marks one of the spare rows below the data. Clicking it presses
            ' Incluir instead of opening the editor.
            If .Text = "" Then
                Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIncluir)
                Exit Sub
            Else
                Call CRTBAR1.CR_SetBarra("00001")
            End If
            ' RowSel is remembered so a later cmdProcessa saves into this same row.
            liLinha = .RowSel
            .Col = 2
            If .CellPicture Is picOk.Picture Then
                optSN(0).Value = True
            Else
                optSN(1).Value = True
            End If
            .Col = 3
            txMult.Text = Format6(.Text, "#,##0.0000", 0, 0)
            .Col = 4
            txDiv.Text = Format6(.Text, "#,##0.0000", 0, 0)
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
            .Col = 0
            ' Selecting columns 0 to 5 highlights the whole row being edited.
            .ColSel = 5
            frEdVinc.Enabled = True
            frEdVinc.ForeColor = System.Drawing.Color.Blue
            If optSN(0).Value = True Then
                optSN(0).SetFocus()
            Else
                optSN(1).SetFocus()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Toggles the row's link at once and saves it without using the editor. The factors are reset
    ''' to 1.0000 and the code to "V+", so a newly linked row is stored with these defaults, and an
    ''' unlinked row is deleted.
    ''' </summary>
    Private Sub grBase_DblClick() Handles grBase.DblClick
        On Error Resume Next
        With grBase
            liLinha = .RowSel
            .Col = 0
            If .Text = "" Then
                Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIncluir)
                Exit Sub
            End If
            .Col = 2
            If .CellPicture Is picOk.Picture Then
                .CellPicture = LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
            Else
                .CellPicture = picOk.Picture
            End If
            .Col = 3
            .Text = Format6(1.0#, "#,##0.0000", 0, 0)
            .Col = 4
            .Text = Format6(1.0#, "#,##0.0000", 0, 0)
            .Col = 5
            .Text = "V+"
            txMult.Text = Format6(1, "#,##0.00", 0, 0)
            txDiv.Text = Format6(1, "#,##0.00", 0, 0)

            optSN(1).Value = True
            optRV(0).Value = False
            optRV(1).Value = True
            optOp(0).Value = True
            optOp(1).Value = False

            Call SalvaBase(liLinha)
            .Col = 0
            .ColSel = 5
            frEdVinc.ForeColor = VBLibrary.VB6Support.FromOleColor6(0)
            ' Leaves the toolbar in the Incluir state, as cmdProcessa does.
            Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBIncluir)
        End With

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from oBase for the incidence rubric in panel 1, reading records while
    ''' Retorno is 0.
    ''' </summary>
    Private Sub sMontaGrid()
        On Error GoTo Err_Renamed

        Dim liSoma As Short
        Dim lsCalc As String = ""
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        DoEvents6()
        With grBase
            ' Dropping to one row clears the old data before the empty rows are recreated.
            .Rows = 1
            .Rows = (.Height / 230)
        End With

        With oBase
            .CodEmpresa = P_EmpRubrica
            .CodigoRubricaIncid = stBar_Panel1.Text
            Call .MontaSet(1)
            If .Retorno = 0 Then
                liSoma = 1
                Do While .Retorno = 0
                    grBase.Row = liSoma
                    grBase.Col = 0
                    grBase.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                    grBase.Text = .CodigoRubricaBase
                    grBase.Col = 1
                    grBase.Text = .Denominacao
                    grBase.Col = 2
                    ' A row is checked when its incidence code equals the code in panel 1.
                    If .CodigoRubricaIncid = Val(stBar_Panel1.Text) Then
                        grBase.CellPicture = picOk.Picture
                    Else
                        grBase.CellPicture = LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
                    End If
                    grBase.Col = 3
                    ' Null factors are shown as 1.0000, the same default the editor uses.
                    If IsDBNull(.FatorMultipl) Then
                        grBase.Text = Format6(1, "##,##0.0000", 0, 0)
                    Else
                        grBase.Text = Format6(.FatorMultipl, "##,##0.0000;-##,##0.0000", 0, 0)
                    End If
                    grBase.Col = 4
                    If IsDBNull(.FatorDivisao) Then
                        grBase.Text = Format6(1, "##,##0.0000", 0, 0)
                    Else
                        grBase.Text = Format6(.FatorDivisao, "##,##0.0000;-##,##0.0000", 0, 0)
                    End If
                    grBase.Col = 5
                    ' A null ReferValor shows as V and a null Operacao as "+", so after SalvaBase
                    ' a null is stored as 1 and 0 respectively.
                    If IsDBNull(.ReferValor) Then
                        lsCalc = "V"
                    ElseIf .ReferValor = 0 Then
                        lsCalc = "R"
                    Else
                        lsCalc = "V"
                    End If
                    If IsDBNull(.Operacao) Then
                        lsCalc = lsCalc & "+"
                    ElseIf .Operacao = 0 Then
                        lsCalc = lsCalc & "+"
                    Else
                        lsCalc = lsCalc & "-"
                    End If
                    grBase.Text = lsCalc
                    liSoma = liSoma + 1
                    ' Adds a row when the data reaches the bottom. With 10 rows, writing row 9
                    ' makes liSoma 10, so Rows becomes 11 and the next record has a row.
                    If liSoma > grBase.Rows - 1 Then
                        grBase.Rows = liSoma + 1
                    End If
                    .LeProximo()
                Loop
            End If
        End With

Err_sai:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Err_Renamed:

        Dim liRet As Short
        liRet = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
        ' When the error handler returns 5, execution continues after the failing statement. Any
        ' other result ends the routine.
        If liRet = 5 Then Resume Next
        Resume Err_sai
    End Sub
End Class
