Option Strict Off
Option Explicit On

Imports VBLibrary

Partial Friend Class f77CalendHeader

    ''' <summary>
    ''' Toolbar of the payment calendars: INCLUI clears the editor (the frame frEdicao, shown over
    ''' the grid while editing) for a new calendar, EDITA (also a double click on the grid) loads
    ''' the one chosen (REM_CodCalend), EXCLUI deletes it with
    ''' its days, SALVA writes it (FIN_CALEND_HEADER), CANCELA drops the edit and IMPRIME prints
    ''' the calendars.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        ' Any runtime error in a branch jumps to L1, which shows the error and resumes at L0, so
        ' the mouse pointer is restored on every path out of the handler.
        On Error GoTo L1

        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)

            Case "INCLUI"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivIncluir, 0) Then Exit Sub
                fLoading = True
                sLimpaTela()
                vrCodEmpresa = ""
                chkDesabilitado.Value = VBRUN.CheckBoxConstants.vbUnchecked
                fLoading = False
                ' Mode 1 marks a new calendar. SALVA then checks the include privilege and calls
                ' Salva with 1, while mode 2, set by sMostraCalendario, checks the alter privilege
                ' and calls Salva with 2.
                iModoEdicao = 1
                ' The code field is editable only for a new calendar, because SALVA takes
                ' CodCalend from this field. sMostraCalendario disables it when an existing
                ' calendar is loaded.
                txCodGrupo.Enabled = True
                frEdicao.Enabled = True
                frEdicao.Visible = True
                frEdicao.BringToFront()
                cmdCalendario.Enabled = False
                CRTBAR1.CR_SetBarra("2222101")
                txCodGrupo.SetFocus()

            Case "EDITA"
                ' A blank or whitespace-only REM_CodCalend means no calendar is selected, so the
                ' action does nothing.
                If Trim(REM_CodCalend) = "" Then Exit Sub
                sMostraCalendario()

            Case "EXCLUI"
                If Trim(REM_CodCalend) = "" Then Exit Sub
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExcluir, 0) Then Exit Sub
                ' The delete goes ahead only on a Yes answer. Any other answer leaves the calendar
                ' untouched.
                If oErr.CR_Msg(12, 292, "Exclusão") <> MsgBoxResult.Yes Then Exit Sub
                MousePointer = VBRUN.MousePointerConstants.vbHourglass
                With oCalHea
                    .CodCalend = REM_CodCalend
                    .Exclui()
                    ' The detail rows are deleted only when the header delete returned 0. The code
                    ' goes in as a varchar parameter of up to 10 characters rather than being
                    ' joined into the SQL text.
                    If .Retorno = 0 Then
                        ' The days of the calendar go with it.
                        Dim cmd As New ADODB.Command
                        cmd.ActiveConnection = HSIS.BDConexao
                        cmd.CommandText = "DELETE FROM FIN_CALEND_DETALHE WHERE CodCalend = ?"
                        cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 10, REM_CodCalend))
                        cmd.Execute()
                        oAudit.CR_Registra("Calendário/Exclui/Nro:" & REM_CodCalend)
                    End If
                End With
                ' The selection is cleared whether or not the delete succeeded. sFechaEdicao then
                ' reloads the grid.
                REM_CodCalend = ""
                REM_DescrCalend = ""
                sFechaEdicao()

            Case "SALVA"
                ' Validation runs before the privilege check, so an incomplete form is rejected
                ' before privileges are consulted.
                If Not fCriticaOK() Then Exit Sub
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, If(iModoEdicao = 1, CRSegMgr80.crEnumPrivilegios.crPrivIncluir, CRSegMgr80.crEnumPrivilegios.crPrivAlterar), 0) Then Exit Sub
                MousePointer = VBRUN.MousePointerConstants.vbHourglass
                With oCalHea
                    .CodCalend = Trim(txCodGrupo.Text)
                    .Descricao = Trim(txDenom.Text)
                    .Abrangencia = fAbrangencia()
                    ' A company code is stored only for scopes 1 and 2. Scopes 0 and 3 store an
                    ' empty string.
                    .CodEmpresa = If(.Abrangencia = 1 Or .Abrangencia = 2, vrCodEmpresa, "")
                    ' NroFilial holds the branch for scope 2 and the branch grouping for scope 3,
                    ' and it is 0 for any other scope. Val turns "12" into 12. fCriticaOK has
                    ' already required numeric text for both scopes.
                    Select Case .Abrangencia
                        Case 2 : .NroFilial = CShort(Val(txFilial.Text))
                        Case 3 : .NroFilial = CShort(Val(txCodAgrupFilial.Text))
                        Case Else : .NroFilial = 0
                    End Select
                    .Habilitado = If(chkDesabilitado.Value = VBRUN.CheckBoxConstants.vbChecked, 1, 0)
                    .BuscaChave()
                    .Salva(If(iModoEdicao = 1, 1, 2))
                    ' On failure the editor stays open with the typed values, so the user can
                    ' correct them and save again.
                    If .Retorno = 0 Then
                        oAudit.CR_Registra("Calendário/" & If(iModoEdicao = 1, "Inclui", "Edita") & "/Nro:" & .CodCalend)
                        ' The saved calendar becomes the current selection, so EDITA and EXCLUI
                        ' act on it next.
                        REM_CodCalend = .CodCalend
                        REM_DescrCalend = .Descricao
                        sFechaEdicao()
                    End If
                End With

            Case "CANCELA"
                sFechaEdicao()

            Case "IMPRIME"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CRSegMgr__Impressão, 0) Then Exit Sub
                MousePointer = VBRUN.MousePointerConstants.vbHourglass
                Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
                Report1.SelectionFormula = ""
                ' Single quotes in the company name are doubled so the name stays inside the
                ' quoted formula string.
                Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 0)
                Report1.ReportFileName = CR_f76MontaNomeExterno("rrclhd", False, 0)
                ' When Action(1) returns False, the report's own error code and message are shown
                ' instead of a runtime error.
                If Not Report1.Action(1) Then
                    oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", 0)
                End If
        End Select

L0:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Operação", 0)
        Resume L0
    End Sub

    ''' <summary>Loads calendar REM_CodCalend into the editor.</summary>
    Private Sub sMostraCalendario()
        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        ' fLoading stays True from clearing through filling. The editor opens and the mode changes
        ' only when MontaSet returns 0. Otherwise the fields stay cleared and iModoEdicao is
        ' unchanged.
        fLoading = True
        sLimpaTela()
        With oCalHea
            .CodCalend = REM_CodCalend
            .TotalSet = False
            .MontaSet()
            If .Retorno = 0 Then
                txCodGrupo.Text = .CodCalend
                txDenom.Text = .Descricao
                ' The range check keeps the option index within 0 to 3, the same range that
                ' fAbrangencia scans.
                If .Abrangencia >= 0 And .Abrangencia <= 3 Then opAbrang(.Abrangencia).Value = True
                ' opAbrang_Click clears the scope fields, so they are filled after it.
                vrCodEmpresa = Trim(.CodEmpresa)
                txEmpresa.Text = vrCodEmpresa
                Select Case .Abrangencia
                    Case 2
                        txFilial.Text = CStr(.NroFilial)
                        ' oModObj is switched to the calendar's company only to look up the branch
                        ' name, then set back to the session company.
                        oModObj.CR_CodEmpresa = vrCodEmpresa
                        lblFilial.Caption = oModObj.CR_fGetNomeFilial(.NroFilial)
                        oModObj.CR_CodEmpresa = HSIS.CodEmpresa
                    Case 3
                        txCodAgrupFilial.Text = CStr(.NroFilial)
                End Select
                chkDesabilitado.Value = If(.Habilitado <> 0, VBRUN.CheckBoxConstants.vbChecked, VBRUN.CheckBoxConstants.vbUnchecked)
                iModoEdicao = 2
                txCodGrupo.Enabled = False
                frEdicao.Enabled = True
                frEdicao.Visible = True
                frEdicao.BringToFront()
                CRTBAR1.CR_SetBarra("2212101")
            End If
        End With
        fLoading = False
        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Returns the index of the first checked scope option. If none of the four is checked, it
    ''' returns 0.
    ''' </summary>
    Private Function fAbrangencia() As Short
        Dim i As Short
        For i = 0 To 3
            If opAbrang(i).Value Then Return i
        Next i
        Return 0
    End Function

    ''' <summary>
    ''' Stops at the first failure with message 24, checking code, then description, then the
    ''' scope's need. Scope 1 needs a company, scope 2 a company and a numeric branch, and scope 3 a
    ''' numeric grouping. Scope 0 needs nothing more.
    ''' </summary>
    Private Function fCriticaOK() As Boolean
        If Trim(txCodGrupo.Text) = "" Then
            oErr.CR_Msg(24, 16, "Crítica")
            txCodGrupo.SetFocus()
            Return False
        End If
        If Trim(txDenom.Text) = "" Then
            oErr.CR_Msg(24, 16, "Crítica")
            txDenom.SetFocus()
            Return False
        End If
        Select Case fAbrangencia()
            Case 1
                If vrCodEmpresa = "" Then
                    oErr.CR_Msg(24, 16, "Crítica")
                    Return False
                End If
            Case 2
                If vrCodEmpresa = "" Or Not VB6Methods.IsNumeric6(txFilial.Text) Then
                    oErr.CR_Msg(24, 16, "Crítica")
                    Return False
                End If
            Case 3
                If Not VB6Methods.IsNumeric6(txCodAgrupFilial.Text) Then
                    oErr.CR_Msg(24, 16, "Crítica")
                    txCodAgrupFilial.SetFocus()
                    Return False
                End If
        End Select
        Return True
    End Function

    Private Sub sFechaEdicao()
        fLoading = True
        sLimpaTela()
        fLoading = False
        ' Mode 0 means no edit is in progress. The grid is reloaded so a calendar just saved or
        ' deleted shows up in it.
        iModoEdicao = 0
        txCodGrupo.Enabled = True
        frEdicao.Visible = False
        smostragrid()
        CRTBAR1.CR_SetBarra("1222201")
    End Sub

End Class
