' Code-behind for the registration field, value fields and two grids of the f76MovAutonomos form.
' Pressing Enter in txMatric runs a chain of checks: the registration number is resolved to a
' person code, then access is checked by branch and lotação, by person type, and by whether the
' person type belongs to the payroll. If every check passes, sCarregaLancamentos fills grLanc with
' the person's movements and calls sCarregaBases for the first row's rubric, which fills grBases.
' The handlers share F_REM.F_movCodPessoa, iCodRub, oMovim and the lfLoading flag, which stops the
' Change handlers from touching the toolbar while fields are filled by code.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary.VB6Methods
Imports Lantalia.CR.Global
Imports CRModObjConstantes77
Imports CRNotificacoesPush

Partial Friend Class f76MovAutonomos
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Clearing the registration empties the name label and the screen, and sets both the person
    ''' code and the registration to -1. The Change handlers below test for F_movCodPessoa &gt; 0,
    ''' so they stop updating the toolbar until a new registration is accepted.
    ''' </summary>
    Private Sub txMatric_Change() Handles txMatric.Change
        ' ************************************************
        ' Rotina     : txMatric_Change
        ' Finalidade : Limpa referencia de matricula
        ' ************************************************

        If txMatric.Text = "" Then
            Label17.Caption = ""
            sLimpaTela()
            F_REM.F_movCodPessoa = -1
            F_REM.F_movMatricula = -1
        End If

    End Sub


    ''' <summary>
    ''' Runs only on Enter, and swallows that key. Each blocking check that fails does the same
    ''' cleanup: it shows a message, clears the field and the label, returns focus, sets
    ''' F_movMatricula to 0 and exits. A waiting-list situation or an absence in the period only
    ''' shows a notice, and processing goes on.
    ''' </summary>
    Private Sub txMatric_KeyPress(ByRef KeyAscii As Short) Handles txMatric.KeyPress
        ' ************************************************
        ' Rotina     : txMatric_KeyPress
        ' Finalidade : Captura do numero da matricula
        ' Parametros : KeyAscii - Codigo da tecla digitada
        ' Retorno    : KeyAscii - Codigo da tecla digitada
        '                       ( 0 para tecla invalida )
        ' ************************************************
        Dim iRet, iFilialPessoa As Short
        Dim sCodLotac, sTpPessoa, sSit As String
        Dim sDtIniAfast, sDtTerAfast As String

        sSit = ""
        sTpPessoa = ""
        sCodLotac = ""
        sDtIniAfast = ""
        sDtTerAfast = ""

        ' With Resume Next, a failing call is skipped and execution continues. The checks that
        ' follow therefore rely on values that were preset before each call.
        On Error Resume Next
        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            KeyAscii = 0
            ' Verifica se o usuario digitou algo
            If Not IsNumeric6(txMatric.Text) Or Val(txMatric.Text) = 0 Then
                ' Rejects non-numeric text and anything Val reads as zero, for example "0" or
                ' "abc".
                iRet = oErr.CR_Msg(24, 16, "Crítica")
                txMatric.Text = ""
                Label17.Caption = ""
                txMatric.SetFocus()
                vM = 0
                Exit Sub
            End If

            ' Se insere a matricula
            F_REM.F_movCodPessoa = -1
            ' When P_InsNumMatr is not 1, the lookup is scoped to I_iNroFilial; otherwise branch 0
            ' is passed. The person code was set to -1 just before this call, so if the call fails
            ' under Resume Next (for instance because CLng overflows), the -1 test below still
            ' catches it.
            F_REM.F_movCodPessoa = oModObj.CR_fGetMatrOuPessoa(CR77LibLogin.HSIS.CodEmpresa, CShort(If(CR77Lib.P_InsNumMatr <> 1, CR77Lib.I_iNroFilial, 0)), F_REM.F_movCodAgrupMatr, 0, CLng(txMatric.Text), 1, 2)
            If F_REM.F_movCodPessoa = -1 Then
                iRet = oErr.CR_Msg(128, 16, "Crítica")
                txMatric.Text = ""
                Label17.Caption = ""
                txMatric.SetFocus()
                F_REM.F_movMatricula = 0
                vM = 0
                Exit Sub
            End If

            ' Obtem a filial , lotacao, tipo de pessoa, ultima situacao e nome do colaborador.
            iFilialPessoa = oModObj.CR_fGetFilialPessoa(F_REM.F_movCodPessoa)
            ' The lotação and the person type are read once here and used by the two access checks
            ' that follow.
            sCodLotac = CR77Lib.oModObj.CR_fGetCodLotPessoa(F_REM.F_movCodPessoa)
            sTpPessoa = CR77Lib.oModObj.CR_fGetTipoPessoa(F_REM.F_movCodPessoa)

            ' Verifico acesso do usuario de acordo com a lotacao / filial do colaborador
            If Not CR_GetAcessoLotacao(CR77LibLogin.HSIS.CodEmpresa, iFilialPessoa, sCodLotac, CType(CR77Lib.oModObj.CR_TipoRestricao, crEnumTipoRestricao)) Then
                ' The user may not access this person's branch or lotação for the configured
                ' restriction type.
                iRet = oErr.CR_Msg(560, 16, "Crítica")
                txMatric.Text = ""
                Label17.Caption = ""
                txMatric.SetFocus()
                F_REM.F_movMatricula = 0
                vM = 0
                Exit Sub
            End If

            ' The same restriction type is applied to the person type.
            If Not CR_GetAcessoTipoPessoa(sTpPessoa, CType(CR77Lib.oModObj.CR_TipoRestricao, crEnumTipoRestricao)) Then
                MsgBox6("Tipo de pessoa não liberado para acesso! Contate o administrador do sistema.", MsgBoxStyle.Critical, "Crítica")
                txMatric.Text = ""
                Label17.Caption = ""
                txMatric.SetFocus()
                F_REM.F_movMatricula = 0
                vM = 0
                Exit Sub
            End If

            ' A last situation of "03" (after trimming) shows message 564 with style 64 instead of
            ' 16, and does not stop processing.
            sSit = CR77Lib.oModObj.CR_fGetUltSitPessoa(F_REM.F_movCodPessoa)

            ' Verifica situacao de Lista de Espera
            If Trim(sSit) = "03" Then
                iRet = oErr.CR_Msg(564, 64, "Crítica")
            End If

            ' Verificar se o colaborador se encontra afastado no periodo informado.
            iRet = CR77Lib.oModObj.CR_f77SePessTemAfast(F_REM.F_movCodPessoa, PC_dDtIniVig, PC_dDtFimVig, sDtIniAfast, sDtTerAfast)
            ' The absence dates are passed in empty and read afterwards to build the notice. A
            ' return value of 1 means an absence overlaps the range PC_dDtIniVig to PC_dDtFimVig.
            ' The move is still allowed.
            If iRet = 1 Then
                MsgBox6("Movimento para colaborador com afastamento (" & sDtIniAfast & "-" & sDtTerAfast & ")!" & vbNewLine, MsgBoxStyle.Information, "Crítica")
            End If

            ' A return of -1 means the person's type is not tied to P_EmpTpFolha/PC_sTpFolApr.
            ' This check blocks, just like the access checks.
            iRet = CR77Lib.oModObj.CR_fVerifTpPessFolha(F_REM.F_movCodPessoa, P_EmpTpFolha, PC_sTpFolApr)
            If iRet = -1 Then
                MsgBox6("O tipo de pessoa do colaborador não está associado a esta folha!", MsgBoxStyle.Critical, "Crítica")
                txMatric.Text = ""
                Label17.Caption = ""
                txMatric.SetFocus()
                F_REM.F_movMatricula = 0
                vM = 0
                Exit Sub
            End If


            ' The name and the registration are stored only after every blocking check above has
            ' passed.
            Label17.Caption = CR77Lib.oModObj.CR_fGetNomePessoa(F_REM.F_movCodPessoa)
            F_REM.F_movMatricula = CInt(txMatric.Text)

            ' When P_InsNumMatr is 1, the lookup was not scoped to a branch. The person's branch
            ' is therefore read here and selected in cbFilial, and a result of -1 rejects the
            ' entry.
            If CR77Lib.P_InsNumMatr = 1 Then
                iRet = CR77Lib.oModObj.CR_fGetFilialPessoa(F_REM.F_movCodPessoa)
                If iRet = -1 Then
                    iRet = oErr.CR_Msg(454, 16, "Crítica")
                    txMatric.Text = ""
                    Label17.Caption = ""
                    txMatric.SetFocus()
                    F_REM.F_movMatricula = 0
                    vM = 0
                    Exit Sub
                End If
                CRObsoletas.CR_sSetCbFilial(CShort(iRet), cbFilial)
            End If

            ' Accepts the entry, moves focus, and then rebuilds both grids for this person.
            vM = True
            sSetFoco(3)

            sCarregaLancamentos()
        End If

    End Sub


    ''' <summary>
    ''' Marks the toolbar as changed only when a person is loaded and the field is not being filled
    ''' by a loading routine.
    ''' </summary>
    Private Sub txNroVzs_Change() Handles txNroVzs.Change
        ' ************************************************
        ' Rotina     : txNroVzs_Change
        ' Finalidade : Verifica GotFocus do TextBox devido
        '              ao tratamento de evento de Change
        ' ************************************************

        If (F_REM.F_movCodPessoa > 0) AndAlso Not lfLoading Then
            CRTBAR1.CR_SetBarra("0221102")
        End If


    End Sub

    ''' <summary>
    ''' Enter triggers the toolbar's Execute button instead of moving focus.
    ''' </summary>
    Private Sub txNroVzs_KeyPress(ByRef KeyAscii As Short) Handles txNroVzs.KeyPress
        ' ************************************************
        ' Rotina     : txNroVzs_KeyPress
        ' Finalidade : Captura tecla pressionada
        '              e envia barra para proximo controle
        ' Parametros : KeyAscii - Codigo da tecla pressionada
        '                        (0 para teclas invalidas)
        ' ************************************************


        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            KeyAscii = 0
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TBbtnExecutar)
        End If

        ' Comma (44) and period (46) are discarded, so this field accepts no decimal separator.
        If KeyAscii = 44 Then
            KeyAscii = 0
        End If

        If KeyAscii = 46 Then
            KeyAscii = 0
        End If


    End Sub

    Private Sub txRef_Change() Handles txRef.Change
        ' ************************************************
        ' Rotina     : txRef_Change
        ' Finalidade : Verifica GotFocus do TextBox devido
        '              ao tratamento de evento de Change
        ' ************************************************

        If (F_REM.F_movCodPessoa > 0) AndAlso Not lfLoading Then
            CRTBAR1.CR_SetBarra("0221102")
        End If


    End Sub

    ''' <summary>
    ''' Selects the whole text so that typing replaces the old value.
    ''' </summary>
    Private Sub txRef_GotFocus() Handles txRef.GotFocus
        ' ************************************************
        ' Rotina     : txRef_GotFocus
        ' Finalidade : Inicia campo com selecao
        ' ************************************************

        txRef.SelStart = 0
        txRef.SelLength = Len6(txRef.Text)

    End Sub

    Private Sub txRef_KeyPress(ByRef KeyAscii As Short) Handles txRef.KeyPress
        ' ************************************************
        ' Rotina     : txRef_KeyPress
        ' Finalidade : Captura tecla pressionada,
        '              alinha o valor na mascara,
        '              e envia barra para proximo controle
        ' Parametros : KeyAscii - Codigo da tecla pressionada
        '                        (0 para teclas invalidas)
        ' ************************************************
        Select Case KeyAscii
            ' Allows backspace, Enter, comma, minus and digits. A period is turned into a comma,
            ' so typing "1.5" produces "1,5". Any other key beeps and is dropped.
            Case 8, 13, 44, 45, 48 To 57
                KeyAscii = KeyAscii
            Case 46
                KeyAscii = 44
            Case Else
                Beep()
                KeyAscii = 0
        End Select

        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            KeyAscii = 0

            If Not IsNumeric6(txRef.Text) Then
                txRef.Text = CStr(0)
            End If
            ' Normalizes to four decimals. Where the comma is the decimal separator, "1234,5"
            ' becomes "1.234,5000"; text that is not numeric becomes "0,0000".
            txRef.Text = Format6(txRef.Text, "#,##0.0000")

            ' Execute runs directly only when both chkCmp(5) and chkCmp(6) are checked; otherwise
            ' focus moves to field 5.
            If CBool(chkCmp(5).Value) And CBool(chkCmp(6).Value) Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TBbtnExecutar)
            Else
                sSetFoco(5)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Applies the same normalization as Enter, so leaving the field with the mouse or Tab gives
    ''' the same formatting.
    ''' </summary>
    Private Sub txRef_LostFocus() Handles txRef.LostFocus
        ' ************************************************
        ' Rotina     : txRef_LostFocus
        ' Finalidade : Alinha o valor na mascara 
        '              quando perde foco
        ' ************************************************

        If Not IsNumeric6(txRef.Text) Then
            txRef.Text = CStr(0)
        End If
        txRef.Text = Format6(txRef.Text, "#,##0.0000")

    End Sub

    ''' <summary>
    ''' Uses the same toolbar rule as txNroVzs_Change.
    ''' </summary>
    Private Sub txVal_Change() Handles txVal.Change
        ' ************************************************
        ' Rotina     : txVal_Change
        ' Finalidade : Verifica GotFocus do TextBox devido
        '              ao tratamento de evento de Change
        ' ************************************************

        If (F_REM.F_movCodPessoa > 0) AndAlso Not lfLoading Then
            CRTBAR1.CR_SetBarra("0221102")
        End If

    End Sub

    Private Sub txVal_GotFocus() Handles txVal.GotFocus
        ' ************************************************
        ' Rotina     : txVal_GotFocus
        ' Finalidade : Inicia campo com selecao
        ' ************************************************

        txVal.SelStart = 0
        txVal.SelLength = Len6(txVal.Text)

    End Sub

    ''' <summary>
    ''' Uses the same key whitelist and period-to-comma rule as txRef_KeyPress.
    ''' </summary>
    Private Sub txVal_KeyPress(ByRef KeyAscii As Short) Handles txVal.KeyPress
        ' ************************************************
        ' Rotina     : txVal_KeyPress
        ' Finalidade : Captura tecla pressionada,
        '              alinha o valor na mascara,
        '              e envia barra para proximo controle
        ' Parametros : KeyAscii - Codigo da tecla pressionada
        '                        (0 para teclas invalidas)
        ' ************************************************
        Select Case KeyAscii
            Case 8, 13, 44, 45, 48 To 57
                KeyAscii = KeyAscii
            Case 46
                KeyAscii = 44
            Case Else
                Beep()
                KeyAscii = 0
        End Select

        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            KeyAscii = 0
            If Not IsNumeric6(txVal.Text) Then
                txVal.Text = CStr(0)
            End If
            ' The "Fixed" format uses two decimals and no thousands separator, so a value that
            ' sBuscaMovimento formatted as "1.234,50" is rewritten as "1234,50".
            txVal.Text = Format6(txVal.Text, "Fixed")

            ' Unlike txRef, only chkCmp(6) decides between Execute and focusing field 6.
            If chkCmp(6).Value Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TBbtnExecutar)
            Else
                sSetFoco(6)
            End If
        End If


    End Sub

    ''' <summary>
    ''' The row count is computed from the grid height. For example, a height of 2300 gives 2300/230
    ''' = 10, plus 1 for the header row, so 11 rows. Column 1 takes the width that remains after
    ''' subtracting 1220.
    ''' </summary>
    Private Sub sSetGridBases()
        ' ************************************************
        ' Rotina     : sSetGridBases
        ' Finalidade : Inicializa flexgrid de bases
        ' ************************************************

        With grBases
            .Rows = (.Height / 230) + 1
            .Cols = 2
            .set_FixedAlignment(0, 4)
            .set_FixedAlignment(1, 4)
            .set_ColWidth(0, 900)
            .set_ColWidth(1, .Width - 1220)
            .Row = 0
            .Col = 0
            .Text = "Código"
            .Col = 1
            .Text = "Denominação"
        End With


    End Sub

    ''' <summary>
    ''' Sets up twelve columns. Columns 8 and 9 have width 0, so they are hidden; they hold each
    ''' row's competence and the start of its vigência. Column 3 gets the width minus 11200. The
    ''' other fixed widths add up to 10820, which leaves 380 of slack.
    ''' </summary>
    Private Sub sSetGridLancamentos()
        ' ************************************************
        ' Rotina     : sSetGridLancamentos
        ' Finalidade : Inicializa flexgrid de lancamentos
        ' ************************************************

        With grLanc
            .Rows = (.Height / 230) + 1
            .Cols = 12
            .set_FixedAlignment(0, 4)
            .set_FixedAlignment(1, 4)
            .set_FixedAlignment(2, 4)
            .set_FixedAlignment(3, 4)
            .set_FixedAlignment(4, 4)
            .set_FixedAlignment(5, 4)
            .set_FixedAlignment(6, 4)
            .set_FixedAlignment(7, 4)
            .set_ColWidth(0, 550)
            .set_ColWidth(1, 900)
            .set_ColWidth(2, 550)
            .set_ColWidth(3, .Width - 11200)
            .set_ColWidth(4, 1250)
            .set_ColWidth(5, 1250)
            .set_ColWidth(6, 1150)
            .set_ColWidth(7, 1700)
            .set_ColWidth(8, 0)
            .set_ColWidth(9, 0)
            .set_ColWidth(10, 1735)
            .set_ColWidth(11, 1735)

            .Row = 0
            .Col = 0
            .set_ColAlignment(0, 4)
            .Text = "Ord"
            .Col = 1
            .set_ColAlignment(1, 7)
            .Text = "Rubrica"
            .Col = 2
            .set_ColAlignment(2, 2)
            .Text = "Tipo"
            .Col = 3
            .set_ColAlignment(3, 2)
            .Text = "Denominação"


            .Col = 4
            .set_ColAlignment(4, 7)
            .Text = "Referência"
            .Col = 5
            .set_ColAlignment(5, 7)
            .Text = "Valor"
            .Col = 6
            .set_ColAlignment(6, 4)
            .Text = "Data"
            .Col = 7
            .set_ColAlignment(7, 4)
            ' The header of column 7 follows MetodoRateio, as does sBuscaMovimento's choice
            ' between a lotação-name lookup and a GPS-name lookup.
            If F_REM.F_Opcoes.MetodoRateio = 1 Then
                .Text = "Lotação"
            Else
                .Text = "GPS"
            End If
            .Col = 10
            .set_ColAlignment(10, 4)
            .Text = "Código do Usuário"
            .Col = 11
            .set_ColAlignment(11, 4)
            .Text = "Lote de Importação"

        End With


    End Sub

    ''' <summary>
    ''' Sets lfLoading so the Change handlers stay quiet, empties both grids, and asks oMovim for
    ''' the person's full set of movements. TotalSet is on; lot, future and specific searches are
    ''' off. MontaSet must run before Retorno is read, and each pass calls LeProximo until Retorno
    ''' is no longer 0.
    ''' </summary>
    Private Sub sCarregaLancamentos()
        ' ************************************************
        ' Rotina     : sCarregaLancamentos
        ' Finalidade : Carrega flexgrid de lancamentos
        ' ************************************************
        Dim iLinha As Short

        On Error GoTo Err_Rotina

        iLinha = 1

        lfLoading = True
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        lblCompetencia.Caption = ""

        With grBases
            ' Setting Rows to 1 drops every data row while keeping the header, so no stale values
            ' remain. The grid is then resized to blank rows using 235 per row.
            .Rows = 1
            .Rows = .Height / 235
        End With

        With grLanc
            .Rows = 1
            .Rows = .Height / 235
        End With

        With oMovim
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .CodPessoa = F_REM.F_movCodPessoa

            .DataCompetencia = CInt(txeCompet.Text)
            .TipoFolhaSecund = txeTpFol.Text
            .DtInicVigencial = txeDtIniVig.FormattedText

            .TotalSet = True

            .LoteSet = False
            .MovFuturo = False
            .BuscaEspecifica = False

            .MontaSet()

            Do While .Retorno = 0

                With grLanc

                    .Row = iLinha

                    .Col = 0
                    .set_ColAlignment(1, 4)
                    ' Pads the order number to four digits, so 7 becomes "0007".
                    .Text = Format6(iLinha, "000#")

                    .Col = 1
                    .set_ColAlignment(1, 4)
                    .Text = CStr(oMovim.CodRubrica)

                    .Col = 2
                    .set_ColAlignment(2, 4)
                    .Text = oMovim.TipoRubrica

                    .Col = 3
                    .set_ColAlignment(3, 2)
                    .Text = oMovim.NomeRubrica

                    .Col = 4
                    .set_ColAlignment(4, 7)
                    .Text = Format6(oMovim.Referencia, "#,##0.0000")

                    .Col = 5
                    .set_ColAlignment(5, 7)
                    .Text = Format6(oMovim.Valor, "#,###,##0.00")

                    .Col = 6
                    .set_ColAlignment(6, 4)
                    .Text = Format6(oMovim.DtLancamento, "dd/mm/yyyy")

                    .Col = 7
                    .set_ColAlignment(7, 2)
                    ' A lotação that starts with six X characters is shown as blank. When no
                    ' lotação is given, sBuscaMovimento writes 17 X characters.
                    If VB.Left(oMovim.CodLotacao, 6) <> "XXXXXX" Then
                        .Text = oMovim.CodLotacao
                    Else
                        .Text = ""
                    End If

                    .Col = 8
                    .Text = CStr(oMovim.DataCompetencia)

                    .Col = 9
                    .Text = CStr(oMovim.DtInicVigencial)

                    .Col = 10
                    ' Shows characters 21 to 90 of Reserva, trimmed, in the user-code column.
                    .Text = Trim(Mid(oMovim.Reserva, 21, 70))

                    .Col = 11
                    .Text = oMovim.IdentProces
                End With

                iLinha = iLinha + 1
                ' Grows the grid on demand. With 11 rows (0–10), once row 10 is filled iLinha
                ' becomes 11, which is greater than 10, so Rows becomes 12.
                If iLinha > (grLanc.Rows - 1) Then grLanc.Rows = iLinha + 1
                oMovim.LeProximo()
            Loop
        End With

        ' An empty result is detected by the blank-text test on row 1, column 1, because iLinha
        ' starts at 1.
        If iLinha > 0 Then
            grLanc.Row = 1
            grLanc.Col = 1
            If Trim(grLanc.Text) <> "" Then
                ' The first row's rubric becomes the current iCodRub, which sCarregaBases reads.
                ' The whole first row is then selected from column 0 to the last column.
                iCodRub = CShort(grLanc.Text)
                sCarregaBases()
                grLanc.Col = 0
                grLanc.ColSel = grLanc.Cols - 1
            End If
        End If

Term_Sucesso:

        lfLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
' Shows the error and resumes at Term_Sucesso, so lfLoading and the cursor are restored on both
' paths.
Err_Rotina:
        Dim iRet As Short
        iRet = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
        Resume Term_Sucesso

    End Sub

    ''' <summary>
    ''' Looks up one movement by rubric (iCodRub), posting date (dDtLancamento) and lotação, and
    ''' copies it into the edit fields. Both iCodRub and dDtLancamento must already be set when this
    ''' runs. lfLoading is held on so that these programmatic text changes do not mark the toolbar.
    ''' </summary>
    Private Sub sBuscaMovimento()
        ' ************************************************
        ' Rotina     : sBuscaMovimento
        ' Finalidade : Carrega flexgrid de lancamentos
        ' ************************************************

        On Error GoTo Err_Rotina

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        lfLoading = True

        With oMovim
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .CodPessoa = F_REM.F_movCodPessoa

            .TipoFolhaSecund = txeTpFol.Text
            .DataCompetencia = CInt(txeCompet.Text)
            .DtInicVigencial = txeDtIniVig.FormattedText
            .DtLancamento = dDtLancamento

            .BuscaEspecifica = True
            .CodRubrica = iCodRub
            If txCodLotac.Text = "" Then
                ' An empty lotação is sent as 17 X characters, which is the same marker the grids
                ' treat as no lotação.
                .CodLotacao = String6(17, "X")
            Else
                .CodLotacao = txCodLotac.Text
            End If

            .LoteSet = False
            .TotalSet = False

            .MontaSet()

            If .Retorno = 0 Then
                txCodRub.Text = CStr(iCodRub)
                txRef.Text = Format6(.Referencia, "#,##0.0000")
                txVal.Text = Format6(.Valor, "#,##0.00")
                txeDtLanc.Text = Format6(.DtLancamento, "dd/mm/yyyy")
                ' Three leading X characters are treated as no lotação, which clears both the
                ' field and its label.
                If VB.Left(.CodLotacao, 3) = "XXX" Then
                    txCodLotac.Text = ""
                    lblLotacao.Caption = ""
                Else
                    txCodLotac.Text = .CodLotacao
                    ' On the GPS path the lotação text goes through CLng. A non-numeric value
                    ' there raises an error and goes to Err_Rotina.
                    If F_REM.F_Opcoes.MetodoRateio = 1 Then
                        lblLotacao.Caption = CR77Lib.oModObj.CR_fGetNomeLotacao(CR77Lib.P_EmpLotac, txCodLotac.Text)
                    Else
                        lblLotacao.Caption = CR77Lib.oModObj.CR_fGetNomeGPS(CR77LibLogin.HSIS.CodEmpresa, CLng(txCodLotac.Text))
                    End If
                End If

                lblCompetencia.Caption = "Data de Vigência: " + Format6(.DtInicVigencial, "dd/mm/yyyy")

            End If

            ' The repeat-count field is cleared whether or not a movement was found.
            txNroVzs.Text = ""

        End With

Term_Sucesso:

        lfLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        Exit Sub
Err_Rotina:
        Dim iRet As Short
        iRet = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Busca Movimento", 0)
        Resume Term_Sucesso

    End Sub

    ''' <summary>
    ''' Creates a new o76RubricasBases on each call and attaches the current connection to it. It
    ''' searches the bases that feed rubric iCodRub under company P_EmpRubrica. The object is
    ''' released at Term_Sucesso, so this also happens after an error.
    ''' </summary>
    Private Sub sCarregaBases()
        ' ************************************************
        ' Rotina     : sCarregaBases
        ' Finalidade : Carrega grid de bases da rubrica
        ' ************************************************
        Dim iLinha As Short
        Dim oBase As New o76RubricasBases


        On Error GoTo Err_Rotina

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With grBases
            .Rows = 1
            .Rows = .Height / 235
        End With

        With oBase
            CR77LibLogin.SetaConexao(.BD)
            .CodEmpresa = CR77Lib.P_EmpRubrica
            .CodigoRubricaIncid = iCodRub
            .BuscaBases()

            iLinha = 1
            ' Uses the same read-until-Retorno-is-not-0 loop and on-demand row growth as
            ' sCarregaLancamentos.
            Do While .Retorno = 0
                With grBases

                    .Row = iLinha

                    .Col = 0
                    .set_ColAlignment(0, 4)
                    .Text = oBase.CodigoRubricaBase

                    .Col = 1
                    .set_ColAlignment(1, 2)
                    .Text = oBase.Denominacao

                End With

                iLinha = iLinha + 1
                If iLinha > (grBases.Rows - 1) Then grBases.Rows = iLinha + 1

                .LeProximo()
            Loop
        End With


Term_Sucesso:

        oBase = Nothing
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Err_Rotina:
        Dim iRet As Short
        iRet = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
        Resume Term_Sucesso

    End Sub

    ''' <summary>
    ''' Uses the same normalization as Enter in txVal_KeyPress, with non-numeric text becoming 0
    ''' before the Fixed format is applied.
    ''' </summary>
    Private Sub txVal_LostFocus() Handles txVal.LostFocus
        ' ************************************************
        ' Rotina     : txVal_LostFocus
        ' Finalidade : Alinha o valor na mascara 
        '              quando perde foco
        ' ************************************************

        If Not IsNumeric6(txVal.Text) Then
            txVal.Text = CStr(0)
        End If
        txVal.Text = Format6(txVal.Text, "Fixed")

    End Sub


End Class
