' Prints a vacation-schedule report through a report manager object. The user enters a start and
' end date and picks one of three scopes, and the toolbar's print button builds a selection
' formula and runs the report. Form_Load creates the report object, sets its preview dimensions
' and prefills the dates from shared values. Form_Unload releases the object. The filter values
' are read from shared state (F_REM, CR77Lib, CR77LibLogin) at print time, so they must be set
' before printing.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports ConsigaLinx.API
Imports CR_URLCheck.Validacao
Imports VBLibrary.VB6Methods
Partial Friend Class f76FeriasProgrImprime
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Shared by sImprime, Form_Load and Form_Unload. Form_Load replaces this instance with a fresh
    ''' one before setting its preview dimensions.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios


    ''' <summary>
    ''' Validates both dates, logs on, builds the selection formula in the report's brace-field
    ''' syntax, sets two formulas and runs the report. A runtime error jumps to Trata_Erro, which
    ''' shows it and resumes at Fim so the hourglass cursor is reset.
    ''' </summary>
    Private Sub sImprime()

        On Error GoTo Trata_Erro

        Dim DatI As Object
        Dim DatF As Object
        Dim sRestrDatas, sRestUsuario As String
        Dim Status As Short

        DatI = Nothing
        DatF = Nothing

        sRestrDatas = ""
        sRestUsuario = ""

        ' Each date is checked before anything else. On failure a message is shown, focus returns
        ' to the bad field and nothing is printed.
        If Not IsDate6(txeDataInicio.Text) Then
            CR77Lib.oErr.CR_Msg(22, vbInformation, "Crítica")
            txeDataInicio.SetFocus()
            Exit Sub
        End If

        If Not IsDate6(txeDataFinal.Text) Then
            CR77Lib.oErr.CR_Msg(22, vbInformation, "Crítica")
            txeDataFinal.SetFocus()
            Exit Sub
        End If

        DatI = txeDataInicio.Text
        DatF = txeDataFinal.Text

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        ' The scopes narrow step by step: company, then company plus branch, then company, branch
        ' and external registration number. Every scope excludes candidates and restricts the
        ' allocation company to CR77Lib.P_EmpLotac.
        If optOpc(0).Value Then '========================> Empresa
            sRestUsuario = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "' and " & _
                           "{MATRICULA_EXTERNA.mteCodAgrupMatr} = '" & F_REM.F_prfCodAgrup & "' and " & _
                           "{MATRICULA_EXTERNA.mteCandidato} = 0 " & _
                           " and {LOTACAO.lotCodEmpresa} = '" & CR77Lib.P_EmpLotac & "'"

        ElseIf optOpc(1).Value Then '=========================> Filial
            sRestUsuario = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "' and " & _
                           "{MATRICULA_EXTERNA.mteNroFilial} = " & CStr(F_REM.F_prfNroFilial) & " " & _
                           " and " & _
                           "{MATRICULA_EXTERNA.mteCodAgrupMatr} = '" & F_REM.F_prfCodAgrup & "' and " & _
                           "{MATRICULA_EXTERNA.mteCandidato} = 0" & _
                           " and {LOTACAO.lotCodEmpresa} = '" & CR77Lib.P_EmpLotac & "'"

        Else  '=================================> Corrente
            sRestUsuario = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "' and " & _
                           "{MATRICULA_EXTERNA.mteNroFilial} = " & CStr(F_REM.F_prfNroFilial) & " and " & _
                           "{MATRICULA_EXTERNA.mteCodAgrupMatr} = '" & F_REM.F_prfCodAgrup & "' and " & _
                           "{MATRICULA_EXTERNA.mteCandidato} = 0 and " & _
                           "{MATRICULA_EXTERNA.mteNroMatrExterno} = " & CStr(F_REM.F_prfMatricula) & _
                           " and {LOTACAO.lotCodEmpresa} = '" & CR77Lib.P_EmpLotac & "'"
        End If

        ' Both bounds are inclusive and written as Date(y,m,d) literals. For a start text parsed
        ' as 1 February 2024, this appends >= Date(2024,2,1).
        sRestUsuario = sRestUsuario & " and {PROGRAMACAO_FERIAS.prfInicUsofruicao} >= Date(" & _
                       CStr(Year(DatI)) & "," & _
                       CStr(Month(DatI)) & "," & _
                       CStr(DateAndTime.Day(DatI)) & ")"

        sRestUsuario = sRestUsuario & " and {PROGRAMACAO_FERIAS.prfInicUsofruicao} <= Date(" & _
                       CStr(Year(DatF)) & "," & _
                       CStr(Month(DatF)) & "," & _
                       CStr(DateAndTime.Day(DatF)) & ")"

        ' The restriction returned here is concatenated straight after the user filter, with no
        ' connector added by this code.
        sRestrDatas = CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{MATRICULA_EXTERNA.mteNroFilial}", "{PESSOA_FUNC.pfuCodLotacao}", CR77Lib.oModObj.CR_TipoRestricao)

        Report1.SelectionFormula = sRestUsuario & sRestrDatas
        Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 0)

        ' The checkbox value is passed as a number into formula slot 1. The company name goes in
        ' slot 0.
        Report1.SetFormula("PagNova= " & CStr(chkPagNova.Value), 1)
        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrprfr", False, 0)

        ' A False return is reported with the manager's own error code and message rather than
        ' raised as an exception.
        If Not Report1.Action(1) Then
            Status = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", 0)
        End If

Fim:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        Exit Sub

Trata_Erro:
        Dim _ErrExibeErros As Short : _ErrExibeErros = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Impressão", 0)
        Resume Fim

    End Sub

    Private Sub cmdTelaOK_Click()

        Unload6(Me)

    End Sub

    ''' <summary>
    ''' SAI closes the form and IMPRIME runs sImprime. Any other key is ignored, and errors are
    ''' shown under the "Operação" title.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo Trata_Erro

        Select Case Button.Key

            Case "SAI" ' Sair
                Unload6(Me)

            Case "IMPRIME" ' Imprime

                Call sImprime()

        End Select

        Exit Sub

Trata_Erro:
        Dim _ErrExibeErros As Short : _ErrExibeErros = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Operação", 0)

    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)

        CR77LibView.CR_s76CenterForm(Me)

        '=== Coloca a barra de ferramentas com opções de botões.
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        '=== Dimensões para Preview
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Programação de Férias")

        ' The third scope filters by F_prfMatricula, so it is disabled when that value is zero.
        If F_REM.F_prfMatricula = 0 Then
            DirectCast(optOpc(2), System.Windows.Forms.Control).Enabled = False
        End If

        ' Each date field is prefilled only when its shared value parses as a date.
        If IsDate6(CR77Lib.PC_dDtIniVig) Then
            txeDataInicio.Text = CR77Lib.PC_dDtIniVig
        End If

        If IsDate6(CR77Lib.PC_dDtFimVig) Then
            txeDataFinal.Text = CR77Lib.PC_dDtFimVig
        End If
    
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next

        Report1 = Nothing

    End Sub

    Private Sub txeDataFinal_GotFocus() Handles txeDataFinal.GotFocus
        ' The mask is applied on focus, so entry takes two digits, two digits, then four digits,
        ' separated by slashes.
        txeDataFinal.Mask = "##/##/####"
    End Sub

    Private Sub txeDataInicio_GotFocus() Handles txeDataInicio.GotFocus
        txeDataInicio.Mask = "##/##/####"
    End Sub

End Class
