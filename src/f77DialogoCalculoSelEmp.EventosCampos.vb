' Handles the field-level events of a calculation selection dialog. Picklist returns and Enter in
' txMatrEspec fill the range boxes txMatrI and txMatrF, or add entries to the
' specific-registration list lstMatriculas. Both paths first check, by TpFol, that the person is
' in the relevant programming, then resolve a person code into llCodPessoa and pass it to
' AdicionaMatric, which rejects duplicates. The range boxes and the specific list are kept
' mutually exclusive. A timer polls the processing status and drives the progress bars, at an
' interval that Slider1 sets through the shared countdown liContTempo.
Option Strict Off
Option Explicit On

Imports System
Imports CRConst80
Imports CRLib80
Imports System.Windows.Forms

Partial Friend Class f77DialogoCalculoSelEmp
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Timer1 queries this object for this station's status on each poll, and the result replaces
    ''' oPDRStatus.
    ''' </summary>
    Dim oPDRControle As New o77PDRControle
    Dim oPDRStatus As New o77PDRStatus
    ''' <summary>
    ''' Filled from the status fields when a run ends with an error or is cancelled, before
    ''' sResposta(False) is called.
    ''' </summary>
    Dim ERRO As TD_Erro
    ''' <summary>
    ''' Assigned by the picklist and Enter handlers from CR_fGetMatrOuPessoa. The
    ''' specific-registration paths reset it to 0 before the lookup, and the Enter handler resets it
    ''' again afterwards.
    ''' </summary>
    Dim llCodPessoa As Integer 'Código da pessoa para uso nos embarques obra e projeto

    ''' <summary>
    ''' Trimmed and passed as a filter to both the programming check and the person lookup.
    ''' </summary>
    Dim lsCdAgrMatr As String = ""
    Dim lsTpPessoa As String = ""
    ''' <summary>
    ''' Used as the prefix of the audit entry written when a calculation ends in error or is
    ''' cancelled.
    ''' </summary>
    Dim sMensRetorno As String = ""

#Region "Windows Form Designer generated code "
    Private components As System.ComponentModel.IContainer
    Public WithEvents cmdPlist_000 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPlist_001 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPlist_002 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPlist_010 As VBLibrary.VB6CommandButton
    Public WithEvents txMatrEspec As VBLibrary.VB6TextBox

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' InitializeComponents creates the designer controls first and then wraps them in control
        ' arrays. The order of each array literal sets each button's position: cmdPlist_000 sits
        ' sixth, not first, and optCalculo_001 comes before optCalculo_000.
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        Me.InitializeComponent()
        Me.cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlist_009, cmdPlist_008, cmdPlist_007, cmdPlist_006, cmdPlist_005, cmdPlist_000, cmdPlist_001, cmdPlist_002, cmdPlist_003, cmdPlist_004, cmdPlist_010})
        Me.optCalculo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optCalculo_001, optCalculo_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit dispose, and the Finally block makes sure
        ' the base Dispose still runs if that throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Indice tells which picklist returned. When Status is False nothing was chosen: only the
    ''' exclusion and mass-vacation boxes (5 and 6) are cleared, and the cursor is restored.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        If Not Status Then
            Select Case Indice
                Case 5
                    txExclColet.Text = "" 'VarPrincipal
                Case 6
                    txFeriasMassa.Text = "" 'VarPrincipal
            End Select
            MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        End If

        Select Case Indice
            Case Is = 0 'Cargos
                txCargo.Text = PL1.Retorno1
                lblCargo.Caption = PL1.Retorno2
            Case Is = 1 'Sindicatos
                txSind.Text = PL1.Retorno1
                lblSind.Caption = PL1.Retorno2
            Case Is = 2 'Lotações
                txLotac.Text = PL1.Retorno1
            Case Is = 3, 4 'Matrículas
                ' With TpFol 2, the choice must be in the vacation programming (type 2,
                ' PC_lCompetencia) unless PC_iFolhaComplem is 4. With TpFol 3, it must be in the
                ' termination selection (type 3, PC_lCompetOrig). On failure, message 176 is shown
                ' and no box is filled. Other TpFol values skip the check.
                If TpFol = 2 Then
                    If PC_iFolhaComplem <> 4 Then
                        If F_REM.F_fPessoaNaProgramacao(PL1.Retorno1, 2, PC_lCompetencia, liNroFilial, Trim(Me.lsCdAgrMatr)) <> True Then
                            Call oErr.CR_Msg(176, 16, "Programação de Férias")
                            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                            Exit Sub
                        End If
                    End If
                    If Indice = 3 Then
                        txMatrI.Text = PL1.Retorno1
                    Else
                        txMatrF.Text = PL1.Retorno1
                    End If
                    ' The branch passed to the lookup is 0 when P_InsNumMatr is 1, otherwise
                    ' liNroFilial. For example, P_InsNumMatr 1 and liNroFilial 3 pass 0.
                    llCodPessoa = oModObj.CR_fGetMatrOuPessoa(CR77LibLogin.HSIS.CodEmpresa, CShort(If(P_InsNumMatr = 1, 0, liNroFilial)), Trim(Me.lsCdAgrMatr), 0, PL1.Retorno1, 1, 2)
                ElseIf TpFol = 3 Then
                    If F_REM.F_fPessoaNaProgramacao(PL1.Retorno1, 3, PC_lCompetOrig, liNroFilial, Trim(Me.lsCdAgrMatr)) <> True Then
                        Call oErr.CR_Msg(176, 16, "Seleção de Rescisão")
                        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                        Exit Sub
                    End If
                    If Indice = 3 Then
                        txMatrI.Text = PL1.Retorno1
                    Else
                        txMatrF.Text = PL1.Retorno1
                    End If
                    llCodPessoa = oModObj.CR_fGetMatrOuPessoa(CR77LibLogin.HSIS.CodEmpresa, CShort(If(P_InsNumMatr = 1, 0, liNroFilial)), Trim(Me.lsCdAgrMatr), 0, PL1.Retorno1, 1, 2)
                Else
                    If Indice = 3 Then
                        txMatrI.Text = PL1.Retorno1
                    Else
                        txMatrF.Text = PL1.Retorno1
                    End If
                    llCodPessoa = oModObj.CR_fGetMatrOuPessoa(CR77LibLogin.HSIS.CodEmpresa, CShort(If(P_InsNumMatr = 1, 0, liNroFilial)), Trim(Me.lsCdAgrMatr), 0, PL1.Retorno1, 1, 2)
                End If
            Case Is = 5 'Exclusões Coletivas
                Me.txExclColet.Text = PL1.Retorno1
            Case Is = 6 'Férias em Massa
                Me.txFeriasMassa.Text = PL1.Retorno1
            Case Is = 7  'Cód GPS
                txCodGPS.Text = PL1.Retorno1
                lblCdGrps.Caption = PL1.Retorno2
            Case Is = 8 'Lotação final
                txLotacFinal.Text = PL1.Retorno1
            Case Is = 9 'CR_Regionais
                txRegional.Text = PL1.Retorno1
                lblRegional.Caption = PL1.Retorno2
            Case Is = 10 'Matrículas Específicas
                llCodPessoa = 0
                ' The limit uses equality, so adding stops at exactly 45 items. The text is
                ' cleared, and the cursor is left as it was on this exit.
                If lstMatriculas.ListCount = 45 Then
                    MessageBox.Show("Esta operação é limitada até 45 matrículas específicas!", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txMatrEspec.Text = ""
                    Exit Sub
                Else
                    If TpFol = 2 Then
                        If PC_iFolhaComplem <> 4 Then
                            If F_REM.F_fPessoaNaProgramacao(PL1.Retorno1, 2, PC_lCompetencia, liNroFilial, Trim(Me.lsCdAgrMatr)) <> True Then
                                Call oErr.CR_Msg(176, 16, "Programação de Férias")
                                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                                Exit Sub
                            End If
                        End If
                        ' Emptying the range boxes does not clear lstMatriculas through their
                        ' Change handlers. Those handlers clear the list only for a numeric value
                        ' greater than zero.
                        txMatrI.Text = ""
                        txMatrF.Text = ""
                        llCodPessoa = oModObj.CR_fGetMatrOuPessoa(CR77LibLogin.HSIS.CodEmpresa, CShort(If(P_InsNumMatr = 1, 0, liNroFilial)), Trim(Me.lsCdAgrMatr), 0, PL1.Retorno1, 1, 2)
                        AdicionaMatric(llCodPessoa, PL1.Retorno1, PL1.Retorno2)
                    ElseIf TpFol = 3 Then
                        If F_REM.F_fPessoaNaProgramacao(PL1.Retorno1, 3, PC_lCompetOrig, liNroFilial, Trim(Me.lsCdAgrMatr)) <> True Then
                            Call oErr.CR_Msg(176, 16, "Seleção de Rescisão")
                            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                            Exit Sub
                        End If
                        txMatrI.Text = ""
                        txMatrF.Text = ""
                        llCodPessoa = oModObj.CR_fGetMatrOuPessoa(CR77LibLogin.HSIS.CodEmpresa, CShort(If(P_InsNumMatr = 1, 0, liNroFilial)), Trim(Me.lsCdAgrMatr), 0, PL1.Retorno1, 1, 2)
                        AdicionaMatric(llCodPessoa, PL1.Retorno1, PL1.Retorno2)
                    Else
                        txMatrI.Text = ""
                        txMatrF.Text = ""
                        llCodPessoa = oModObj.CR_fGetMatrOuPessoa(CR77LibLogin.HSIS.CodEmpresa, CShort(If(P_InsNumMatr = 1, 0, liNroFilial)), Trim(Me.lsCdAgrMatr), 0, PL1.Retorno1, 1, 2)
                        AdicionaMatric(llCodPessoa, PL1.Retorno1, PL1.Retorno2)
                    End If
                End If
        End Select
        ' Reached by every path that did not exit early, so the wait cursor is always reset after
        ' a successful selection.
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Looks for "(code)" in each item before adding, and silently ignores a person already listed.
    ''' For example, 1234, "ANA", 57 becomes "1234-ANA (57)". Because the code is searched with its
    ''' opening parenthesis, "(57)" does not match an item ending in "(157)".
    ''' </summary>
    Private Sub AdicionaMatric(ByVal pCodPessoa As Long, ByVal pMatric As Integer, ByVal pNome As String)
        Dim mAchei As Boolean = False
        For Each tmpItem As Object In lstMatriculas.Items
            If tmpItem.Value.IndexOf("(" & pCodPessoa & ")") > -1 Then
                mAchei = True
                Exit For
            End If
        Next
        If Not mAchei Then
            lstMatriculas.AddItem(String.Format("{0}-{1} ({2})", pMatric, pNome, pCodPessoa), -1)
        End If
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        ' Routes picklist errors to the common error handler with icon 16, then restores the
        ' cursor, which may still be the wait pointer.
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub Slider1_Scroll() Handles Slider1.Scroll

        ' The new value is shown in lblTick and also restarts the countdown at once, so the next
        ' poll follows the new interval.
        lblTick.Caption = Slider1.Value
        liContTempo = lblTick.Caption

    End Sub

    Private Sub Timer1_Timer() Handles Timer1.Timer

        ' A poll happens only when the countdown is below 1, and the counter is then reloaded from
        ' Slider1.Value. With a slider value of 3, after a poll the next three ticks count 3, 2, 1
        ' down to 0, and the fourth tick polls again.
        If liContTempo < 1 Then
            '------------------------------------------------------------------
            oPDRStatus = oPDRControle.GetStatus(CR77LibLogin.HSIS.NroEstacao)
            '------------------------------------------------------------------
            With oPDRStatus
                Select Case .Codigo
                    Case enumPDRStatus.ConcluidoSucesso
                        ' Both bars are shown full before sResposta(True), then reset to 0 along
                        ' with the caption so the dialog is ready for another run.
                        ProgresBar.Value = 100
                        GlobalBar.Value = 100
                        sResposta(True)
                        lblProcesso.Caption = "Empresas"
                        ProgresBar.Value = 0
                        GlobalBar.Value = 0
                    Case enumPDRStatus.EmProcesso
                        sMostraProgresso(.ProgFase, .ProgProcesso, .ProgPercLocal, .ProgPercGlobal)
                        ' A nonzero global percentage updates the caption to the current phase.
                        If .ProgPercGlobal Then lblProcesso.Caption = .ProgFase
                        ProgresBar.Value = .ProgPercLocal
                        ' A global percentage of 0 shows a full bar instead of an empty one.
                        GlobalBar.Value = If(.ProgPercGlobal <> 0, .ProgPercGlobal, 100)
                        ' The lfCancela flag is checked only while the status is in progress, and
                        ' it triggers the cancel button handler.
                        If lfCancela Then
                            Call cmdCancelaOperacao_Click()
                        End If
                    ' Errors and cancellations share this path: the status error details are
                    ' copied into ERRO first, so sResposta(False) can use them.
                    Case enumPDRStatus.ConcluidoErro, enumPDRStatus.ConcluidoCancel
                        ERRO.Codigo = oPDRStatus.ErroCodigo
                        ERRO.Descricao = oPDRStatus.ErroMensagem
                        ERRO.Onde = oPDRStatus.ErroOndeOcorreu
                        ERRO.Tipo = oPDRStatus.ErroTipo
                        sResposta(False)
                        lblProcesso.Caption = "Empresas"
                        ProgresBar.Value = 0
                        GlobalBar.Value = 0
                        oAudit.CR_Registra(sMensRetorno & " (Erro de Cálculo)")
                End Select
            End With
            liContTempo = Slider1.Value
        Else
            liContTempo -= 1
        End If
        ' Lets pending UI messages run on every tick, whether or not a poll happened.
        VBLibrary.VB6Methods.DoEvents6()

    End Sub

    Private Sub txeDataFimFer_GotFocus() Handles txeDataFimFer.GotFocus
        ' The date mask is applied only when the field gains focus, giving a two-digit, two-digit,
        ' four-digit pattern.
        txeDataFimFer.Mask = "##/##/####"
    End Sub

    Private Sub txeDataFimRestr_GotFocus() Handles txeDataFimRestr.GotFocus
        txeDataFimRestr.Mask = "##/##/####"
    End Sub

    Private Sub txeDataFimRsc_GotFocus() Handles txeDataFimRsc.GotFocus
        txeDataFimRsc.Mask = "##/##/####"
    End Sub

    Private Sub txeDataIniFer_GotFocus() Handles txeDataIniFer.GotFocus
        txeDataIniFer.Mask = "##/##/####"
    End Sub

    Private Sub txeDataIniRestr_GotFocus() Handles txeDataIniRestr.GotFocus
        txeDataIniRestr.Mask = "##/##/####"
    End Sub

    Private Sub txeDataIniRsc_GotFocus() Handles txeDataIniRsc.GotFocus
        txeDataIniRsc.Mask = "##/##/####"
    End Sub

    Private Sub txMatrF_Change() Handles txMatrF.Change
        ' Text that is not numeric is wiped, with two beeps. A value greater than zero empties the
        ' specific list, so a range and specific registrations never coexist.
        If Not VBLibrary.VB6Methods.IsNumeric6(txMatrF.Text) Then
            txMatrF.Text = ""
            Beep()
            Beep()
        Else
            If Val(txMatrF.Text) > 0 Then
                lstMatriculas.Items.Clear()
            End If
        End If
    End Sub

    Private Sub txMatrF_KeyPress(ByRef KeyAscii As Short) Handles txMatrF.KeyPress

        ' Enter (13) validates the registration. On failure, message 466 is shown and focus stays
        ' in the box. Other keys pass through unchanged.
        If KeyAscii = 13 Then
            If oLib.CR_fValidaMatricula(txMatrF.Text) <> True Then
                Call oErr.CR_Msg(466, 16, "Crítica") 'Variável Principal
                txMatrF.SetFocus()
            End If
        End If

    End Sub

    Private Sub txMatrI_Change() Handles txMatrI.Change
        ' Changing the start of the range always blanks the end, so the end has to be entered
        ' again after the start.
        txMatrF.Text = ""
        If Not VBLibrary.VB6Methods.IsNumeric6(txMatrI.Text) Then
            txMatrI.Text = ""
            Beep()
            Beep()
        Else
            If Val(txMatrI.Text) > 0 Then
                lstMatriculas.Items.Clear()
            End If
        End If
    End Sub

    Private Sub txMatrEspec_Change() Handles txMatrEspec.Change
        ' Only filters out non-numeric text. The list is filled on Enter, not on each change.
        If Not VBLibrary.VB6Methods.IsNumeric6(txMatrEspec.Text) Then
            txMatrEspec.Text = ""
            Beep()
            Beep()
        End If
    End Sub

    Private Sub txMatrI_KeyPress(ByRef KeyAscii As Short) Handles txMatrI.KeyPress

        If KeyAscii = 13 Then
            If oLib.CR_fValidaMatricula(txMatrI.Text) <> True Then
                Call oErr.CR_Msg(466, 16, "Crítica") 'Variável Principal
                txMatrI.SetFocus()
            End If
        End If

    End Sub

    Private Sub txMatrEspec_KeyPress(ByRef KeyAscii As Short) Handles txMatrEspec.KeyPress
        Dim nomePessoaTmp As String = ""
        ' Enter adds one specific registration. It validates the number, enforces the 45-item
        ' limit, and applies the same programming checks by TpFol as the picklist. It then looks
        ' up the person code and adds the entry only when that code is positive.
        If KeyAscii = 13 Then
            If oLib.CR_fValidaMatricula(txMatrEspec.Text) <> True Then
                Call oErr.CR_Msg(466, 16, "Crítica") 'Variável Principal
                txMatrEspec.SetFocus()
                Exit Sub
            End If
            If lstMatriculas.ListCount = 45 Then
                MessageBox.Show("Esta operação é limitada até 45 matrículas específicas!", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txMatrEspec.Text = ""
                Exit Sub
            Else
                llCodPessoa = 0
                If TpFol = 2 Then 'Programação Férias
                    If PC_iFolhaComplem <> 4 Then 'Não for férias proporcionais
                        If F_REM.F_fPessoaNaProgramacao(txMatrEspec.Text, 2, PC_lCompetencia, liNroFilial, Trim(Me.lsCdAgrMatr)) <> True Then
                            Call oErr.CR_Msg(176, 16, "Programação de Férias")
                            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                            Exit Sub
                        End If
                    End If
                    txMatrI.Text = ""
                    txMatrF.Text = ""
                    ' This branch and the final Else pass 3 as the sixth lookup argument, while
                    ' the TpFol 3 branch and the picklist paths pass 1.
                    llCodPessoa = oModObj.CR_fGetMatrOuPessoa(CR77LibLogin.HSIS.CodEmpresa, CShort(If(P_InsNumMatr = 1, 0, liNroFilial)), Trim(lsCdAgrMatr), 0, txMatrEspec.Text, 3, 2)
                    nomePessoaTmp = oModObj.CR_fGetNomePessoa(llCodPessoa)
                    ' A code of zero or less means no match under the current branch and group
                    ' filter, so the user is told and nothing is added.
                    If llCodPessoa > 0 Then
                        nomePessoaTmp = oModObj.CR_fGetNomePessoa(llCodPessoa)
                        AdicionaMatric(llCodPessoa, txMatrEspec.Text, nomePessoaTmp)
                    Else
                        MessageBox.Show("Matrícula inexistente para o filtro selecionado!", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                ElseIf TpFol = 3 Then
                    If F_REM.F_fPessoaNaProgramacao(txMatrEspec.Text, 3, PC_lCompetOrig, liNroFilial, Trim(Me.lsCdAgrMatr)) <> True Then
                        Call oErr.CR_Msg(176, 16, "Seleção de Rescisão")
                        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                        Exit Sub
                    End If
                    txMatrI.Text = ""
                    txMatrF.Text = ""
                    llCodPessoa = oModObj.CR_fGetMatrOuPessoa(CR77LibLogin.HSIS.CodEmpresa, CShort(If(P_InsNumMatr = 1, 0, liNroFilial)), Trim(Me.lsCdAgrMatr), 0, txMatrEspec.Text, 1, 2)
                    nomePessoaTmp = oModObj.CR_fGetNomePessoa(llCodPessoa)
                    If llCodPessoa > 0 Then
                        nomePessoaTmp = oModObj.CR_fGetNomePessoa(llCodPessoa)
                        AdicionaMatric(llCodPessoa, txMatrEspec.Text, nomePessoaTmp)
                    Else
                        MessageBox.Show("Matrícula inexistente para o filtro selecionado!", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    'Fim 2.ª Parcela Férias
                Else
                    txMatrI.Text = ""
                    txMatrF.Text = ""
                    llCodPessoa = oModObj.CR_fGetMatrOuPessoa(CR77LibLogin.HSIS.CodEmpresa, CShort(If(P_InsNumMatr = 1, 0, liNroFilial)), Trim(Me.lsCdAgrMatr), 0, txMatrEspec.Text, 3, 2)
                    If llCodPessoa > 0 Then
                        nomePessoaTmp = oModObj.CR_fGetNomePessoa(llCodPessoa)
                        AdicionaMatric(llCodPessoa, txMatrEspec.Text, nomePessoaTmp)
                    Else
                        MessageBox.Show("Matrícula inexistente para o filtro selecionado!", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
                ' Cleared after every attempt that gets past the limit and programming checks, so
                ' the box is ready for the next registration.
                llCodPessoa = 0
                txMatrEspec.Text = ""
            End If
        End If

    End Sub

    Private Sub f77DialogoCalculoSelEmp_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        ' When mCancela is set, the form closes as soon as its handle exists, before the user can
        ' interact with it.
        If mCancela Then
            Me.Close()
        End If
    End Sub

    Private Sub cmdLimparMatrs_Click() Handles cmdLimparMatrs.Click
        Me.lstMatriculas.Items.Clear()
    End Sub

    Private Sub lstMatriculas_Click() Handles lstMatriculas.Click

    End Sub

    ''' <summary>
    ''' Checked indexes are collected in ascending order and removed from the highest down, so that
    ''' each removal does not shift the indexes still pending. For example, with items 1 and 3
    ''' checked, item 3 is removed first; removing 1 first would make index 3 point to what was item
    ''' 4.
    ''' </summary>
    Private Sub cmdRemoverMatr_Click() Handles cmdRemoverMatr.Click
        Dim tmpInd As Short
        Dim tmpList As List(Of Integer) = New List(Of Integer)
        For tmpInd = 0 To Me.lstMatriculas.Items.Count - 1
            If lstMatriculas.GetItemChecked(tmpInd) Then
                tmpList.Add(tmpInd)
            End If
        Next
        For tmpInd = tmpList.Count - 1 To 0 Step -1
            lstMatriculas.RemoveItem(tmpList(tmpInd))
        Next
    End Sub
End Class
