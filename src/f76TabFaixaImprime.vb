Option Strict Off
Option Explicit On

''' <summary>
''' Prints the value-range tables of the tables company (F_REM.F_sEmpTabela) through the report
''' manager: all tables or only the one open in f76TabFaixas (F_sCodTab), and only its validity
''' in force (AT_dDtIniVig) or every validity. Opened modeless by f76TabFaixas, which unloads it
''' when it closes.
''' </summary>
Friend Class f76TabFaixaImprime
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Form_Load replaces this instance with a new one before setting up its preview, and
    ''' Form_Unload releases it.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_000, optOpc_001})
        optVig = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optVig_000, optVig_001})
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Logs on with the shared connection, builds the selection formula from the chosen options,
    ''' then runs the report; every path ends at L0, which restores the cursor.
    ''' </summary>
    Private Sub sImprime()
        Dim sFormula As String
        Dim dVig As Object

        On Error GoTo L1

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        ' Single quotes are doubled so the code stays inside the formula's string literal, for
        ' example A'B becomes 'A''B'.
        sFormula = "{TABELA_HEADER.tabCodEmpresa} = '" & Replace(F_REM.F_sEmpTabela, "'", "''") & "'"
        If optOpc(1).Value And Trim(F_REM.F_sCodTab) <> "" Then
            sFormula = sFormula & " AND {TABELA_HEADER.tabCodTabela} = '" & Replace(F_REM.F_sCodTab, "'", "''") & "'"
        End If
        ' The validity filter is added only when "in force" is chosen and AT_dDtIniVig holds a
        ' valid date; it is passed as year, month and day numbers, so the formula does not depend
        ' on the text format of the date.
        If optVig(0).Value And VBLibrary.VB6Methods.IsDate6(F_REM.AT_dDtIniVig) Then
            dVig = VBLibrary.VB6Methods.CDate6(F_REM.AT_dDtIniVig)
            sFormula = sFormula & " AND {TABELA_FAIXA.tbfDtInicVigencia} = Date(" & Year(dVig) & "," & Month(dVig) & "," & Microsoft.VisualBasic.Day(dVig) & ")"
        End If
        Report1.SelectionFormula = sFormula

        Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 0)
        Report1.ReportFileName = CR_f76MontaNomeExterno("rrtbfx", False, 0)

        ' A False result shows the report manager's own error code and message, while runtime
        ' errors go to L1 instead.
        If Not Report1.Action(1) Then
            oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", 0)
        End If
L0:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
' Resume L0 clears the error state and returns to the cursor reset.
L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Impressão", 0)
        Resume L0
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo L1

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "IMPRIME"
                sImprime()
        End Select

        Exit Sub
L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Operação", 0)
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        CR_s76CenterForm(Me)

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, "Tabelas de Faixas")

        ' With no table open in the register, only "all tables" and "all validities" apply.
        If Trim(F_REM.F_sCodTab) = "" Then
            optOpc(0).Value = True
            optOpc(1).Enabled = False
        Else
            optOpc(1).Value = True
        End If
        If Not VBLibrary.VB6Methods.IsDate6(F_REM.AT_dDtIniVig) Then
            optVig(1).Value = True
            optVig(0).Enabled = False
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' Errors are ignored here, so releasing the report manager cannot stop the form from
        ' closing.
        On Error Resume Next
        Report1 = Nothing
    End Sub

End Class
