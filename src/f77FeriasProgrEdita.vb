' Loads and saves a vacation schedule and premium-leave instalments for one person.
' fBuscaDadosProxPeriodo works out the entitlement days for the acquisition period and fills the
' day fields. The checkbox and combo handlers mark the form as edited and clear derived fields.
' sOperacaoLP saves the marked row of grCot through oProgLP. These routines share lfLoading, which
' stops edit tracking while controls are filled, and lfModoEdicao, which the handlers raise from 0
' to 2 and which sOperacaoLP treats as an insert only when it is 1.
Option Strict Off
Option Explicit On

Imports ADODB
Imports CR77Bus
Imports VBLibrary
Imports VBRUN = VBLibrary.VBRUN
Imports VB = Microsoft.VisualBasic
Imports CRToolBar80.CRTBAR
Imports CRSelMat80.CRMATR

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f77FeriasProgrEdita
    Inherits VB6Form
    ''' <summary>
    ''' lfModoEdicao at 0 means no pending change. The handlers set it to 2. At 1, sOperacaoLP adds
    ''' one to the sequence number and audits as "Inclui". lfVerif is reset to 0 whenever the abono
    ''' or 13th-salary option changes.
    ''' </summary>
    Dim lfCancela, lfModoEdicao, lfVerif As Short
    ''' <summary>
    ''' While True, the handlers skip edit marking and toolbar updates, so filling controls in code
    ''' does not count as a user edit.
    ''' </summary>
    Dim lfLoading As Boolean
    Dim liNroPer As Short
    Dim llCompetFer As Integer
    Dim liJornada As Short
    Dim lnQHSemanal As Single
    Dim liJRLimFaltas As Short
    Dim lnJRPercRed As Single
    Dim DireitoPadrao As Single
    Dim ldDtAdmin As String
    Dim liSaldo As Single
    Dim Direito As Single
    Dim RubFalta As Short
    Dim RubDedFalta As Short
    Dim DeduzFaltas As Boolean
    Dim UsaDiaFalta As Short
    Dim liDiasAntes As Short
    Dim liOptTratamPAQ As Short
    Dim oQH As o76CargaHoraria
    Dim DataRetorno As Date
    Dim Descarrega As Boolean
    Dim ProxPeriodo As Boolean
    Dim SetaNome As Boolean
    Dim EmlLimProgFer As Short
    Dim iRowSelCount As Short
    Dim liLegisCalc As Short
    Dim IdSuspContrato As Short

    Private components As System.ComponentModel.IContainer
    Public CRDater1 As VBLibrary.VB6ControlArray(Of CRDater80.CRDater)
    Public optPAQIncompleto As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optPer As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    ''' <summary>
    ''' Returns 0 on success or zero entitlement. Returns 1 for a negative entitlement or a missing
    ''' prior programming, and -1 on a runtime error. Every exit passes through L1, so the cursor is
    ''' always restored.
    ''' </summary>
    Private Function fBuscaDadosProxPeriodo(ByVal pMatric As Long) As Short
        Dim lnTemp As Single
        On Error GoTo L2
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fBuscaDadosProxPeriodo = 0
        PP.dtIniAqs = txDtIniAqs.Text
        With PP
            ' For the first period the whole entitlement is offered. Otherwise the days already
            ' taken plus abono from the found programming are subtracted. For example, entitlement
            ' 30 with DGozo 20 and Abono 15 gives -5, which is clamped to 0.
            If liNroPer = 1 Then
                IdSuspContrato = 0
                Direito = fAvalDireito()
                If Direito < 0 Then
                    fBuscaDadosProxPeriodo = 1
                    GoTo L1
                ElseIf Direito = 0 Then
                    oErr.CR_Msg(458, vbInformation, "Direito de Férias")
                    lblDirReal.Caption = "Real: zero"
                    GoTo L1
                Else
                    lblDirReal.Caption = "Real: " & Direito
                    txDiasTotal.Text = Format6(Direito, "#0.00", 0, 0)
                    txDias.Text = txDiasTotal.Text
                    txDiasTotal.Enabled = True
                End If
            Else
                ' lnTemp first holds the lookup result, where zero means no matching programming.
                ' It is then reused for the sum of taken and abono days.
                lnTemp = F_fBuscaProgrEspecif(F_prfCodPessoa, F_prfDtIniAqs)
                If lnTemp = 0 Then
                    oErr.CR_Msg(233, vbCritical, "Programação de Férias")
                    ' This branch does not jump to L1, so the absence check below still runs with
                    ' the dates already on screen.
                    fBuscaDadosProxPeriodo = 1
                Else
                    txDtIniAqs.Text = HPF.dtIniAqs
                    F_prfDtIniAqs = txDtIniAqs.Text
                    txDtFimAqs.Text = HPF.dtFimAqs
                    lnTemp = HPF.DGozo + HPF.Abono
                    IdSuspContrato = 0
                    Direito = fAvalDireito()
                    Direito -= lnTemp
                    If Direito < 0 Then Direito = 0
                    txDiasTotal.Text = Format6(Direito, "#0.00", 0, 0)
                    txDias.Text = txDiasTotal.Text
                    txSaldo.Caption = PF.Saldo
                End If
            End If
            ' The warning does not change the return value, so the caller can continue after it.
            If F_Opcoes.DeducPAFeriasPerdido Then
                If oModObj.CR_f760047(F_prfCodPessoa, txDtIniAqs.Text, txDtFimAqs.Text, 1) > 180 Then
                    MsgBox6("Colaborador com perda de férias em função de afastamentos superiores a 180 dias!", vbCritical, "Crítica")
                End If
            End If
        End With

L1:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Function
L2:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Matrícula Próximo Período")
        fBuscaDadosProxPeriodo = -1
        ' Resume clears the error state before the cursor is restored.
        Resume L1
    End Function

    ''' <summary>
    ''' The pattern is shared by all the change handlers below: ignore programmatic changes and
    ''' promote an unedited form to edit state 2.
    ''' </summary>
    Private Sub cbDescontoParcelas_Change() Handles cbDescontoParcelas.Change
        If lfLoading Then
            Exit Sub
        End If
        If lfModoEdicao = 0 Then
            lfModoEdicao = 2
        End If
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub chkAbono_Click() Handles chkAbono.Click
        If Not lfLoading Then
            If lfModoEdicao = 0 Then
                lfModoEdicao = 2
            End If
            CRTBAR1.CR_SetBarra("00011")
            txCompet.Caption = ""
            ' Changing the abono choice clears the competence and the computed end, payment and
            ' return dates, resets lfVerif and disables the second tab.
            lfVerif = 0
            SSTab1.TabEnabled(1) = False
            If lfVerif = 1 And optPer(0).Value Then SSTab1.TabEnabled(1) = True
            txeDtFimUsu.Text = ""
            txeDtPagto.Text = ""
            txeDtRet.Text = ""
        End If
        ' This sits outside the lfLoading guard, so the abono days field also follows a value set
        ' during loading. Unchecking forces the days to 0.
        If chkAbono.Value = VBRUN.CheckBoxConstants.vbChecked Then
            txDiasAbono.Enabled = True
        Else
            txDiasAbono.Enabled = False
            txDiasAbono.Text = 0
        End If
    End Sub

    Private Sub chkAd13_Click() Handles chkAd13.Click
        If Not lfLoading Then
            If lfModoEdicao = 0 Then
                lfModoEdicao = 2
            End If
            CRTBAR1.CR_SetBarra("00011")
            lfVerif = 0
            SSTab1.TabEnabled(1) = False
            If lfVerif = 1 And optPer(0).Value Then SSTab1.TabEnabled(1) = True
        End If

    End Sub

    Private Sub chkAdiantamentoSalario_Click() Handles chkAdiantamentoSalario.Click
        If Not lfLoading Then
            If lfModoEdicao = 0 Then
                lfModoEdicao = 2
            End If
            CRTBAR1.CR_SetBarra("00011")
            cbDescontoParcelas.ListIndex = 0
        End If

        ' This also runs during loading, so the frame matches the stored choice. Unchecking clears
        ' the first deduction competence.
        If chkAdiantamentoSalario.Value = VBRUN.CheckBoxConstants.vbChecked Then
            fraAdiantamento.Enabled = True
        Else
            fraAdiantamento.Enabled = False
            txeCompetIniDesc.Text = ""
        End If

    End Sub

    Private Sub chkCalculoFixo_Click() Handles chkCalculoFixo.Click
        If Not lfLoading Then
            If lfModoEdicao = 0 Then
                lfModoEdicao = 2
            End If
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub cmdEfetiva_Click() Handles cmdEfetiva.Click
        sOperacao(4)
    End Sub
    ''' <summary>
    ''' A user without the include privilege is stopped before anything changes. If pending edits
    ''' exist and the answer is Yes, the toolbar cancel runs first. The screen is then reopened in
    ''' mode 1 whether or not the user cancelled.
    ''' </summary>
    Private Sub cmdIncProx_Click() Handles cmdIncProx.Click
        If Not CR_f76ChecaUsrPriv(F_Priv.FerProgr, CRSegMgr80.crEnumPrivilegios.crPrivIncluir, 0) Then
            Exit Sub
        End If
        Dim liResposta As Short
        If lfModoEdicao Then
            liResposta = oErr.CR_Msg(1, 36, "Aviso")
            If liResposta = MsgBoxResult.Yes Then CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbCancelar)
        End If
        F_prfModoAbre = 0
        sMostraTela(1)

    End Sub
    Private Sub sOperacaoLP()
        Dim lsSql As String
        Dim i As Short
        lsSql = ""

        ' The duplicate check runs before any row is read, so a person who already has premium
        ' leave in this fruition period saves nothing.
        If oModObj.CR_fPessoaComLicPremio(lfModoEdicao, PP.lCodPess, oProgLP.InicPerAquisitivo, "", "") Then
            MsgBox6("Colaborador já possui licença prêmio programada para este período de fruição!", vbCritical, "Crítica")
            Exit Sub
        End If
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        With oProgLP
            ' The sequence comes from the existing competence records, and only insert mode moves
            ' it one past that value.
            .NroSeq = CInt(.fVerifLicPremioCompet())
            If lfModoEdicao = 1 Then .NroSeq += 1
            ' Row 0 is the grid header, so rows start at 1. Only a row whose column 0 shows the
            ' picOk image is saved.
            For i = 1 To grCot.Rows - 1
                grCot.Col = 0
                grCot.Row = i
                .Status = 3
                'Seleção de colunas:
                '0: Sel
                '1: Pcela
                '2: Compet Ini
                '3: Compet Fim
                '4: Vlr Pagto
                If grCot.CellPicture Is picOk.Picture Then
                    grCot.Col = 5
                    ' Column 5 decides the Salva argument. When the value is not 2, the duplicate
                    ' check is repeated just before Salva(1).
                    If CDbl(CStr(grCot.Text)) = 2 Then
                        .Salva(0)
                    Else
                        If oModObj.CR_fPessoaComLicPremio(lfModoEdicao, PP.lCodPess, oProgLP.InicPerAquisitivo, "", "") Then
                            MsgBox6("Colaborador já possui licença prêmio programada para este período de fruição!", vbCritical, "Crítica")
                            Exit Sub
                        Else
                            .Salva(1)
                        End If
                    End If
                    ' The person's premium-leave acquisition start is moved to one day after this
                    ' record's FimPerAquisitivo. This runs only when the save reported Retorno 0.
                    If i = 5 And .Retorno = 0 Then  'quinta parcela atualiza o período aquisitivo da pessoa
                        lsSql = "UPDATE PESSOA_FIS_FUNC SET "
                        ' The new date is formatted through CR_fFormatDataEdit for the database
                        ' class in HSIS, then concatenated into the UPDATE text.
                        lsSql = lsSql & " pffPerAquisitivoLP = " & oLib.CR_fFormatDataEdit(DateAdd6("d", 1, CDate6(.FimPerAquisitivo)), HSIS.BDClasse, "dd/mm/yyyy")
                        lsSql = lsSql & " WHERE pffCodPessoa = " & PP.lCodPess
                        HSIS.BDConexao.Execute(lsSql)
                    End If
                    ' Every branch leaves the loop; grCot_Click lets only one row be marked.
                    ' Retorno above 2 shows that message code, 0 audits and writes history, and 1
                    ' or 2 stop without a message.
                    If .Retorno > 2 Then
                        i = oErr.CR_Msg(.Retorno, 16, "Atualização")
                        Exit For
                    ElseIf .Retorno = 0 Then
                        oAudit.CR_Registra("Program. Lic. Prêmio/" & If(lfModoEdicao = 1, "Inclui", "Edita") & "/Matr.: " & F_plpMatricula)
                        sSalvaHistorico(oProgLP)
                        Exit For
                    Else
                        Exit For
                    End If
                End If
            Next
        End With
    End Sub

End Class
