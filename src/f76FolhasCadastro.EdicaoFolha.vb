Option Strict Off
Option Explicit On

Partial Friend Class f76FolhasCadastro

    ''' <summary>
    ''' Toolbar (joined by AddHandler in New). EDITA is clicked by the tree and shows the payroll
    ''' type chosen (lsCodFolha); INCLUI clears the editor for a new code; SALVA writes the type
    ''' (TIPOFOLHA of the payroll-types company); CANCELA drops the edit; IMPRIME opens the print
    ''' of the payroll types.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button)
        ' An error in any branch goes to L0, which shows it and restores the mouse pointer.
        On Error GoTo L0

        ' Keys not listed here only reset the pointer.
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)

            Case "INCLUI"
                ' The privilege check comes before any change, so a refused user keeps the editor
                ' as it was.
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivIncluir, 0) Then Exit Sub
                sLimpaTela()
                sHabilitaEdicao(True)
                ' Mode 1 means insert; sMostraFolha sets 2 for editing, Salva and Cancela reset to
                ' 0, and fGravaFolha uses 1 to refuse an existing code.
                lfModoEdicao = 1
                ' Clearing lsCodFolha keeps Cancela from reloading the previous type after an
                ' abandoned insert.
                lsCodFolha = ""
                txeTpFolha.Enabled = True
                CRTBAR1.CR_SetBarra("2002102")
                txeTpFolha.SetFocus()

            Case "EDITA"
                ' EDITA shows the code already held in lsCodFolha; an empty code makes
                ' sMostraFolha return at once.
                sMostraFolha(lsCodFolha)

            Case "SALVA"
                ' The privilege asked depends on the mode: insert when lfModoEdicao is 1, alter
                ' otherwise.
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, If(lfModoEdicao = 1, CRSegMgr80.crEnumPrivilegios.crPrivIncluir, CRSegMgr80.crEnumPrivilegios.crPrivAlterar), 0) Then Exit Sub
                If fGravaFolha() Then
                    ' The audit text reads lfModoEdicao before it is reset, and lsCodFolha, which
                    ' fGravaFolha set to the saved four-digit code.
                    CR77Lib.oAudit.CR_Registra("Cadastro de Folhas/" & If(lfModoEdicao = 1, "Inclui", "Edita") & "/Folha: " & lsCodFolha)
                    lfModoEdicao = 0
                    sCarregaFolhas()
                    ' Showing the saved type sets mode 2 again and locks the code box.
                    sMostraFolha(lsCodFolha)
                End If

            Case "CANCELA"
                sLimpaTela()
                sHabilitaEdicao(False)
                txeTpFolha.Enabled = False
                lfModoEdicao = 0
                CRTBAR1.CR_SetBarra("1002201")
                ' The editor is refilled only when a code remains and liNoAtual is above -1;
                ' otherwise it stays cleared.
                If lsCodFolha <> "" And liNoAtual > -1 Then sMostraFolha(lsCodFolha)

            Case "IMPRIME"
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CRSegMgr__Impressão, 0) Then Exit Sub
                ' The print form gets the chosen type through F_REM.F_sTpFolha, so it is set
                ' before Show; an empty lsCodFolha passes "".
                F_REM.F_sTpFolha = lsCodFolha
                f76TipoFolhaImp.Show(0, Nothing)
        End Select

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

L0:
        CR77Lib.oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Cadastro de Folhas", 0)
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>Shows payroll type pCodFolha in the editor (nothing when it is not found).</summary>
    Private Sub sMostraFolha(ByVal pCodFolha As String)
        Dim rs As ADODB.Recordset
        Dim i As Short
        Dim sProc As String

        ' A blank code returns before the query and before sLimpaTela, so the editor keeps its
        ' contents.
        If Trim(pCodFolha) = "" Then Exit Sub
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        rs = fComando("SELECT * FROM TIPOFOLHA WHERE tflCodEmpresa = ? AND tflCodFolha = ?", P_EmpTpFolha, Trim(pCodFolha)).Execute()
        ' The screen is cleared even when no row is found, so an unknown code leaves an empty
        ' editor with the code box locked.
        sLimpaTela()
        If Not rs.EOF Then
            lfLoading = True
            lsCodFolha = Trim("" & rs.Fields("tflCodFolha").Value)
            ' The stored code "0102" is shown as "01.02"; fGravaFolha strips the period to get
            ' "0102" back.
            txeTpFolha.Text = VBLibrary.VB6Methods.Format6(lsCodFolha, "0#\.0#", 0, 0)
            txDenom.Text = "" & rs.Fields("tflDenominFolha").Value
            txNmRotina.Text = "" & rs.Fields("tflDenominRotina").Value
            ' tflTipoFolha is stored one above the combo index, so 3 selects index 2; a null gives
            ' -1 and an out-of-range value leaves the combo unselected.
            i = CShort(fNum(rs, "tflTipoFolha")) - 1
            If i >= 0 And i < cbTpFol.ListCount Then cbTpFol.ListIndex = i
            lfTpFol = cbTpFol.ListIndex
            sMarca(chkFolhaConsolidadora, fNum(rs, "tflFolhaConsolidadora"))
            ' chkDesabilitada reads tflHabilitado and fGravaFolha writes it back to that same
            ' column, so box and column always agree.
            sMarca(chkDesabilitada, fNum(rs, "tflHabilitado"))
            ' tflLiqZero 1 checks the first box and 2 the second, so loading never checks both.
            sMarca(chkImpLiqZero, If(fNum(rs, "tflLiqZero") = 1, 1, 0))
            sMarca(chkImpPrDeLiqZero, If(fNum(rs, "tflLiqZero") = 2, 1, 0))
            sMarca(chkFolhaBeneficios, fNum(rs, "tflFolhaBeneficios"))
            sMarca(chkFolhaAutonomos, fNum(rs, "tflFolhaAutonomos"))
            sMarca(chkNaoEmiteRecibo, fNum(rs, "tflNaoEmiteRecibo"))
            sMarca(chkPartResc, fNum(rs, "tflPartRescisao"))
            ' Unlike tflTipoFolha, tflTipoRegPrev is the combo index itself; a null selects index
            ' 0.
            cbRegPrev.ListIndex = CShort(fNum(rs, "tflTipoRegPrev"))
            lfRegPrev = cbRegPrev.ListIndex
            txTipoBenPrev.Text = Trim("" & rs.Fields("tflTipoBenPrev").Value)
            cmdPLst(0).Enabled = (lfRegPrev = 3)
            For i = 0 To cbESTpFolESocial.ListCount - 1
                ' The eSocial combo is matched by ItemData, not position; no match leaves it as
                ' sLimpaTela left it.
                If cbESTpFolESocial.ItemData(i) = fNum(rs, "tflTipoFolhaESocial") Then cbESTpFolESocial.ListIndex = i
            Next i
            txCodManad.Text = Trim("" & rs.Fields("tflCodManad").Value)
            ' Processes: a ";" list of the process codes (1 Sefip, 2 GPS, 3 DARF, 4 contabilização, 5 rateio)
            sProc = ";" & Replace(Trim("" & rs.Fields("tflProcessos").Value), ",", ";") & ";"
            For i = 0 To 4
                chkProcGer(i).Value = If(InStr(sProc, ";" & (i + 1) & ";") > 0, VBLibrary.VBRUN.CheckBoxConstants.vbChecked, VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked)
            Next i
            ' Appropriation only for termination and auxiliary payrolls; links for the others.
            cmdAprop.Enabled = (lfTpFol = 2 Or lfTpFol = 3)
            cmdVinculo.Enabled = Not cmdAprop.Enabled
            cmdRubricas.Enabled = True
            lfLoading = False
            ' Mode 2 makes Salva ask for the alter privilege and lets fGravaFolha update the
            ' existing row.
            lfModoEdicao = 2
            sHabilitaEdicao(True)
        End If
        rs.Close()
        txeTpFolha.Enabled = False
        CRTBAR1.CR_SetBarra("1002201")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>The editor's frames (disabled in the designer) open while a type is being edited.</summary>
    Private Sub sHabilitaEdicao(ByVal pHabilita As Boolean)
        frEdicao.Enabled = pHabilita
        frEdicao2.Enabled = pHabilita
        frEdicao3.Enabled = pHabilita
        frEdicao4.Enabled = pHabilita
    End Sub

    ''' <summary>Validates the editor and inserts or updates the payroll type.</summary>
    Private Function fGravaFolha() As Boolean
        Dim sCod As String
        Dim sProc As String = ""
        Dim i As Short
        Dim rs As ADODB.Recordset
        Dim bExiste As Boolean

        ' Periods and spaces are stripped, so "01.02" becomes "0102"; anything but four digits is
        ' refused.
        sCod = Replace(Replace(Trim(txeTpFolha.Text), ".", ""), " ", "")
        If Len(sCod) <> 4 Or Not VBLibrary.VB6Methods.IsNumeric6(sCod) Then
            CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
            ' On a bad code the box is re-enabled and focused only in insert mode; in edit mode
            ' the code stays locked.
            txeTpFolha.Enabled = (lfModoEdicao = 1)
            If txeTpFolha.Enabled Then txeTpFolha.SetFocus()
            Return False
        End If
        If Trim(txDenom.Text) = "" Then
            CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
            txDenom.SetFocus()
            Return False
        End If
        If cbTpFol.ListIndex < 0 Then
            CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
            cbTpFol.SetFocus()
            Return False
        End If
        For i = 0 To 4
            ' Checked boxes become codes 1 to 5 joined by ";", e.g. boxes 0 and 2 give "1;3", the
            ' form sMostraFolha reads back.
            If chkProcGer(i).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then sProc = sProc & If(sProc = "", "", ";") & (i + 1)
        Next i

        ' Existence is checked apart from the write: insert mode refuses a found code with message
        ' 15, and edit mode whose code is not found falls to the INSERT.
        rs = fComando("SELECT tflCodFolha FROM TIPOFOLHA WHERE tflCodEmpresa = ? AND tflCodFolha = ?", P_EmpTpFolha, sCod).Execute()
        bExiste = Not rs.EOF
        rs.Close()
        If bExiste And lfModoEdicao = 1 Then
            CR77Lib.oErr.CR_Msg(15, 16, "Cadastro de Folhas")
            Return False
        End If

        If bExiste Then
            ' The combo index is saved plus 1 to match sMostraFolha's minus 1; the regime index is
            ' clamped to 0 when nothing is selected.
            fComando("UPDATE TIPOFOLHA SET tflDenominFolha = ?, tflDenominRotina = ?, tflTipoFolha = ?, tflFolhaConsolidadora = ?," & _
                     " tflHabilitado = ?, tflLiqZero = ?, tflTipoRegPrev = ?, tflProcessos = ?, tflTipoFolhaESocial = ?, tflTipoBenPrev = ?," & _
                     " tflCodManad = ?, tflNaoEmiteRecibo = ?, tflPartRescisao = ?, tflFolhaBeneficios = ?, tflFolhaAutonomos = ?" & _
                     " WHERE tflCodEmpresa = ? AND tflCodFolha = ?", _
                     Trim(txDenom.Text), Trim(txNmRotina.Text), cbTpFol.ListIndex + 1, fMarcado(chkFolhaConsolidadora), _
                     fMarcado(chkDesabilitada), fLiqZero(), Math.Max(cbRegPrev.ListIndex, 0), sProc, fTpESocial(), Trim(txTipoBenPrev.Text), _
                     Trim(txCodManad.Text), fMarcado(chkNaoEmiteRecibo), fMarcado(chkPartResc), fMarcado(chkFolhaBeneficios), fMarcado(chkFolhaAutonomos), _
                     P_EmpTpFolha, sCod).Execute()
        Else
            ' Values follow the column list one to one, with the same conversions as the UPDATE.
            fComando("INSERT INTO TIPOFOLHA (tflCodEmpresa, tflCodFolha, tflDenominFolha, tflDenominRotina, tflTipoFolha, tflFolhaConsolidadora," & _
                     " tflHabilitado, tflLiqZero, tflTipoRegPrev, tflProcessos, tflTipoFolhaESocial, tflTipoBenPrev, tflCodManad," & _
                     " tflNaoEmiteRecibo, tflPartRescisao, tflFolhaBeneficios, tflFolhaAutonomos) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", _
                     P_EmpTpFolha, sCod, Trim(txDenom.Text), Trim(txNmRotina.Text), cbTpFol.ListIndex + 1, fMarcado(chkFolhaConsolidadora), _
                     fMarcado(chkDesabilitada), fLiqZero(), Math.Max(cbRegPrev.ListIndex, 0), sProc, fTpESocial(), Trim(txTipoBenPrev.Text), _
                     Trim(txCodManad.Text), fMarcado(chkNaoEmiteRecibo), fMarcado(chkPartResc), fMarcado(chkFolhaBeneficios), fMarcado(chkFolhaAutonomos)).Execute()
        End If
        lsCodFolha = sCod
        Return True
    End Function

    ''' <summary>tflLiqZero: 1 no payslip with zero net, 2 none without entries and zero net.</summary>
    Private Function fLiqZero() As Integer
        ' The boxes are tested in order, so with both checked the stored value is 1.
        If chkImpLiqZero.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then Return 1
        If chkImpPrDeLiqZero.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then Return 2
        Return 0
    End Function

    Private Function fTpESocial() As Integer
        If cbESTpFolESocial.ListIndex < 0 Then Return 0
        Return cbESTpFolESocial.ItemData(cbESTpFolESocial.ListIndex)
    End Function

    Private Function fMarcado(ByVal pChk As VBLibrary.VB6CheckBox) As Integer
        Return If(pChk.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 1, 0)
    End Function

    ''' <summary>
    ''' Any nonzero value checks the box, so both 1 and -1 show as checked.
    ''' </summary>
    Private Sub sMarca(ByVal pChk As VBLibrary.VB6CheckBox, ByVal pValor As Double)
        pChk.Value = If(pValor <> 0, VBLibrary.VBRUN.CheckBoxConstants.vbChecked, VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked)
    End Sub

    Private Function fNum(ByVal pRs As ADODB.Recordset, ByVal pCampo As String) As Double
        Dim v As Object = pRs.Fields(pCampo).Value
        ' Nothing and DBNull give 0; any other value goes through CDbl, which raises an error on
        ' non-numeric text.
        If v Is Nothing OrElse IsDBNull(v) Then Return 0
        Return CDbl(v)
    End Function

    Private Function fComando(ByVal pSql As String, ByVal ParamArray pValores() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = CR77LibLogin.HSIS.BDConexao
        cmd.CommandText = pSql
        For Each v As Object In pValores
            ' Values bind in order to the "?" markers, so their order must match the SQL; Integer
            ' values go as adInteger, every other type as adVarChar, and Nothing as DBNull.
            cmd.Parameters.Append(cmd.CreateParameter("", If(TypeOf v Is Integer, ADODB.DataTypeEnum.adInteger, ADODB.DataTypeEnum.adVarChar), ADODB.ParameterDirectionEnum.adParamInput, 0, If(v Is Nothing, DBNull.Value, v)))
        Next
        Return cmd
    End Function

End Class
