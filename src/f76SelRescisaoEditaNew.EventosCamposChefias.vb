' Event handlers and two public helpers for the f76SelRescisaoEditaNew form. Picklist results fill
' code boxes and their description labels, and choosing the main cause in txCausaResc also fills
' the linked FGTS, RAIS, CAGED, HomologNet and eSocial codes. Nearly every Change handler relies
' on two form-level flags, lfLoading and lfModoEdicao, to mark the form as edited and refresh the
' toolbar, and ignores changes made while loading or in mode 1. Date boxes open a calendar on F2
' and show a weekday on Enter. Editing the notice start recomputes the notice length in txDias,
' and txDias_Change then blanks the dates and counts derived from it. The two public functions
' rebuild a person's supervisor chain as fixed-width strings and add a supervisor history entry.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary.VBRUN
Imports System.Windows.Forms
Imports System.Windows.Forms.Screen
Imports System.Drawing.Text
Imports ADODB
Imports VBLibrary

Partial Friend Class f76SelRescisaoEditaNew
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Receives the picklist's selection. Indice tells which field was being looked up, and
    ''' Retorno1/Retorno2 carry the chosen code and its description. Status False means nothing was
    ''' picked, and in that case only the mouse pointer is reset.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        Dim MCodLgRes As String = ""
        Dim MCodRais As String = ""
        Dim MCodCaged As String = ""
        Dim PI As String = ""
        Dim PD As String = ""

        If Status Then
            Select Case Indice
                Case 1
                    ' Writing the code into txCausaResc raises txCausaResc_Change. Outside loading
                    ' and mode 1, that handler marks the form edited and resets lfVerif.
                    Me.txCausaResc.Text = PL1.Retorno1
                    Me.Label15.Caption = PL1.Retorno2
                    ' The cause code is looked up for its linked FGTS, RAIS and CAGED codes, which
                    ' come back through the three ByRef locals. Each code is copied to its box,
                    ' and its description is fetched from the characteristic table named by the
                    ' first argument. Setting txCausaFGTS here also runs txCausaFGTS_Change, which
                    ' enables or clears the two dependent checkboxes.
                    oModObj.CR_fGetCodLegalResc(Me.txCausaResc.Text, MCodLgRes, MCodRais, MCodCaged)
                    Me.txCausaFGTS.Text = MCodLgRes
                    Me.Label22.Caption = oModObj.CR_fGetDescrCarac("FGCAURES", Me.txCausaFGTS.Text)
                    Me.txCausaRAIS.Text = MCodRais
                    Me.Label23.Caption = oModObj.CR_fGetDescrCarac("RACAURES", Me.txCausaRAIS.Text)
                    Me.txCausaCAGED.Text = MCodCaged
                    Me.Label25.Caption = oModObj.CR_fGetDescrCarac("CAGEDRES", Me.txCausaCAGED.Text)

                    ' chkAvisoIndDesc is enabled only for causes 03 and 04. For any other cause it
                    ' is disabled, but its current value is left as it was.
                    If Me.txCausaResc.Text = "03" Or Me.txCausaResc.Text = "04" Then
                        Me.chkAvisoIndDesc.Enabled = True
                    Else
                        Me.chkAvisoIndDesc.Enabled = False
                    End If
                    ' PI and PD are reused as ByRef outputs: first for the HomologNet code and
                    ' description, then overwritten by the eSocial pair. Each pair must therefore
                    ' be copied out before the next call.
                    oModObj.CR_fGetCausaHomologNet(Me.txCausaResc.Text, PI, PD)
                    Me.txCausaHomologNet.Text = PI
                    Me.Label43.Caption = PD

                    Call oModObj.CR_fGetCausaESocial(Me.txCausaResc.Text, PI, PD)
                    Me.txESCausaESocial.Text = PI
                    Me.lblCausaESocial.Caption = PD


                ' Indices 2 to 8 each fill one code box and its label, with no derived lookups.
                ' Picking an FGTS, RAIS, CAGED, HomologNet or eSocial code this way overrides the
                ' value that index 1 derived from the cause.
                Case 2
                    Me.txMotSaida.Text = PL1.Retorno1
                    Me.Label21.Caption = PL1.Retorno2
                Case 3
                    Me.txCausaFGTS.Text = PL1.Retorno1
                    Me.Label22.Caption = PL1.Retorno2
                Case 4
                    Me.txCausaRAIS.Text = PL1.Retorno1
                    Me.Label23.Caption = PL1.Retorno2
                Case 5
                    Me.txCausaCAGED.Text = PL1.Retorno1
                    Me.Label25.Caption = PL1.Retorno2
                Case 6
                    Me.txCausaHomologNet.Text = PL1.Retorno1
                    Me.Label43.Caption = PL1.Retorno2

                Case 7
                    Me.txTipoContrTRCT.Text = PL1.Retorno1
                    Me.lblTipoContrTRCT.Caption = PL1.Retorno2

                Case 8
                    Me.txESCausaESocial.Text = PL1.Retorno1
                    Me.lblCausaESocial.Caption = PL1.Retorno2
            End Select
        Else
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Picklist failures go to the shared error handler under the Picklist label. The cursor is
    ''' then restored so the form does not stay busy.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Call oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Pattern shared by the plain Change handlers below: changes made while lfLoading is set, or
    ''' while lfModoEdicao is 1, are ignored. Otherwise the form moves to mode 2 and the toolbar is
    ''' refreshed through CR_SetBarra. Code that assigns these boxes runs this handler too, so
    ''' loaders must set lfLoading first.
    ''' </summary>
    Private Sub txAvos13_Change() Handles txAvos13.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txAvosFP_Change() Handles txAvosFP.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txAvosFV_Change() Handles txAvosFV.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    ''' <summary>
    ''' Also raised when PL1 index 1 or 5 writes the CAGED code, so a picklist choice marks the form
    ''' edited just as typing does.
    ''' </summary>
    Private Sub txCausaCAGED_Change() Handles txCausaCAGED.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    ''' <summary>
    ''' The four txConsInsConsig and four txConsNrContr boxes only mark the form edited. No value
    ''' from them is checked or derived here.
    ''' </summary>
    Private Sub txConsInsConsig_Change() Handles txConsInsConsig.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txConsInsConsig1_Change() Handles txConsInsConsig1.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txConsInsConsig2_Change() Handles txConsInsConsig2.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txConsInsConsig3_Change() Handles txConsInsConsig3.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txConsNrContr_Change() Handles txConsNrContr.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txConsNrContr1_Change() Handles txConsNrContr1.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txConsNrContr2_Change() Handles txConsNrContr2.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txConsNrContr3_Change() Handles txConsNrContr3.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    ''' <summary>
    ''' The eSocial date and number boxes that follow only mark the form edited; the entered date is
    ''' not validated in these handlers.
    ''' </summary>
    Private Sub txeESDtCancelAvisoPrevio_Change() Handles txeESDtCancelAvisoPrevio.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txeESDtFimQuarentena_Change() Handles txeESDtFimQuarentena.Change

        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txeESDtRecebAviso_Change() Handles txeESDtRecebAviso.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txeESNrInscricaoCNPJSucessao_Change() Handles txeESNrInscricaoCNPJSucessao.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txeESNrInscricaoCNPJSucessao_GotFocus() Handles txeESNrInscricaoCNPJSucessao.GotFocus

    End Sub

    ''' <summary>
    ''' Also raised by PL1 index 1, which derives this code from the cause, and by index 8.
    ''' </summary>
    Private Sub txESCausaESocial_Change() Handles txESCausaESocial.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    ''' <summary>
    ''' Unlike the plain handlers, the checkbox rule below runs even in mode 1; only lfLoading stops
    ''' it.
    ''' </summary>
    Private Sub txCausaFGTS_Change() Handles txCausaFGTS.Change
        If Not (lfLoading = True Or lfModoEdicao = 1) Then
            lfModoEdicao = 2
            CRTBAR1.CR_SetBarra("00011")
        End If
        If Not lfLoading Then
            ' Only the FGTS codes I, I1 to I4 and L allow chkIdRecMesAnt and chkIdRefDissidio. Any
            ' other code, blank included, unticks and disables both, so loaded ticks are lost as
            ' soon as the code moves outside the list. Trim lets padded input such as "I1 " still
            ' match.
            If VB.Trim(Me.txCausaFGTS.Text) = "I" Or VB.Trim(Me.txCausaFGTS.Text) = "I1" Or VB.Trim(Me.txCausaFGTS.Text) = "I2" Or VB.Trim(Me.txCausaFGTS.Text) = "I3" Or VB.Trim(Me.txCausaFGTS.Text) = "I4" Or VB.Trim(Me.txCausaFGTS.Text) = "L" Then
                Me.chkIdRecMesAnt.Enabled = True
                Me.chkIdRefDissidio.Enabled = True
            Else
                Me.chkIdRecMesAnt.Value = 0
                Me.chkIdRefDissidio.Value = 0
                Me.chkIdRecMesAnt.Enabled = False
                Me.chkIdRefDissidio.Enabled = False
            End If
        End If

    End Sub

    Private Sub txCausaHomologNet_Change() Handles txCausaHomologNet.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txCausaRAIS_Change() Handles txCausaRAIS.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    ''' <summary>
    ''' lfVerif is set back to 0 here, in txDias_Change and in txDtIniAvi_Change. A change to the
    ''' cause, the notice days or the notice start therefore always clears it.
    ''' </summary>
    Private Sub txCausaResc_Change() Handles txCausaResc.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
        lfVerif = 0
    End Sub

    Private Sub txCodSaque_Change() Handles txCodSaque.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    ''' <summary>
    ''' A new notice length makes every value derived from it stale. Whenever not loading, even in
    ''' mode 1, this handler blanks the payment, notice end and termination dates, the vacation and
    ''' 13th counts, and txCompetResc.
    ''' </summary>
    Private Sub txDias_Change() Handles txDias.Change
        If Not (lfLoading = True Or lfModoEdicao = 1) Then
            lfModoEdicao = 2
            CRTBAR1.CR_SetBarra("00011")
        End If

        If Not lfLoading Then
            ' Blanking txDtFimAvi raises txDtFimAvi_Change, which also clears the weekday label of
            ' that box.
            Me.txDtPagto.Text = ""
            Me.txDtFimAvi.Text = ""
            Me.txDtResc.Text = ""

            Me.txAvosFV.Text = ""
            Me.txFaltasFV.Text = ""
            Me.txFaltasFP.Text = ""
            Me.txAvosFP.Text = ""
            Me.txAvos13.Text = ""
            Me.txCompetResc.Text = ""
            lfVerif = 0

        End If
    End Sub

    Private Sub txDiasFimCtr_Change() Handles txDiasFimCtr.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    ''' <summary>
    ''' Outside loading, mode 1 leaves everything untouched. Any other mode marks the form edited
    ''' and blanks the payment and termination dates that follow from the notice end. The weekday
    ''' label is cleared whenever the box becomes empty, loading included.
    ''' </summary>
    Private Sub txDtFimAvi_Change() Handles txDtFimAvi.Change
        If Not lfLoading Then
            If lfModoEdicao = 1 Then
                Exit Sub
            End If
            lfModoEdicao = 2
            CRTBAR1.CR_SetBarra("00011")
            Me.txDtPagto.Text = ""
            Me.txDtResc.Text = ""
        End If
        If CRLib80.CRBiblioteca.GetTextBoxValue(Me.txDtFimAvi) = "" Then
            lblDiaSemFim.Caption = ""
        End If
    End Sub

    ''' <summary>
    ''' F2 opens the calendar, seeded with the current text only when it is a valid date, and writes
    ''' the chosen date back. Enter on a valid date shows the weekday returned by CR_f76GetDiaSemana
    ''' for P_EmpHorar, the date and DT.lCodPess. On an invalid date, Enter does nothing.
    ''' </summary>
    Private Sub txDtFimAvi_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txDtFimAvi.KeyDown
        Dim Vnome As String = ""
        If keycode = System.Windows.Forms.Keys.F2 Then
            If VB6Methods.IsDate6(Me.txDtFimAvi.FormattedText) = False Then
                Vnome = ""
            Else
                Vnome = Me.txDtFimAvi.FormattedText
            End If
            Me.txDtFimAvi.Text = oCalend.CR_GetData(Vnome)
        End If
        If Not VB6Methods.IsDate6(Me.txDtFimAvi.FormattedText) Then Exit Sub
        If keycode = System.Windows.Forms.Keys.Enter Then
            lblDiaSemFim.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, Me.txDtFimAvi.FormattedText, DT.lCodPess)
        End If

    End Sub

    ''' <summary>
    ''' Changing the notice start clears the derived dates and counts. Then, when chkAvisoPrevio is
    ''' ticked, it recomputes the notice length in txDias for causes found in
    ''' CausasRescAvisoProporcional.
    ''' </summary>
    Private Sub txDtIniAvi_Change() Handles txDtIniAvi.Change

        Dim miCntAnos As Short = 0
        Dim mdtAnivers As String = ""
        Dim mdtIniAvi As String = ""
        Dim mdtFimAvi As String = ""
        If Not lfLoading Then
            If lfModoEdicao <> 1 Then
                lfModoEdicao = 2
                CRTBAR1.CR_SetBarra("00011")
            End If
            ' Unlike txDtFimAvi_Change, the derived fields are blanked here even in mode 1; only
            ' the edit mark is skipped.
            Me.txDtPagto.Text = ""
            Me.txDtResc.Text = ""

            Me.txAvosFV.Text = ""
            Me.txFaltasFV.Text = ""
            Me.txFaltasFP.Text = ""
            Me.txAvosFP.Text = ""
            Me.txAvos13.Text = ""
            Me.txCompetResc.Text = ""
            lfVerif = 0
        End If

        If CRLib80.CRBiblioteca.GetTextBoxValue(txDtIniAvi) = "" Then
            lblDiaSemIni.Caption = ""
        End If
        If chkAvisoPrevio.Value = CheckBoxConstants.vbChecked And Not lfLoading Then
            ' With the notice ticked but no cause entered, message 166 is shown and no calculation
            ' runs.
            If Me.txCausaResc.Text = "" Then
                oErr.CR_Msg(166, 16, "Crítica")
                Exit Sub
            Else
                ' InStr returns the position of the cause inside the option string, and any
                ' non-zero position counts as listed. A zero result leaves txDias as typed.
                If InStr(F_REM.F_Opcoes.CausasRescAvisoProporcional, Me.txCausaResc.Text) Then
                    ' Only an 8-character raw value that also forms a valid date is used, so
                    ' partly typed dates leave txDias unchanged.
                    If VB6Methods.IsDate6(Me.txDtIniAvi.FormattedText) And VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txDtIniAvi)) = 8 Then
                        mdtIniAvi = VB6Methods.Format6("13/10/2011", "dd/mm/yyyy", 0, 0)
                        ' A start before the fixed cutoff date held in mdtIniAvi keeps txDias as
                        ' it is. From that date on, 3 extra days are added for each counted year.
                        If DateDiff("d", CDate(mdtIniAvi), CDate(Me.txDtIniAvi.FormattedText)) >= 0 Then
                            ' mdtAnivers starts one day before admission. With
                            ' TresDiasAvisoPrevioSegundoAno = 1 it moves one more year, so the
                            ' first year of service earns no extra days.
                            mdtAnivers = DT.dtAdmis
                            mdtAnivers = VB6VariantMethods.DateAdd6("d", -1, mdtAnivers)
                            If F_REM.F_Opcoes.TresDiasAvisoPrevioSegundoAno = 1 Then
                                mdtAnivers = VB6VariantMethods.DateAdd6("yyyy", 1, mdtAnivers)
                            End If
                            miCntAnos = 0
                            ' Each pass moves mdtAnivers one year and counts it while it still
                            ' falls before the notice start. The loop stops at the first boundary
                            ' on or after the start, or once the count passes 20. Example without
                            ' the option: admission plus 3 years minus a day falls before the
                            ' start, but admission plus 4 years minus a day does not. miCntAnos is
                            ' 3, and txDias becomes 30 + 9 = 39.
                            While 1 = 1
                                mdtAnivers = VB6VariantMethods.DateAdd6("yyyy", 1, mdtAnivers)
                                If DateDiff("d", CDate(mdtAnivers), CDate(Me.txDtIniAvi.FormattedText)) <= 0 Then
                                    Exit While
                                End If
                                miCntAnos = miCntAnos + 1
                                If miCntAnos > 20 Then Exit While
                            End While

                            ' The count is capped at 20, so txDias never exceeds 30 + 60 = 90.
                            If miCntAnos > 20 Then
                                miCntAnos = 20
                            End If
                            ' Writing txDias raises txDias_Change, which outside loading blanks
                            ' the derived fields again.
                            Me.txDias.Text = CStr(30 + (miCntAnos * 3))
                            ' The notice end is computed inclusively, as start plus days minus 1.
                            ' If it falls after the boundary where the loop stopped, one more year
                            ' is earned. In the example, a 39-day notice that ends after the
                            ' fourth boundary becomes 42 days, still under the cap of 20.
                            mdtFimAvi = VB6VariantMethods.DateAdd6("d", CDbl(Me.txDias.Text) - 1, Me.txDtIniAvi.FormattedText)
                            If DateDiff("d", CDate(mdtAnivers), CDate(mdtFimAvi)) > 0 Then
                                miCntAnos = miCntAnos + 1
                                If miCntAnos > 20 Then miCntAnos = 20
                                Me.txDias.Text = CStr(30 + (miCntAnos * 3))
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' F2 opens the calendar as in the other date boxes. Enter shows the weekday for a valid date
    ''' and then repeats the notice-length calculation of txDtIniAvi_Change, with the same cutoff,
    ''' boundaries, cap and extra-year check, so both handlers must be kept in step.
    ''' </summary>
    Private Sub txDtIniAvi_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txDtIniAvi.KeyDown
        Dim Vnome As String = ""
        Dim miCntAnos As Short = 0
        Dim mdtAnivers As String = ""
        Dim mdtIniAvi As String = ""
        Dim mdtFimAvi As String = ""
        If keycode = System.Windows.Forms.Keys.F2 Then
            If VB6Methods.IsDate6(Me.txDtIniAvi.FormattedText) = False Then
                Vnome = ""
            Else
                Vnome = Me.txDtIniAvi.FormattedText
            End If
            Me.txDtIniAvi.Text = oCalend.CR_GetData(Vnome)
        End If
        If keycode = System.Windows.Forms.Keys.Enter Then
            If VB6Methods.IsDate6(Me.txDtIniAvi.FormattedText) Then
                lblDiaSemIni.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, Me.txDtIniAvi.FormattedText, DT.lCodPess)
            End If
            ' This branch runs on Enter whatever the date's validity, so an empty cause raises
            ' message 166 even when the date is incomplete.
            If chkAvisoPrevio.Value = CheckBoxConstants.vbChecked And Not lfLoading Then
                If Me.txCausaResc.Text = "" Then
                    oErr.CR_Msg(166, 16, "Crítica")
                    Exit Sub
                Else
                    If InStr(F_REM.F_Opcoes.CausasRescAvisoProporcional, Me.txCausaResc.Text) Then
                        If VB6Methods.IsDate6(Me.txDtIniAvi.FormattedText) And VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txDtIniAvi)) = 8 Then
                            mdtIniAvi = VB6Methods.Format6("13/10/2011", "dd/mm/yyyy", 0, 0)
                            If DateDiff("d", CDate(mdtIniAvi), CDate(Me.txDtIniAvi.FormattedText)) >= 0 Then
                                mdtAnivers = DT.dtAdmis
                                mdtAnivers = VB6VariantMethods.DateAdd6("d", -1, mdtAnivers)
                                If F_REM.F_Opcoes.TresDiasAvisoPrevioSegundoAno = 1 Then
                                    mdtAnivers = VB6VariantMethods.DateAdd6("yyyy", 1, mdtAnivers)
                                End If
                                miCntAnos = 0
                                While 1 = 1
                                    mdtAnivers = VB6VariantMethods.DateAdd6("yyyy", 1, mdtAnivers)
                                    If DateDiff("d", CDate(mdtAnivers), CDate(Me.txDtIniAvi.FormattedText)) <= 0 Then
                                        Exit While
                                    End If
                                    miCntAnos = miCntAnos + 1
                                    If miCntAnos > 20 Then Exit While
                                End While

                                If miCntAnos > 20 Then
                                    miCntAnos = 20
                                End If
                                Me.txDias.Text = CStr(30 + (miCntAnos * 3))
                                mdtFimAvi = VB6VariantMethods.DateAdd6("d", CDbl(Me.txDias.Text) - 1, Me.txDtIniAvi.FormattedText)
                                If DateDiff("d", CDate(mdtAnivers), CDate(mdtFimAvi)) > 0 Then
                                    miCntAnos = miCntAnos + 1
                                    If miCntAnos > 20 Then miCntAnos = 20
                                    Me.txDias.Text = CStr(30 + (miCntAnos * 3))
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' In mode 1 outside loading, the handler exits before the label check. Otherwise, an empty box
    ''' clears lblDiaSemPag.
    ''' </summary>
    Private Sub txDtPagto_Change() Handles txDtPagto.Change
        If Not lfLoading Then
            If lfModoEdicao = 1 Then
                Exit Sub
            End If
            lfModoEdicao = 2
            CRTBAR1.CR_SetBarra("00011")
        End If
        If CRLib80.CRBiblioteca.GetTextBoxValue(Me.txDtPagto) = "" Then
            lblDiaSemPag.Caption = ""
        End If
    End Sub

    ''' <summary>
    ''' Same F2 and Enter handling as txDtFimAvi_KeyDown, applied to the payment date and
    ''' lblDiaSemPag.
    ''' </summary>
    Private Sub txDtPagto_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txDtPagto.KeyDown
        Dim Vnome As String = ""
        If keycode = System.Windows.Forms.Keys.F2 Then
            If VB6Methods.IsDate6(Me.txDtPagto.FormattedText) = False Then
                Vnome = ""
            Else
                Vnome = Me.txDtPagto.FormattedText
            End If
            Me.txDtPagto.Text = oCalend.CR_GetData(Vnome)
        End If
        If Not VB6Methods.IsDate6(Me.txDtPagto.FormattedText) Then Exit Sub
        If keycode = System.Windows.Forms.Keys.Enter Then
            lblDiaSemPag.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, Me.txDtPagto.FormattedText, DT.lCodPess)
        End If
    End Sub

    ''' <summary>
    ''' Same rule as txDtPagto_Change, applied to the termination date and lblDiaSemRes.
    ''' </summary>
    Private Sub txDtResc_Change() Handles txDtResc.Change
        If Not lfLoading Then
            If lfModoEdicao = 1 Then
                Exit Sub
            End If
            lfModoEdicao = 2
            CRTBAR1.CR_SetBarra("00011")
        End If
        If CRLib80.CRBiblioteca.GetTextBoxValue(txDtResc) = "" Then
            lblDiaSemRes.Caption = ""
        End If
    End Sub

    ''' <summary>
    ''' Same F2 and Enter handling as the other date boxes, writing the weekday of the termination
    ''' date to lblDiaSemRes.
    ''' </summary>
    Private Sub txDtResc_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txDtResc.KeyDown
        Dim Vnome As String = ""
        If keycode = System.Windows.Forms.Keys.F2 Then
            If VB6Methods.IsDate6(Me.txDtResc.FormattedText) = False Then
                Vnome = ""
            Else
                Vnome = Me.txDtResc.FormattedText
            End If
            Me.txDtResc.Text = oCalend.CR_GetData(Vnome)
        End If
        If Not VB6Methods.IsDate6(Me.txDtResc.FormattedText) Then Exit Sub
        If keycode = System.Windows.Forms.Keys.Enter Then
            lblDiaSemRes.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, Me.txDtResc.FormattedText, DT.lCodPess)
        End If
    End Sub

    Private Sub txeCompetFinal_Change() Handles txeCompetFinal.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txeCompetInicial_Change() Handles txeCompetInicial.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txeDtHomologacao_Change() Handles txeDtHomologacao.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub


    Private Sub txESMotivoCancelamentoObs_Change() Handles txESMotivoCancelamentoObs.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txESNrAtestadoObito_Change() Handles txESNrAtestadoObito.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txESNrProcTrabalhista_Change() Handles txESNrProcTrabalhista.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txESTpAvisoPrevioObs_Change() Handles txESTpAvisoPrevioObs.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    ''' <summary>
    ''' txMaioresMeses13, txMaioresMesesAvPrv and txMaioresMesesFer, like the txQtdeMeses boxes
    ''' after them, only mark the form edited; nothing is derived from them here.
    ''' </summary>
    Private Sub txMaioresMeses13_Change() Handles txMaioresMeses13.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txMaioresMesesAvPrv_Change() Handles txMaioresMesesAvPrv.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txMaioresMesesFer_Change() Handles txMaioresMesesFer.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    ''' <summary>
    ''' Also raised by PL1 index 2 when the exit reason is picked from the list.
    ''' </summary>
    Private Sub txMotSaida_Change() Handles txMotSaida.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txQtdeMeses13_Change() Handles txQtdeMeses13.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txQtdeMesesAvPrv_Change() Handles txQtdeMesesAvPrv.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txQtdeMesesFer_Change() Handles txQtdeMesesFer.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    ''' <summary>
    ''' Also raised by PL1 index 7 when the contract type is picked from the list.
    ''' </summary>
    Private Sub txTipoContrTRCT_Change() Handles txTipoContrTRCT.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub

    Private Sub txTServico_Change() Handles txTServico.Change
        If lfLoading = True Or lfModoEdicao = 1 Then
            Exit Sub
        End If
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
    End Sub
    ''' <summary>
    ''' Rebuilds the stored supervisor chain of pCodPessoa. ExcluiPessoa is called for the person,
    ''' the chain is walked upward through BuscaSupervisor, and a record is saved with the chain
    ''' encoded in both directions. Returns True on success, or False after the error is reported.
    ''' mNroFilial and pCodLotac are only read.
    ''' </summary>
    Public Function fAjustaEstruChefia(ByVal pCodPessoa As Integer, ByRef mNroFilial As Short, ByRef pCodLotac As String) As Boolean
        On Error GoTo Err_fFunc

        Dim MNivCh As Integer
        Dim MNivel As Short
        Dim MPess As Integer
        Dim mEstruChefRetorno As String = ""
        Dim mEstruChefNaveg As String = ""
        Dim vPess() As Integer

        With oEstrChefia
            .CodPessoa = pCodPessoa
            .ExcluiPessoa()
        End With

        MPess = pCodPessoa
        MNivel = 1
        mEstruChefRetorno = VB6Methods.Format6(MPess, "000000000000", 0, 0)
        mEstruChefNaveg = ""
        ' vPess is 1-based: slot 1 holds the person and each higher slot the next supervisor up,
        ' while slot 0 stays unused.
        ReDim vPess(1)
        vPess(1) = MPess

        ' Each pass asks for the supervisor of MPess, and 0 ends the chain. At level 20 any
        ' further supervisor is dropped with a warning, which also ends a chain that loops back on
        ' itself. At most 20 codes are therefore stored.
        Do While 1=1
            MNivCh = oEstrChefia.BuscaSupervisor(MPess)
            If MNivel = 20 AndAlso MNivCh <> 0 Then
                MNivCh = 0
                MsgBox("Níveis de hierarquia passou de 20! Revise a estrutura.", MsgBoxStyle.Critical, "Seleção")
            End If
            If MNivCh = 0 Then
                Exit Do
            End If
            ' Each level appends a 12-digit, zero-padded code, building EstrutEspecifica from the
            ' person upward.
            mEstruChefRetorno = mEstruChefRetorno & VB6Methods.Format6(MNivCh, "000000000000", 0, 0)
            MNivel = MNivel + 1
            ReDim Preserve vPess(MNivel)
            vPess(MNivel) = MNivCh
            MPess = MNivCh
        Loop
        ' Padding to 20 slots keeps the string at 240 characters. Example: person 5, whose
        ' supervisor 8 has no supervisor, gives MNivel 2 and "000000000005000000000008" followed
        ' by 216 zeros.
        mEstruChefRetorno = mEstruChefRetorno & VB6Methods.String6((20 - MNivel) * 12, "0")
        oEstrChefia.EstrutEspecifica = mEstruChefRetorno
        ' The navigation string lists the same codes top-down, so the example gives 8 before 5,
        ' padded the same way. MNivCh can serve as the loop counter because the walk has already
        ' finished.
        For MNivCh = UBound(vPess) To 1 Step -1
            mEstruChefNaveg = mEstruChefNaveg & VB6Methods.Format6(vPess(MNivCh), "000000000000", 0, 0)
        Next
        mEstruChefNaveg = mEstruChefNaveg & VB6Methods.String6((20 - UBound(vPess)) * 12, "0")
        oEstrChefia.EstrutNavegacao = mEstruChefNaveg

        With oEstrChefia
            .CodPessoa = pCodPessoa
            ' NivelChefia is the number of people in the chain, the person included: 2 in the
            ' example.
            .NivelChefia = UBound(vPess)
            ' When I_AdmRecr is set, the selected company and branch are stored; otherwise
            ' HSIS.CodEmpresa and the caller's mNroFilial are used.
            .CodEmpresa = IIf(I_AdmRecr, I_EmprSelec, HSIS.CodEmpresa)
            .NroFilial = IIf(I_AdmRecr, I_FilSelec, mNroFilial)
            .CodEmpLotac = P_EmpLotac
            .CodLotacao = pCodLotac
            .Salva()
        End With

        fAjustaEstruChefia = True
Sai_fFunc:
        Exit Function

' Any error is reported under the AjustaEstruturaChefia label, and the function returns False,
' leaving through Sai_fFunc.
Err_fFunc:
        Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "AjustaEstruturaChefia")
        fAjustaEstruChefia = False
        Resume Sai_fFunc

    End Function
    ''' <summary>
    ''' Adds a history entry linking pCodPessoa to pCodPessoaSuperv, dated with today's date
    ''' formatted as dd/MM/yyyy.
    ''' </summary>
    Public Function fGravaHistChefias(ByVal pCodPessoa As Integer, ByVal pCodPessoaSuperv As Integer)
        'Grava Histórico
        On Error GoTo Err_Grava

        With oHistChefias
            .CodPessoa = pCodPessoa
            .CodPessoaSuperv = pCodPessoaSuperv
            .DataAlteracao = VB6Methods.Format6(Today, "dd/MM/yyyy", 0, 0)

            ' Both lookups use the supervisor's code, so the stored branch and company are the
            ' supervisor's, not the person's.
            .NroFilialSuperv = oModObj.CR_fGetFilialPessoa(pCodPessoaSuperv)
            .CodEmpresaSuperv = oModObj.CR_fGetEmpresaPessoa(pCodPessoaSuperv)
            .Inclui(oHistChefias)
        End With

Sai_Grava:
        Exit Function
' Errors are reported under the fGravaHistChefias label, and execution leaves through Sai_Grava.
Err_Grava:
        Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "fGravaHistChefias")
        Resume Sai_Grava
    End Function
End Class
