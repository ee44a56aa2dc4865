Option Strict Off
Option Explicit On

Imports VBLibrary

''' <summary>
''' Prints the days and day groups (TipoOcorrencia) of the payment calendar open in
''' f77CalendDetalhe (F_REM.REM_CodCalend) over a period, all days or only the non-working ones.
''' </summary>
Friend Class f77CalendImp
    Inherits VBLibrary.VB6Form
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
        optOcor = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOcor_000, optOcor_001})
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Both dates must parse and the end must not be before the start; each failure shows a
    ''' message, focuses the offending field and prints nothing.
    ''' </summary>
    Private Sub sImprime()
        Dim dIni, dFim As Date

        If Not VB6Methods.IsDate6(txeDtIni.FormattedText) Then
            oErr.CR_Msg(22, 16, "Crítica")
            txeDtIni.SetFocus()
            Exit Sub
        End If
        If Not VB6Methods.IsDate6(txeDtFim.FormattedText) Then
            oErr.CR_Msg(22, 16, "Crítica")
            txeDtFim.SetFocus()
            Exit Sub
        End If
        dIni = VB6Methods.CDate6(txeDtIni.FormattedText)
        dFim = VB6Methods.CDate6(txeDtFim.FormattedText)
        If dFim < dIni Then
            oErr.CR_Msg(143, 16, "Crítica")
            txeDtFim.SetFocus()
            Exit Sub
        End If

        ' From here any error shows a message and resumes at L0, so the hourglass is always reset.
        On Error GoTo L1
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
        ' Quotes in the calendar code are doubled so they cannot end the literal, and dates go in
        ' as numeric Year, Month and Day, so the filter does not depend on date text format; the
        ' second option adds the TipoOcorrencia <> 0 filter.
        Report1.SelectionFormula = "{FIN_CALEND_DETALHE.CodCalend} = '" & Replace(F_REM.REM_CodCalend, "'", "''") & "'" & _
            " AND {FIN_CALEND_DETALHE.Dia} in Date(" & dIni.Year & "," & dIni.Month & "," & dIni.Day & ") to Date(" & dFim.Year & "," & dFim.Month & "," & dFim.Day & ")" & _
            If(optOcor(1).Value, " AND {FIN_CALEND_DETALHE.TipoOcorrencia} <> 0", "")
        Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 0)
        Report1.SetFormula("Calendario= '" & Replace(F_REM.REM_CodCalend & " - " & F_REM.REM_DescrCalend, "'", "''") & "'", 1)
        ' The period heading uses the typed text, not the parsed dates.
        Report1.SetFormula("Periodo= '" & txeDtIni.FormattedText & " a " & txeDtFim.FormattedText & "'", 2)
        Report1.ReportFileName = CR_f76MontaNomeExterno("rrcldr", False, 0)

        ' A failed Action reports the report manager's own error code and message, then falls
        ' through to L0 like a success.
        If Not Report1.Action(1) Then
            oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", 0)
        End If
L0:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Impressão", 0)
        Resume L0
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo L1

        ' Keys other than SAI and IMPRIME are ignored.
        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
            Case "IMPRIME"
                sImprime()
        End Select

        Exit Sub
L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Operação", 0)
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        CR_s76CenterForm(Me)

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        ' Load replaces the instance created by the field initializer, and the preview settings
        ' are applied to this new one.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, "Calendário de Pagamentos")

        ' The current year is the default period.
        txeDtIni.Text = "01/01/" & Year(Today)
        ' The default period is 01/01 to 31/12 of the current year, in day/month/year text.
        txeDtFim.Text = "31/12/" & Year(Today)
        ' The first option, all days, starts selected.
        optOcor(0).Value = True
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Report1 = Nothing
    End Sub

End Class
