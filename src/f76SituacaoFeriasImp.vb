' Collects a competence month, person types, scope, branch, grouping and ordering choices, then
' prints or exports a vacation-status report through the CRRelMgr80 report manager. Form_Load
' fills the branch combo and the person-type list and sets the defaults. Filling the list also
' sizes vtTpPess, so it must run before any print. The toolbar's print key calls sImprime, which
' validates input, copies the selected type codes into vtTpPess, builds the selection formula and
' the numbered report formulas, picks the report file, and then either runs the report or exports
' it to a file. The click handlers keep the grouping, report-type and export options consistent
' with each other.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary

Friend Class f76SituacaoFeriasImp
	Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Raw competence value read from txeCompet. sImprime treats its first four characters as the
    ''' year and its last two as the month.
    ''' </summary>
    Dim lsDtCompet As String = ""
    Dim llCompetencia As Integer
    Dim sCodAgrupMatr As String = ""
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Holds the selected person-type codes for the report filter, stored from index 1 upward, so
    ''' index 0 stays empty.
    ''' </summary>
    Private vtTpPess() As Object

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        opRelat = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRelat_001, opRelat_000})
        optAbrangencia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optAbrangencia_000, optAbrangencia_001})
        opOrdem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opOrdem_001, opOrdem_000})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_001, optOpc_000})
        opTipoRelatorio = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTipoRelatorio_001, opTipoRelatorio_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Walks the person-type set with MontaSet and LeProximo until Retorno becomes nonzero. It
    ''' lists only rows whose TipoFisJur and PesFisCadastro both equal 1, each as "code-name". Any
    ''' error goes to the shared handler and the sub exits.
    ''' </summary>
    Private Sub sCarregaTpPess(ByRef pLstTpPess As VBLibrary.VB6CheckedListBox)

        Dim oTipoPess As New oTipoPessoa
        Dim llIndiceWork As Short
        Dim lsTipoPessoa As String

        SetaConexao(oTipoPess.BD)

        On Error GoTo L1

        oTipoPess.SetTotal = True
        oTipoPess.MontaSet()

        Do While oTipoPess.Retorno = 0

            If oTipoPess.TipoFisJur = 1 And oTipoPess.PesFisCadastro = 1 Then
                lsTipoPessoa = oTipoPess.CodTipoPessoa & "-" & oTipoPess.Denominacao
                pLstTpPess.AddItem(lsTipoPessoa, -1)
                llIndiceWork = llIndiceWork + 1
            End If

            oTipoPess.LeProximo()

        Loop

        ' Sizes the array to indices 0..count. Because sImprime fills it from index 1, selecting
        ' every listed type fills exactly to the top index. For example, 3 listed types give
        ' indices 0..3, and the codes land in 1..3.
        ReDim vtTpPess(llIndiceWork)

L0:
        Exit Sub

L1:
        oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "CAGED")

        Resume L0

    End Sub

    ''' <summary>
    ''' Grouping by lotação and grouping by time exclude each other. The new-page option is enabled
    ''' only while one grouping is checked, and it is reset to unchecked on every change.
    ''' </summary>
    Private Sub chkQbrLot_Click() Handles chkQbrLot.Click

        If chkQbrLot.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            Me.chkQbrTime.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            Me.chkPagNova.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            Me.chkPagNova.Enabled = True
        Else
            Me.chkPagNova.Enabled = False
            Me.chkPagNova.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        End If

    End Sub

    Private Sub sImprime()

        On Error GoTo L1

        Dim X As Object = Nothing
        Dim data2 As Object = Nothing
        Dim lsNomeArq As String = ""
        Dim lsFiltroOrigin As String = ""
        Dim liIndice As Short
        Dim liIndLoop As Short
        Dim lsNomeCampo As String = ""
        Dim liPos As Short

        ' Re-reads the box here as well as in LostFocus, so the check uses the current text even
        ' if focus never left the field.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet) <> "" Then
            llCompetencia = CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeCompet)
            lsDtCompet = CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeCompet)
        Else
            llCompetencia = 0
            lsDtCompet = ""
        End If

        If VB.Trim(txeCompet.Text) = "" Then
            oErr.CR_Msg(130, 16, "Crítica")
            Me.txeCompet.SetFocus()
            Exit Sub
        End If

        ' Val reads only the leading digits of the year part. For example, "2024/05" gives year
        ' 2024, which passes.
        If VB.Val(VB.Left(lsDtCompet, 4)) < 1900 Or VB.Val(VB.Left(lsDtCompet, 4)) > 9999 Then
            oErr.CR_Msg(130, 16, "Crítica")
            Me.txeCompet.SetFocus()
            Exit Sub
        End If

        ' This is a string comparison of two characters, which orders correctly for two digits.
        ' For example, "13" > "12" is rejected with message 21.
        If VB.Right(lsDtCompet, 2) < "01" Or VB.Right(lsDtCompet, 2) > "12" Then
            oErr.CR_Msg(21, 16, "Crítica")
            Me.txeCompet.SetFocus()
            Exit Sub
        End If

        Dim llTotalTipos As Short = 0

        ' Takes the text before the first "-" of each selected item as the type code. Every item
        ' is built as code & "-" & name, so a hyphen is always present.
        For liIndLoop = 0 To lstTpPes.ListCount - 1
            If lstTpPes.Selected(liIndLoop) Then
                lsNomeCampo = lstTpPes.List(liIndLoop)
                liPos = InStr(lsNomeCampo, "-")
                lsNomeCampo = VB.Left(lsNomeCampo, liPos - 1)
                llTotalTipos = llTotalTipos + 1
                vtTpPess(llTotalTipos) = lsNomeCampo
            End If
        Next

        If llTotalTipos = 0 Then
            oErr.CR_Msg(264, 16, "Crítica")
            Exit Sub
        End If

        ' The days limit is required only for the second report option, because only that path
        ' sends the DiasLimite formula.
        If Me.opRelat(1).Value AndAlso Not (VB6Methods.IsNumeric6(Me.txDiasLimite.Text)) Then
            oErr.CR_Msg(24, 16, "Crítica")
            Me.txDiasLimite.SetFocus()
            Exit Sub
        End If

        If chkExportaArquivo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            With CR77LibConfig.oCmdDialog
                .DialogTitle = "Salva como"
                .InitDir = CR77LibLogin.HSIS.DiretorioTemp
                .Filter = ".csv|*.csv|.txt|*.txt"
                .FileName = CR77LibLogin.HSIS.CodEmpresa & "_ProgramacaoFerias.csv"
                ' With CancelError set, cancelling the dialog is expected to raise an error, which
                ' the L1 handler reports before leaving the sub.
                .CancelError = True
                .Action = 2 'dois for Save As
                lsNomeArq = .FileName
            End With
        End If

        ' X is the last day of the competence month, written as day/month/year. data2 steps back
        ' one year and forward one day, giving the start of the 12-month window that ends at X.
        ' For example, 31/03/2024 becomes 31/03/2023 and then 01/04/2023.
        X = VB6Methods.CDate6(oLib.CR_fUltimoDiaMes(VB.Right(lsDtCompet, 2), VB.Left(lsDtCompet, 4)) & "/" & VB.Right(lsDtCompet, 2) & "/" & VB.Left(lsDtCompet, 4))
        data2 = VB6VariantMethods.DateAdd6("yyyy", -1, X)
        data2 = VB6VariantMethods.DateAdd6("d", 1, data2)

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        ' When the first scope option is not selected, the filter is limited to the current
        ' company. The trailing AND is always followed by one of the two clauses below.
        If Not (Me.optAbrangencia(0).Value) Then
            lsFiltroOrigin = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "' AND "
        End If

        If Me.optOpc(0).Value = True Then
            lsFiltroOrigin = lsFiltroOrigin & "{MATRICULA_EXTERNA.mteCandidato} = 0"
        Else
            lsFiltroOrigin = lsFiltroOrigin & "{MATRICULA_EXTERNA.mteNroFilial} = " & Me.cbFilial.ItemData(Me.cbFilial.ListIndex) & " and {MATRICULA_EXTERNA.mteCandidato} =  0"
        End If

        ' Builds an in-list from the chosen codes. For example, the codes 01 and 03 produce " AND
        ' {PESSOA_PESS.pesTipoPessoa} in ['01', '03']".
        For liIndice = 1 To llTotalTipos
            If liIndice = 1 Then
                lsFiltroOrigin = lsFiltroOrigin & " AND {PESSOA_PESS.pesTipoPessoa} in ['" & vtTpPess(liIndice) & "'"
            Else
                lsFiltroOrigin = lsFiltroOrigin & ", '" & vtTpPess(liIndice) & "'"
            End If
        Next

        ' This always holds here, because an empty selection already returned above. It closes the
        ' bracket opened in the loop.
        If llTotalTipos > 0 Then
            lsFiltroOrigin = lsFiltroOrigin & "]"
        End If

        If Check1.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            ' When this option is checked, only acquisition periods that start before the window
            ' start data2 are kept.
            lsFiltroOrigin = lsFiltroOrigin & " AND {PESSOA_FIS_FUNC.pffPerAquisitivo} < Date(" & VB.Year(data2) & "," & VB.Month(data2) & "," & VB.Day(data2) & ")"
        End If

        Dim sClausulaCondRest As String
        ' Appends the user-restriction clause from the shared library, keyed on branch and
        ' lotação, to the end of the filter.
        sClausulaCondRest = CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{MATRICULA_EXTERNA.mteNroFilial}", "{PESSOA_FUNC.pfuCodLotacao}", oModObj.CR_TipoRestricao)
        lsFiltroOrigin = lsFiltroOrigin & sClausulaCondRest

        Report1.SelectionFormula = lsFiltroOrigin
        ' Each formula is passed with a fixed position number, 1 to 6, alongside its text.
        Report1.SetFormula("DtRefer= '" & X & "'", 1)

        ' QbrLot is 0 for no grouping, 1 for lotação and 2 for time. The check handlers keep the
        ' two boxes from both being checked.
        If Me.chkQbrLot.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked And Me.chkQbrTime.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
            Report1.SetFormula("QbrLot= 0", 2)
        Else
            If Me.chkQbrLot.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                Report1.SetFormula("QbrLot= 1", 2)
            ElseIf Me.chkQbrTime.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                Report1.SetFormula("QbrLot= 2", 2)
            End If
        End If

        Report1.SetFormula("PagNova= " & CInt(Me.chkPagNova.Value), 3)

        If Me.opOrdem(0).Value Then
            Report1.SetFormula("ClassifOrdem= 1", 4)
        Else
            Report1.SetFormula("ClassifOrdem= 2", 4)
        End If

        ' The first report option uses "rrstfr". Otherwise, the days-limit and custom formulas are
        ' set, and the report type picks "rrstfs" or "rrprgfs". When export is checked, "rrprgft"
        ' is used instead and written to the chosen file as format 8 with destination 1.
        If Me.opRelat(0).Value Then
            Report1.ReportFileName = CR_f76MontaNomeExterno("rrstfr", False, 0)
        Else
            Report1.SetFormula("DiasLimite= " & VB.Val(txDiasLimite.Text), 5)
            Report1.SetFormula("CodCustom= '" & CR77LibLogin.HSIS.CustomID & "'", 6)

            If Me.opTipoRelatorio(0).Value Then
                Report1.ReportFileName = CR_f76MontaNomeExterno("rrstfs", False, 0)
            Else

                If chkExportaArquivo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
                    Report1.ReportFileName = CR_f76MontaNomeExterno("rrprgfs", False, 0)
                Else
                    Report1.Destination = 1
                    Report1.PrintFileName = lsNomeArq
                    Report1.PrintFormatType = 8
                    Report1.ReportFileName = CR_f76MontaNomeExterno("rrprgft", False, 0)
                End If

            End If

        End If

        ' Export runs through Exporta instead of Action(1). The printed path shows the manager's
        ' own error code and message when Action fails.
        If chkExportaArquivo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
            If Not Report1.Action(1) Then
                liIndice = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
            End If
        Else
            Report1.Exporta(False)
        End If

' Both the normal path and the error path pass through here, so the hourglass cursor is always
' reset.
L0:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:

        liIndice = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)

        Resume L0

    End Sub

    ''' <summary>
    ''' Only the second report type may be exported. Choosing the first type clears and disables the
    ''' export box.
    ''' </summary>
    Private Sub opTipoRelatorio_Click(ByRef Index As Short)
        If Index = 0 Then
            Me.chkExportaArquivo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            Me.chkExportaArquivo.Enabled = False
            Exit Sub
        End If
        Me.chkExportaArquivo.Enabled = True
    End Sub

    ''' <summary>
    ''' The first report option has no type choice, so the type frame is cleared and disabled and
    ''' export is unchecked. The second option re-enables the frame and defaults to the first type.
    ''' </summary>
    Private Sub opRelat_Click(ByRef Index As Short)
        If Index = 0 Then
            Me.opTipoRelatorio(0).Value = False
            Me.opTipoRelatorio(1).Value = False
            Me.frTipoRelatorio.Enabled = False
            Me.chkExportaArquivo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            Exit Sub
        End If
        Me.frTipoRelatorio.Enabled = True
        Me.opTipoRelatorio(0).Value = True
    End Sub

    ''' <summary>
    ''' "SAI" closes the form and "IMPRIME" runs the report. Errors are shown once, and the sub then
    ''' ends.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo L1

        Select Case Button.Key

            Case "SAI"
                VB6Methods.Unload6(Me)
            Case "IMPRIME"
                sImprime()

        End Select

L0:
        Exit Sub

L1:
        Dim liEstatErro As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)

    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        Dim liOpcaoModulo As Short
        Dim lsOpcao As String

        setaHelpContextID(Me)

        Me.Icon = FMDI.Icon
        Me.Top = 200
        Me.Left = 200

        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        ' Configures the toolbar buttons from a fixed flag string.
        CRTBAR1.CR_SetBarra("0000001")

        oModObj.CR_sCarregaFiliais(Me.cbFilial, 2)
        sCarregaTpPess(Me.lstTpPes)

        Me.chkQbrLot.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked

        ' The module option read here, together with I_PacRelTime, decides whether grouping by
        ' time is offered. Only the values "1" and "2" enable it.
        Call oFAD.CR_fGetOpcaoModulo(6, 13, lsOpcao)

        If VB.Trim(lsOpcao) = "1" Then
            liOpcaoModulo = 1
        ElseIf VB.Trim(lsOpcao) = "2" Then
            liOpcaoModulo = 2
        Else
            liOpcaoModulo = 0
        End If

        If I_PacRelTime = 0 Or liOpcaoModulo = 0 Then
            Me.chkQbrTime.Visible = False
        Else
            Me.chkQbrTime.Visible = True
        End If

        ' When a user restriction is active, the first scope option, which skips the company
        ' filter, is disabled.
        If oSegMgr.CR_Restricao = 0 Then
            Me.optAbrangencia(0).Enabled = True
        Else
            Me.optAbrangencia(0).Enabled = False
        End If

        Me.txDiasLimite.Text = "30"

        ' The report-type frame is shown, and the form made taller, only for this custom ID. For
        ' all other IDs the frame stays hidden, and the first report option goes straight to
        ' "rrstfr".
        If CR77LibLogin.HSIS.CustomID = "CST0245" Then
            Me.frTipoRelatorio.Visible = True
            Me.opTipoRelatorio(0).Value = True
            Me.Height = 7100
        Else
            Me.frTipoRelatorio.Visible = False
            Me.Height = 6450
        End If

        ' Replaces the instance created by the field initializer and sets up its preview using the
        ' form caption.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Any key other than a digit or backspace is cancelled, so it never reaches the box.
    ''' </summary>
    Private Sub txDiasLimite_KeyPress(ByRef KeyAscii As Short) Handles txDiasLimite.KeyPress
        If KeyAscii <> 8 Then
            If KeyAscii < 48 Or KeyAscii > 57 Then
                KeyAscii = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' The year/month input mask is applied when the field gains focus.
    ''' </summary>
    Private Sub txeCompet_GotFocus() Handles txeCompet.GotFocus
        Me.txeCompet.Mask = "####\/##"
    End Sub

    ''' <summary>
    ''' Keeps lsDtCompet in step with the box, in the same way sImprime does before validating.
    ''' </summary>
    Private Sub txeCompet_LostFocus() Handles txeCompet.LostFocus

        If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet) <> "" Then
            llCompetencia = CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeCompet)
            lsDtCompet = CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeCompet)
        Else
            llCompetencia = 0
            lsDtCompet = ""
        End If

    End Sub

    ''' <summary>
    ''' Mirror of chkQbrLot_Click, with the roles of the two grouping boxes swapped.
    ''' </summary>
    Private Sub chkQbrTime_Click() Handles chkQbrTime.Click
        If chkQbrTime.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            Me.chkQbrLot.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            Me.chkPagNova.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            Me.chkPagNova.Enabled = True
        Else
            Me.chkPagNova.Enabled = False
            Me.chkPagNova.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        End If

    End Sub

    ''' <summary>
    ''' Selects every person type. cmdDesmTodos_Click below clears them all the same way.
    ''' </summary>
    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click

        Dim X, TotaldeListas As Short
        TotaldeListas = lstTpPes.ListCount

        For X = 0 To TotaldeListas - 1
            lstTpPes.Selected(X) = True
        Next X

    End Sub

    Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click

        Dim X, TotaldeListas As Short
        TotaldeListas = lstTpPes.ListCount

        For X = 0 To TotaldeListas - 1
            lstTpPes.Selected(X) = False
        Next X

    End Sub
End Class
