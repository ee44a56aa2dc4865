' Lists the quotations of one economic indicator between two dates in a grid, and passes the
' clicked row back through F_REM. Form_Load takes the indicator code and name from F_REM, sets the
' default dates and builds a four-column header. cmdMostra checks both dates and then calls
' smostragrid. smostragrid sets the filter on oIndFat, opens its set with MontaSet and steps
' through it with LeProximo while Retorno is 0. Editing either date clears and disables the grid,
' so a row can only be picked after the list is rebuilt for the current dates.
Option Strict Off
Option Explicit On
Partial Friend Class f76Cotacao
	Inherits VBLibrary.VB6Form
	''' <summary>
	''' Form_Load gives this object its connection and database type, and smostragrid reuses it for
	''' every query.
	''' </summary>
	Private oIndFat As New o77IndiceFator

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

    Private Sub cmdMostra_click() Handles cmdMostra.Click
        If Not VBLibrary.VB6Methods.IsDate6(txeDataInicio.Text) Then
            VBLibrary.VB6Methods.MsgBox6("Data inválida!", MsgBoxStyle.Information, "Crítica")
            txeDataInicio.SetFocus()
            Exit Sub
        End If
        If Not VBLibrary.VB6Methods.IsDate6(txeDataFinal.Text) Then
            VBLibrary.VB6Methods.MsgBox6("Data inválida!", MsgBoxStyle.Information, "Crítica")
            txeDataFinal.SetFocus()
            Exit Sub
        End If
        ' Turns the grid back on after the date Change handlers disabled it, so rows can be
        ' clicked only once the list matches the dates.
        grCot.Enabled = True
        Call smostragrid()
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo L1

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
        End Select
L0:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        Dim r As Short
        ' CR_ExibeErros shows any error raised in the toolbar handler, then control resumes at L0
        ' so the mouse pointer is reset; the result r is not used.
        r = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume L0
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Call CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        Call CRTBAR1.CR_SetBarra("0")
        With oIndFat
            ' The connection has to be set here, before smostragrid calls MontaSet on this same
            ' object.
            Call CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
        End With
        Text1.Text = F_REM.F_ratCodIndic
        Text2.Text = F_REM.F_ratNomeIndic
        ' The default range runs from a fixed early start date to the last day of the current
        ' year, built from Year(Today).
        txeDataInicio.Text = VBLibrary.VB6Methods.Format6("01/01/1901", "dd/mm/yyyy", 0, 0)
        txeDataFinal.Text = VBLibrary.VB6Methods.Format6("31/12/" & Year(Today), "dd/mm/yyyy", 0, 0)
        grCot.Cols = 4
        ' The row count fills the visible height at 230 height units per row, so a height of 2300
        ' gives 10 rows, with row 0 as the header.
        grCot.Rows = grCot.Height / 230
        grCot.FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom

        grCot.ColWidth(0) = 1250
        grCot.ColWidth(1) = 1815
        grCot.ColWidth(2) = 1815
        grCot.ColWidth(3) = 1815

        grCot.Row = 0
        grCot.Col = 0
        grCot.Text = "Data"
        grCot.Col = 1
        grCot.Text = "Valor"
        grCot.Col = 2
        grCot.Text = "Multiplicador"
        grCot.Col = 3
        grCot.Text = "Divisor"

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub grCot_Click() Handles grCot.Click
        grCot.Col = 0
        ' grCot.Row holds the clicked row. A blank date cell marks an empty padding row, so
        ' nothing is copied from it. The numeric cells are read back with CDbl from their
        ' "#,##0.00" text, and the routine leaves the grid on column 3.
        If Trim(grCot.Text) <> "" Then
            F_REM.F_DataCotacao = grCot.Text
            grCot.Col = 1
            F_REM.F_ValorCotacao = CDbl(grCot.Text)
            grCot.Col = 2
            F_REM.F_MultCotacao = CDbl(grCot.Text)
            grCot.Col = 3
            F_REM.F_DivCotacao = CDbl(grCot.Text)
        End If
    End Sub

    Private Sub smostragrid()
        On Error GoTo L0
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' Setting Rows to 1 drops every data row but keeps the header; the next line re-adds empty
        ' padding rows.
        grCot.Rows = 1
        grCot.Rows = grCot.Height / 230
        With oIndFat
            .CodIndicEconomico = Text1.Text
            .dtInicio = txeDataInicio.Text
            .DtFInal = txeDataFinal.Text
            .TotalSet = True
            Call .MontaSet()
            ' A nonzero Retorno after MontaSet ends the routine here and leaves the grid empty.
            If .Retorno Then
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                Exit Sub
            End If
        End With
        Dim lLinha As Short
        lLinha = 1
        With oIndFat
            Do While .Retorno = 0
                grCot.Row = lLinha
                grCot.Col = 0
                grCot.Text = VBLibrary.VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy", 0, 0)
                grCot.Col = 1
                grCot.ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftCenter
                grCot.Text = VBLibrary.VB6Methods.Format6(.ValorIndice, "#,##0.00", 0, 0)
                grCot.Col = 2
                grCot.ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftCenter
                grCot.Text = VBLibrary.VB6Methods.Format6(.FatorMultiplicacao, "#,##0.00", 0, 0)
                grCot.Col = 3
                grCot.ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftCenter
                grCot.Text = VBLibrary.VB6Methods.Format6(.FatorDivisao, "#,##0.00", 0, 0)
                lLinha = lLinha + 1
                ' Once the rows that fill the height are used up, the grid grows one row per
                ' record, always keeping one empty row below the last record.
                If lLinha > grCot.Rows - 1 Then
                    grCot.Rows = lLinha + 1
                End If
                .LeProximo()
            Loop
        End With
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L0:
        Dim r As Short
        r = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
        ' When CR_TrataErros returns 5, execution resumes after the failing statement; any other
        ' result leaves the routine with the pointer restored.
        If r = 5 Then
            Resume Next
        End If
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub txeDataFinal_Change() Handles txeDataFinal.Change
        ' Any edit to a date empties and disables the grid, so the old list can't be clicked until
        ' Mostra is run again.
        grCot.Rows = 1
        grCot.Rows = grCot.Height / 235
        grCot.Enabled = False
    End Sub

    Private Sub txeDataFinal_GotFocus() Handles txeDataFinal.GotFocus
        ' The date mask is applied only when the field gains focus.
        txeDataFinal.Mask = "##/##/####"
    End Sub

    Private Sub txeDataInicio_Change() Handles txeDataInicio.Change
        grCot.Rows = 1
        grCot.Rows = grCot.Height / 235
        grCot.Enabled = False
    End Sub

    Private Sub txeDataInicio_GotFocus() Handles txeDataInicio.GotFocus
        txeDataInicio.Mask = "##/##/####"
    End Sub
End Class
