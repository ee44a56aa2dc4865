' Builds and runs a vacation-notice report from a form where the user picks a date scope and an
' optional filter by branch, lotação, person, area, team or GRPS code. Picker buttons set up PL1,
' and PL1_Change writes the chosen code and description back into text boxes and form fields, then
' ticks the matching filter option. The CRMATR1 person selector reports its result through
' CRMATR1_Resposta. The IMPRIME toolbar key runs sImprime, which calls fCriticaDados first because
' that call also fills llCompet. sImprime then turns the shared fields (iNroFilial, sArea, sTime,
' llCodPessoa, llCompet) into a selection formula and report formulas before running the report.
Imports ADODB
Imports CRLib77
Imports CRCadPes80
Imports CRPDR80
Imports CRRelMgr80.RelConstants
Imports CRErro80
Imports CRSelMat80
Imports CRSelMat80.CRSelMatConstants
Imports CRLib80.TD_RelCab
Imports VBLibrary

Friend Class f76AvisoFerias
    Inherits VBLibrary.VB6Form 'System.Windows.Forms.Form

    ''' <summary>
    ''' Competency value; fCriticaDados resets it to 0 and fills it only when the competency scope
    ''' is chosen, and sImprime reads it afterwards.
    ''' </summary>
    Dim llCompet As Int32
    ''' <summary>
    ''' -1 means no person chosen; Form_Load and a failed selector response both set it to -1.
    ''' </summary>
    Dim llCodPessoa As Int32
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Branch number from cbFilial, or -1 when the combo has no selection; sImprime writes it into
    ''' the branch filters as-is.
    ''' </summary>
    Dim iNroFilial As Int16
    ''' <summary>
    ''' Area code from the picker; an empty string means no area chosen, which fCriticaDados and
    ''' sImprime both test.
    ''' </summary>
    Dim sArea As String = ""
    Dim sTime As String = ""

    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public optAbrang As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        ObjectIsInitializing = True
        InitializeComponent()
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_001, cmdPLst_009, cmdPLst_000, cmdPLst_002})
        optAbrang = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optAbrang_000, optAbrang_001, optAbrang_002})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_004, optOpc_000, optOpc_002, optOpc_003, optOpc_001, optOpc_005})
        ObjectIsInitializing = False
    End Sub
    '************************************************************************************************************
    Private Sub cbFilial_Click() Handles cbFilial.Click
        '*** Código da Filial
        If cbFilial.ListIndex = -1 Then
            ' -1 marks "no branch" and is also passed to the lotação picker as its branch.
            iNroFilial = -1
            Exit Sub
        End If
        ' The branch number comes from the item's ItemData, not from its displayed text.
        iNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
    End Sub
    Private Sub cmdPLst_Click(ByRef Index As Short)
        '// Selectionador Picklist
        '***********************************************************
        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        ' The same PL1 serves all four lookups, so the connection is set again before each use.
        PL1.DBClasse = HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)
        ' Tipo is reset before the Select, so an Index with no matching Case leaves it at CR_NULL.
        PL1.Tipo = CR_NULL

        ' Indice is echoed back in PL1_Change, which branches on the same values 0, 1, 2 and 9.
        PL1.Indice = Index
        Select Case Index
            Case 0
                '***** Lotação
                PL1.Tipo = CR_LOTACAO
                PL1.Titulo = "Lotação"
                PL1.CodEmpresa = HSIS.CodEmpresa
                PL1.NroFilial = iNroFilial
                PL1.Restricao = oModObj.CR_TipoRestricao
                PL1.UserGrupo = HSIS.UsrNivel
                PL1.UserID = HSIS.UsrNome

            Case 1
                ' Tipo 0 with Campo1/Campo2 means a generic lookup: Sql holds the table plus WHERE
                ' tail, and the two ORDER BY strings sort by description or by code.
                PL1.Tipo = 0
                PL1.Titulo = "Cadastro de Áreas"
                PL1.Campo1 = "CodArea"
                PL1.Campo2 = "Denominacao"
                ' Areas are filtered by P_EmpLotac, not by HSIS.CodEmpresa.
                PL1.Sql = "CAD_AREA Where CodEmpresa='" & P_EmpLotac & "'"
                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
                PL1.SqlOrdCod = "ORDER BY CodArea ASC"
            Case 2
                PL1.Tipo = 0
                PL1.Titulo = "Times"
                PL1.Campo1 = "CodTime"
                PL1.Campo2 = "Denominacao"
                ' Only teams whose Habilitado is 0 or null are listed.
                PL1.Sql = " PROJETO_TIME WHERE (Habilitado = 0 OR Habilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY CodTime ASC"
                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
            Case 9 '*** Cod GRPS
                PL1.Tipo = 0
                PL1.Titulo = "Grps"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                ' GRPS entries are limited to the current company, and only those with
                ' grpHabilitado 0 or null are listed.
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & HSIS.CodEmpresa & "' " & _
                          "AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
        End Select
        ' Results arrive asynchronously in PL1_Change or PL1_TrapError, and both reset the
        ' hourglass pointer set above.
        PL1.Ativa()

    End Sub
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro

        '***** Tratamento de Erro do Selecionador de Matr¡cula
        '*************************************************************************************************************
        '***
        Dim iResposta As Short

        ' 16 matches MsgBoxStyle.Critical; the user's response is not used.
        iResposta = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)

    End Sub
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        '*** Carrega código da pessoa selecionada
        '******************************************************************************************************************
        DoEvents6()
        If Status Then
            ' A successful pick enables and selects the person scope (optOpc(3)), so the selection
            ' takes effect at once.
            llCodPessoa = CRMATR1.CR_oCodPessoa
            optOpc(3).Enabled = True
            optOpc(3).Value = True
        Else
            ' On cancel or failure the person scope is disabled and llCodPessoa returns to -1, so
            ' no stale person reaches the report filter.
            optOpc(3).Enabled = False
            llCodPessoa = -1
        End If
    End Sub
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        '*****
        On Error GoTo ClicadoError
        ' Only the keys "SAI" (close) and "IMPRIME" (print) are handled; other buttons do nothing.
        Select Case Button.Key
            Case "SAI"
                Unload6(Me)

            Case "IMPRIME"
                sImprime()

        End Select
        Exit Sub
ClicadoError:
        ' Errors raised by either branch are shown to the user and the form stays as it was.
        Dim resp As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
    End Sub
    Private Sub Form_Load() Handles MyBase.Load
        '*** Carga do Form

        Dim sResult As String
        Call setaHelpContextID(Me)

        Icon = FMDI.Icon
        '**** Ajusta form****************************************************

        On Error Resume Next
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        lblArea.Caption = ""
        lblTime.Caption = ""
        Top = 45
        ' Centres the form horizontally and pins it near the top.
        Left = (VisualBasic6_Support.Screen6.Width - Width) / 2
        ' The form is shown before the branch list and person selector are loaded.
        Show(0, Nothing)
        lblGPS.Caption = ""
        ' Competency is the default date scope.
        optAbrang(0).Value = True
        ' Module option (6, 13) decides whether team filtering is offered: a trimmed "1" or "2"
        ' gives iConsulta 1 or 2, and anything else gives 0.
        Call oFAD.CR_fGetOpcaoModulo(6, 13, sResult)
        Dim iConsulta As Short
        If Trim(sResult) = "1" Then
            iConsulta = 1
        ElseIf Trim(sResult) = "2" Then
            iConsulta = 2
        Else
            iConsulta = 0
        End If
        ' Team filtering needs both I_PacRelTime nonzero and iConsulta nonzero; for example, a
        ' result of " 2 " enables it only if I_PacRelTime is not 0.
        If I_PacRelTime = 0 Or iConsulta = 0 Then
            optOpc(5).Enabled = False
            cmdPLst(2).Enabled = False
        Else
            optOpc(5).Enabled = True
            cmdPLst(2).Enabled = True
        End If
        ' Replaces the instance created by the field initializer before the preview settings are
        ' applied.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios()
        Call CR_s77SetRPreviewDim(Report1, Me.Caption)
        Call oModObj.CR_sCarregaFiliais(cbFilial, 2)

        lblLotacao.Caption = ""
        With MATRIC
            .Cadastro = CR_MATRICULA_EXTERNA
            .Pessoa = FISICA
            .Situacao = CR_ULTMATR
            .PermiteSelecao = False
            .TituloQuadro = "Emissão individual"                '* S¢ para a tela do selecionador
        End With
        llCodPessoa = -1
        ' If the person selector cannot start, the form closes itself.
        If CR_fStartMATRIC(CRMATR1) = False Then
            Unload6(Me)
        End If

    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    End Sub
    Private Sub optAbrang_Click(ByRef Index As Short)
        '**** Seta Competencia
        On Error Resume Next
        ' Changing scope clears every date field, so values typed for another scope are never
        ' validated or used.
        txeCompet.Text = ""
        txNroDias.Text = ""
        txeDataIni.Text = ""
        txeDataInicio.Text = ""
        txeDataFinal.Text = ""
        ' Three separate checks: only the fields of the checked scope stay enabled, and focus
        ' moves to the first of them.
        If optAbrang(0).Value = True Then
            txeCompet.Enabled = True
            txNroDias.Enabled = False
            txeDataIni.Enabled = False
            txeDataInicio.Enabled = False
            txeDataFinal.Enabled = False
            txeCompet.SetFocus()
        End If
        If optAbrang(1).Value = True Then
            txeCompet.Enabled = False
            txNroDias.Enabled = True
            txeDataIni.Enabled = True
            txeDataInicio.Enabled = False
            txeDataFinal.Enabled = False
            txNroDias.SetFocus()
        End If
        If optAbrang(2).Value = True Then
            txeCompet.Enabled = False
            txNroDias.Enabled = False
            txeDataIni.Enabled = False
            txeDataInicio.Enabled = True
            txeDataFinal.Enabled = True
            txeDataInicio.SetFocus()
        End If
    End Sub
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        '***********************************************************
        If Status Then
            If Indice = 0 Then
                '***** Lotação
                txLotac.Text = CStr(PL1.Retorno1)
                lblLotacao.Caption = CStr(PL1.Retorno2)
                optOpc(2).Value = True
            ElseIf Indice = 1 Then
                '*** Codigo da Área
                sArea = CStr(PL1.Retorno1)
                txArea.Text = CStr(PL1.Retorno1)
                lblArea.Caption = CStr(PL1.Retorno2)
                optOpc(4).Value = True
            ElseIf Indice = 2 Then
                '*** Codigo do Time
                sTime = CStr(PL1.Retorno1)
                txTime.Text = CStr(PL1.Retorno1)
                lblTime.Caption = CStr(PL1.Retorno2)
                optOpc(5).Value = True
            ElseIf Indice = 9 Then

                '***** Codigo GRPS
                txCodGRPS.Text = PL1.Retorno1
                lblGPS.Caption = PL1.Retorno2
                ' Picking a GRPS ticks chkGpsEsp so the code is applied as a filter.
                chkGpsEsp.Value = VBRUN.CheckBoxConstants.vbChecked

            End If

        End If
        ' The pointer is restored whether or not a value was chosen.
        MousePointer = VBRUN.MousePointerConstants.vbDefault


    End Sub
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        '****************************************************************************************************************
        '*** Erro do Selecionador
        Dim sResult As Short
        sResult = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)
        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub
    ''' <summary>
    ''' Returns 0 when printing may proceed; 1 covers competency and filter-target errors, 2 the
    ''' day-count scope, 3 the period scope and 4 the emission date. The caller only tests for 0.
    ''' </summary>
    Private Function fCriticaDados() As Short
        '*** Critica dados para impress¿o
        '**************************************************************************************
        On Error Resume Next

        fCriticaDados = 0
        llCompet = 0
        If optAbrang(0).Value = True Then
            If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet) = "" Then
                Call oErr.CR_Msg(130, 16, "Crítica")
                txeCompet.SetFocus()
                fCriticaDados = 1
                Exit Function
            Else
                ' A True result from CR_fValidaCompetencia is treated as a rejection, and message
                ' 21 is shown.
                If oLib.CR_fValidaCompetencia((txeCompet.FormattedText)) Then
                    Call oErr.CR_Msg(21, 16, "Crítica")
                    txeCompet.SetFocus()
                    fCriticaDados = 1
                    Exit Function
                End If
                ' The raw, unformatted text-box value becomes the competency used in the formula.
                llCompet = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
            End If
        End If
        If optAbrang(1).Value = True Then
            If Trim(txNroDias.Text) = "" Then
                ' A blank day count becomes 0, so records are then selected from the start date
                ' itself.
                txNroDias.Text = 0
            Else
                If Not IsNumeric6(txNroDias.Text) Then
                    Call oErr.CR_Msg(168, 16, "Crítica")
                    txNroDias.SetFocus()
                    fCriticaDados = 2
                    Exit Function
                End If
            End If
            ' The start date is checked after the day count, so a bad count is reported first.
            If Not IsDate6(txeDataIni.FormattedText) Then
                Call oErr.CR_Msg(22, 16, "Crítica")
                txeDataIni.SetFocus()
                fCriticaDados = 2
                Exit Function
            End If
        End If
        If optAbrang(2).Value = True Then
            If Not IsDate6(txeDataInicio.FormattedText) Then
                Call oErr.CR_Msg(22, 16, "Crítica")
                txeDataInicio.SetFocus()
                fCriticaDados = 3
                Exit Function
            End If
            If Not IsDate6(txeDataFinal.FormattedText) Then
                Call oErr.CR_Msg(22, 16, "Crítica")
                txeDataFinal.SetFocus()
                fCriticaDados = 3
                Exit Function
            End If
        End If
        ' The emission date is required whatever the scope, because it is passed to the report as
        ' DtaEmissao.
        If Not IsDate6(txeDataEmis.FormattedText) Then
            Call oErr.CR_Msg(22, 16, "Crítica")
            txeDataEmis.SetFocus()
            fCriticaDados = 4
            Exit Function
        End If
        '*** Opção da Empresa
        If optOpc(2).Value And Trim(txLotac.Text) = "" Then
            MsgBox6("Lotação não selecionada!", MsgBoxStyle.Critical, "Crítica")
            cmdPLst(0).SetFocus()
            fCriticaDados = 1
            Exit Function
        ElseIf optOpc(4).Value And Trim(sArea) = "" Then
            MsgBox6("Área não selecionada!", MsgBoxStyle.Critical, "Crítica")
            cmdPLst(1).SetFocus()
            fCriticaDados = 1
            Exit Function
        ElseIf optOpc(5).Value And Trim(sTime) = "" Then
            MsgBox6("Time não selecionada!", MsgBoxStyle.Critical, "Crítica")
            cmdPLst(2).SetFocus()
            fCriticaDados = 1
            Exit Function
        ElseIf optOpc(3).Value And llCodPessoa = -1 Then
            ' No picker belongs to the person scope, so no control gets focus here.
            MsgBox6("Colaborador não selecionado!", MsgBoxStyle.Critical, "Crítica")
            fCriticaDados = 1
            Exit Function
        End If
    End Function
    Private Sub sImprime()
        '*** Imprime o relatório
        '***********************************************************************
        On Error GoTo ImprimeError
        Dim sSelFormula As String = ""
        Dim Restricao As String = ""
        Dim dDataFinal, dTemp As Object
        Dim sNomeTitulo As String = ""
        Dim iResposta As Short

        Dim dDataInicio As Object

        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        ' Nothing is built or logged on unless validation returns 0; execution then falls through
        ' to ImprimeFim.
        If fCriticaDados() = 0 Then
            Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
            ' The base formula ties the person, cargo and lotação tables to their configured
            ' companies before any scope is added.
            sSelFormula = ("{MATRICULA_EXTERNA.mteCodEmpresa}='" & HSIS.CodEmpresa & "'")
            sSelFormula = sSelFormula & " AND {CES_CARGO.CodEmpresa}='" & P_EmpCargo & "'"
            sSelFormula = sSelFormula & " AND {LOTACAO.lotCodEmpresa}='" & P_EmpLotac & "'"
            If optAbrang(0).Value = True Then
                '*** COMPETENCIA
                sSelFormula = sSelFormula & " AND {PROGRAMACAO_FERIAS.prfCompetFerias}=" & llCompet
            ElseIf optAbrang(1).Value = True Then
                '*** NUMERO DE DIAS
                dTemp = DateAdd6("d", Convert.ToDouble(txNroDias.Text), txeDataIni.FormattedText)
                ' The date goes in as a Crystal Date(year, month, day) literal built from its
                ' parts, so the formula does not depend on the display format.
                sSelFormula = sSelFormula & " AND {PROGRAMACAO_FERIAS.prfInicUsofruicao}>=Date(" & Year(dTemp) & "," & Month(dTemp) & "," & DateAndTime.Day(dTemp) & ")"
            Else
                '*** Periodo
                dDataInicio = txeDataInicio.FormattedText
                dDataFinal = txeDataFinal.FormattedText
                ' The period is an inclusive range from the start date to the end date.
                sSelFormula = sSelFormula & " AND {PROGRAMACAO_FERIAS.prfInicUsofruicao} in Date(" & Year(dDataInicio) & "," & Month(dDataInicio) & "," & DateAndTime.Day(dDataInicio) & ")" & " to  Date(" & Year(dDataFinal) & "," & Month(dDataFinal) & "," & DateAndTime.Day(dDataFinal) & ")"
            End If
            ' Branch, lotação and person filters exclude one another; any other optOpc value adds
            ' no filter in this chain.
            If optOpc(1).Value Then
                '*** Filial selecionada
                sSelFormula = sSelFormula & " AND {MATRICULA_EXTERNA.mteNroFilial} = " & iNroFilial
            ElseIf optOpc(2).Value Then
                '*** Lotação selecionada
                sSelFormula = sSelFormula & " AND {MATRICULA_EXTERNA.mteNroFilial} = " & iNroFilial
                sSelFormula = sSelFormula & " AND {PESSOA_FUNC.pfuCodLotacao} = '" & txLotac.Text & "'"
            ElseIf optOpc(3).Value Then
                '*** Colaborador selecionado
                If llCodPessoa <> -1 Then
                    sSelFormula = sSelFormula & " AND {MATRICULA_EXTERNA.mteCodPessoa}=" & llCodPessoa
                End If
            End If
            ' Area and team are tested separately from the chain above, and each adds its own
            ' branch condition.
            If optOpc(4).Value And Trim(sArea) <> "" Then
                '*** Área Selecionada
                sSelFormula = sSelFormula & " AND {MATRICULA_EXTERNA.mteNroFilial} = " & iNroFilial
                sSelFormula = sSelFormula & " AND {CAD_AREA_LOTACAO.CodArea} ='" & sArea & "'"
            End If
            If optOpc(5).Value And Trim(sTime) <> "" Then
                '*** Time Selecionado
                sSelFormula = sSelFormula & " AND {MATRICULA_EXTERNA.mteNroFilial} = " & iNroFilial
                sSelFormula = sSelFormula & " AND {PESSOA_FUNC.pfuCodTime} ='" & sTime & "'"
            End If
            If chkGpsEsp.Value = VBRUN.CheckBoxConstants.vbChecked And Trim(txCodGRPS.Text) <> "" Then
                ' The GRPS code is appended unquoted, so it is compared as a number.
                sSelFormula = sSelFormula & " AND {PESSOA_FUNC.pfuCodGRPS} =" & txCodGRPS.Text
            End If
            ' User-level restrictions on branch and lotação are appended last, after all the
            ' user's choices.
            Restricao = CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{MATRICULA_EXTERNA.mteNroFilial}", "{PESSOA_FUNC.pfuCodLotacao}", oModObj.CR_TipoRestricao)
            sSelFormula = sSelFormula & Restricao
            Report1.SelectionFormula = sSelFormula

            ' Slots 0 to 3 hold the company name, emission date, customer ID and GRPS caption.
            Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)
            Report1.SetFormula("DtaEmissao='" & txeDataEmis.FormattedText & "'", 1)
            ' Only the custom IDs "CST0014" and "CST0216" receive P_CstGlb.
            Select Case HSIS.CustomID
                Case "CST0014", "CST0216"
                    Report1.SetFormula("P_CstGlb= '" & HSIS.CustomID & "'", 2)
            End Select

            sNomeTitulo = CR_f76MontaNomeExterno("rravfr", False, 0)
            Report1.ReportFileName = sNomeTitulo

            If chkGpsEsp.Value = VBRUN.CheckBoxConstants.vbChecked And Trim(txCodGRPS.Text) <> "" Then
                ' The GPS caption is only set when the report file name does not contain "Custom"
                ' or "custom"; single quotes are doubled to keep the formula string valid.
                If InStr(sNomeTitulo, "Custom") = 0 And InStr(sNomeTitulo, "custom") = 0 Then
                    Report1.SetFormula("NomeGPS= 'GPS: " & Replace(txCodGRPS.Text & "-" & lblGPS.Caption, "'", "''") & "'", 3)
                End If
            End If

            ' Action(1) returns False on failure, and the error code and message are read from
            ' Report1.
            If Report1.Action(1) = False Then
                iResposta = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
            End If

        End If

ImprimeFim:
        ' Both the normal path and the error handler end here, so the pointer is always restored.
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
ImprimeError:
        iResposta = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume ImprimeFim
    End Sub

End Class
