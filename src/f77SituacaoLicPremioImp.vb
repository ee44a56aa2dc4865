Option Strict Off
Option Explicit On

Imports ADODB
Imports CRLib80
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods

Partial Friend Class f77SituacaoLicPremioImp
	Inherits VBLibrary.VB6Form

	'UPGRADE_WARNING: Dim has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9ED1-046D-48BF-88C8-B71C12996D96"'
	Dim lsDtCompet As String = ""
	'UPGRADE_WARNING: Dim has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9ED1-046D-48BF-88C8-B71C12996D96"'
	Dim llCompetencia As Integer
	'UPGRADE_WARNING: Dim has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9ED1-046D-48BF-88C8-B71C12996D96"'
	Dim sCodAgrupMatr As String = ""
	'UPGRADE_WARNING: Dim has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9ED1-046D-48BF-88C8-B71C12996D96"'
	Dim oHstLG As New oHistLicPremioGozo
	'UPGRADE_WARNING: Dim has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9ED1-046D-48BF-88C8-B71C12996D96"'
	'UPGRADE_WARNING: Arrays in structure oLP may need to be initialized before they can be used. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="814DF224-76BD-4BB4-BFFD-D9152527F7F6"'
	Dim oLP As TD_LicPremio
	'UPGRADE_WARNING: Dim has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9ED1-046D-48BF-88C8-B71C12996D96"'
	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		' InitializeComponents builds the control arrays. An array index follows the order the
		' buttons are listed in, not their name suffix. So opRelat(0), opOrdem(0) and optOpc(0)
		' are the _001 buttons, while optAbrangencia(0) is optAbrangencia_000.
		MyBase.New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		opRelat = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRelat_001, opRelat_000})
		optAbrangencia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optAbrangencia_000, optAbrangencia_001})
		opOrdem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opOrdem_001, opOrdem_000})
		optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_001, optOpc_000})
		Me.ObjectIsInitializing = False
	End Sub
	
	Private Sub cbTpPess_Click() Handles cbTpPess.Click
		'UPGRADE_WARNING: Dim has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9ED1-046D-48BF-88C8-B71C12996D96"'
        Dim i As Short
        Dim p As String = ""
		
        On Error Resume Next
		' If the entry has no "-", Left gets -1 and fails. On Error Resume Next then leaves p
		' empty, and the lookup still runs. sCodAgrupMatr, used in the report formula, is assigned
		' only here.
		i = InStr(cbTpPess.Text, "-")
		p = Microsoft.VisualBasic.Left(cbTpPess.Text, i - 1)
		'UPGRADE_WARNING: Couldn't resolve default property of object sCodAgrupMatr. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		i = oFAD.CR_fGetAgrupMatricula(p, sCodAgrupMatr)
	End Sub
	
    Private Sub chkQbrLot_Click() Handles chkQbrLot.Click

        ' Página Nova is available only with Quebra por Lotação. Both branches clear it, so it
        ' never stays checked after the lot break is turned off.
        If chkQbrLot.Value = 1 Then
            chkPagNova.Value = 0
            chkPagNova.Enabled = True
        Else
            chkPagNova.Enabled = False
            chkPagNova.Value = 0
        End If

    End Sub
	
    Private Sub sImprime()
        'UPGRADE_WARNING: Dim has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9ED1-046D-48BF-88C8-B71C12996D96"'
        Dim pComp As Object = Nothing
        Dim p As String = ""
        Dim lsFor As String = ""
        Dim i As Short

        On Error GoTo ImpErro

        ' The reference month is read again here, so a click on Print without leaving the box
        ' still uses the typed value.
        If CRBiblioteca.GetTextBoxValue(txeCompet) <> "" Then
            llCompetencia = CRBiblioteca.GetTextBoxValue(txeCompet)
            lsDtCompet = CRBiblioteca.GetTextBoxValue(txeCompet)
        Else
            llCompetencia = 0
            lsDtCompet = ""
        End If

        If Trim(txeCompet.Text) = "" Then
            oErr.CR_Msg(130, 16, "Crítica")
            txeCompet.SetFocus()
            Exit Sub
        End If

        ' opRelat(1) is opRelat_000 ("Totalizado"). The days-limit box is checked for digits only
        ' when that option is chosen.
        If opRelat(1).Value Then
            If Not IsNumeric6(txDiasLimite.Text) Then
                oErr.CR_Msg(24, 16, "Crítica")
                txDiasLimite.SetFocus()
                Exit Sub
            End If
        End If

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        '15/01/2014/Debug
        sGeraTabSituacaoLicPremio()

        ' optAbrangencia(0) is "Global". Every other choice limits the report to the current
        ' company.
        If Not optAbrangencia(0).Value Then
            lsFor = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & HSIS.CodEmpresa & "' AND "
        End If

        ' optOpc(0) is optOpc_001 ("Filial Corrente"). When it is checked, no branch term is
        ' added; otherwise the branch selected in cbFilial is used, and cbFilial must have a
        ' selection.
        If optOpc(0).Value Then
            lsFor = lsFor & "{MATRICULA_EXTERNA.mteCodAgrupMatr} = '" & sCodAgrupMatr & "' and {MATRICULA_EXTERNA.mteCandidato} = 0"
        Else
            lsFor = lsFor & "{MATRICULA_EXTERNA.mteNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex) & " and {MATRICULA_EXTERNA.mteCodAgrupMatr} = '" & sCodAgrupMatr & "' and {MATRICULA_EXTERNA.mteCandidato} =  0"
        End If

        ' This must match the NroEstacao written by sGeraTabSituacaoLicPremio, or the report shows
        ' other workstations' rows.
        lsFor = lsFor & " AND {HIST_LIC_PREMIO_GOZO_TEMP.NroEstacao} = " & HSIS.NroEstacao

        If Check1.Value = 1 Then
            lsFor = lsFor & " AND {PESSOA_FIS_FUNC.pffPerAquisitivo} < Date(" & Year(pComp) & "," & Month(pComp) & "," & DateAndTime.Day(pComp) & ")"
        End If
        '22/04/2014: trecho responsável por verificar se existe algum nível de restrição, e se houver, verificar quais
        p = CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{MATRICULA_EXTERNA.mteNroFilial}", "{PESSOA_FUNC.pfuCodLotacao}", oModObj.CR_TipoRestricao)
        lsFor = lsFor & p

        Report1.SelectionFormula = lsFor
        Report1.SetFormula((("QbrLot= ") & chkQbrLot.Value), 2)
        Report1.SetFormula((("PagNova= ") & chkPagNova.Value), 3)
        ' Val gives 0 for an empty box.
        Report1.SetFormula((("DiasLimite= ") & Val(txDiasLimite.Text)), 5)

        Report1.ReportFileName = CR_f76MontaNomeExterno("rrstlp", False, 0)

        ' A failed report run is shown through CR_ExibeErros, and execution falls through to
        ' ImpFim so the cursor is restored.
        If Report1.Action(1) = False Then
            i = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

ImpFim: 

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

ImpErro: 

        i = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)

        ' Errors resume at ImpFim so the hourglass is always reset.
        Resume ImpFim
    End Sub
	
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        Dim i As Short

        On Error GoTo ImpErro

        ' Only the "SAI" and "IMPRIME" buttons act; other keys are ignored.
        Select Case Button.Key
            Case "SAI"
                Unload6(Me)
            Case "IMPRIME"
                sImprime()
        End Select

        Exit Sub

ImpErro: 

        i = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)

    End Sub
	
    Private Sub Form_Load() Handles MyBase.Load
		setaHelpContextID(Me)
		Icon = FMDI.Icon
		Top = 200
		Left = 200
		Height = 5300
		CRTBAR1.CR_MostraTitulo((HSIS.MostraTituloTBar))
		CRTBAR1.CR_SetBarra("0000001")
		Call SetaConexao(oHstLG.BD)
        oHstLG.TipoBanco = HSIS.BDClasse
		Call oModObj.CR_sCarregaFiliais(cbFilial, 2)
        Call oModObj.CR_sCarregaTpPess(cbTpPess, 4)
        chkQbrLot.Value = 1
		' Global scope can be chosen only when the user has no restriction level.
		If oSegMgr.CR_Restricao = 0 Then
			optAbrangencia(0).Enabled = True
		Else
			optAbrangencia(0).Enabled = False
		End If
        ' The default limit is 30 days. MaxLength 2 keeps the value in 0..99.
        txDiasLimite.Text = "30"

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR_s77SetRPreviewDim(Report1, Caption)

    End Sub
	
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        My.Forms.f77SituacaoLicPremioImp = Nothing

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub
	
    Private Sub txDiasLimite_KeyPress(ByRef KeyAscii As Short) Handles txDiasLimite.KeyPress
        If KeyAscii <> 8 Then
            ' Keys.D0..D9 have the values 48..57, the same as the ASCII digits. Backspace (8) is
            ' let through.
            If (KeyAscii < System.Windows.Forms.Keys.D0 Or KeyAscii > System.Windows.Forms.Keys.D9) Then
                KeyAscii = 0
            End If
        End If
    End Sub
	
    Private Sub txeCompet_GotFocus() Handles txeCompet.GotFocus
        ' The mask is four digits, a literal slash and two digits. It is applied on focus.
        txeCompet.Mask = "####\/##"
    End Sub
	
    Private Sub txeCompet_LostFocus() Handles txeCompet.LostFocus
        ' An empty box sets llCompetencia to 0 and lsDtCompet to "".
        If CRBiblioteca.GetTextBoxValue(txeCompet) <> "" Then
            llCompetencia = CRBiblioteca.GetTextBoxValue(txeCompet)
            lsDtCompet = CRBiblioteca.GetTextBoxValue(txeCompet)
        Else
            llCompetencia = 0
            lsDtCompet = ""
        End If
    End Sub
	
    Private Sub sGeraTabSituacaoLicPremio()
        '------------------------------------------------------------------------------------------------------------------
        'Procedimento....: sGeraTabSituacaoLicPremio()
        'Objetivo........: Esta rotina calcula a situação de licença prêmio de todos os colaboradores e armazena na
        '                  tabela HIST_LIC_PREMIO_GOZO_TEMP a situação de licença prêmio dos colaboradores por
        '                  períodos aquisitivos.
        'Parametros......: Nenhum
        'Retorno.........: Nenhum
        'Programador.....: Gerado pelo PDR
        'Identificação...: 77SituacaoLicPremioImp.sGeraTabSituacaoLicPremio
        '------------------------------------------------------------------------------------------------------------------
        'UPGRADE_WARNING: Dim has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9ED1-046D-48BF-88C8-B71C12996D96"'
        Dim lsSQL As String = ""
        Dim i As Short
        Dim pRetErr As Short
        Dim fim As String = ""
        Dim datAux As String = ""
        Dim rsLP As ADODB.Recordset
        'UPGRADE_WARNING: Dim has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9ED1-046D-48BF-88C8-B71C12996D96"'
        Dim Inc As Short
        Dim dIniPer As String = ""
        Dim pRet As Short
        'Declaração de Valiaveis Locais
        On Error GoTo TrataErro
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        '13-03-2006: Deletar todos os dados da Temporária para montar novo histórico
        lsSQL = "DELETE FROM HIST_LIC_PREMIO_GOZO_TEMP"
        ' Only this workstation's rows are cleared. The report formula filters on the same
        ' NroEstacao, so other workstations can build at the same time.
        lsSQL = lsSQL & " WHERE NroEstacao = " & HSIS.NroEstacao
        HSIS.BDConexao.Execute(lsSQL)

        'Monta Select que será utilizado no cursor principal
        lsSQL = "SELECT mteCodPessoa "
        lsSQL = lsSQL & " FROM MATRICULA_EXTERNA, PESSOA_PESS, PESSOA_FIS_FUNC "
        lsSQL = lsSQL & " WHERE mteCodPessoa = pesCodPessoa "
        lsSQL = lsSQL & " AND pesCodPessoa = pffCodPessoa "
        lsSQL = lsSQL & " AND pffPerAquisitivoLP is not null "
        lsSQL = lsSQL & " AND mteUltSituacao <> '3' "
        'Caso tenha escolhido uma tipo de pessoa específico
        If InStr(cbTpPess.List(cbTpPess.ListIndex), "TODOS") <= 0 Then
            lsSQL = lsSQL & " AND pesTipoPessoa = '" & Replace(Trim(Microsoft.VisualBasic.Left(cbTpPess.List(cbTpPess.ListIndex), InStr(cbTpPess.List(cbTpPess.ListIndex), "-") - 1)), "'", "''") & "' "
        End If
        lsSQL = lsSQL & " ORDER BY mteNomeExtenso ASC "

        rsLP = HSIS.BDConexao.Execute(lsSQL, , 0)
        '21-10-2004: Trecho alterado para incluir todos os períodos aquisitivos
        Inc = 0

        Do While rsLP.EOF = False
            oHstLG.CodPessoa = rsLP.Fields("mteCodPessoa").Value
            oHstLG.TotalSet = True
            oHstLG.MontaSet()

            ' With a history record, the first period starts at its acquisition start. Without
            ' one, the start comes from fBuscaInicioPerAqsLP, and a blank result skips the person.
            If oHstLG.Retorno = 0 Then
                'UPGRADE_WARNING: Couldn't resolve default property of object oHstLG.InicPerAquisitivo. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                'UPGRADE_WARNING: Couldn't resolve default property of object datAux. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                datAux = "" & oHstLG.InicPerAquisitivo
            Else
                datAux = oHstLG.fBuscaInicioPerAqsLP()
            End If
            'OR 3083
            'Inserir o primeiro período de aquisição, a partir do início do período aquisitivo
            If Trim(datAux) <> "" Then

                'Calcular o n.º de perídos aquisitivos para o empregado
                Inc = DateDiff6("yyyy", datAux, Today)
                ' Inc counts the periods whose start date is on or before today. DateDiff "yyyy"
                ' counts calendar-year changes, so one is added once this year's anniversary has
                ' passed. Start 10/03/2015 and today 20/05/2024 gives 9+1 = 10 periods; today
                ' 01/02/2024 gives 9.
                If Month(CDate6(datAux)) = Month(Today) Then
                    If DateAndTime.Day(CDate6(datAux)) <= DateAndTime.Day(Today) Then
                        Inc = Inc + 1
                    End If
                Else
                    If Month(CDate6(datAux)) < Month(Today) Then
                        Inc = Inc + 1
                    End If
                End If

                'Inicio os atributos a serem gravados no Lic Prem
                dIniPer = datAux

                ' Each pass handles one period from dIniPer to fim, where fim is one day before
                ' the next start. For example, start 10/03/2015 gives 09/03/2015, then 09/03/2016.
                For i = 1 To Inc
                    'Incrementa um ano à data inicial do período aquisitivo
                    fim = DateAdd6("d", -1, CDate6(dIniPer))
                    fim = DateAdd6("yyyy", 1, CDate6(fim))
                    'Verifica se a data ração da data de prescição é maior que a mtedataprescrição
                    If DateDiff6("yyyy", CDate6(fim), Today) < 2 Then
                        ' Months earned are whole months from the period start to today, one fewer
                        ' if today's day is before the start day. Start 10/03/2024 and today
                        ' 05/08/2024 gives 5-1 = 4. Periods whose end lies two or more calendar
                        ' years back always count as 12.
                        pRetErr = DateDiff6("m", CDate6(dIniPer), Today)
                        If DateAndTime.Day(CDate6(dIniPer)) > DateAndTime.Day(Today) Then
                            pRetErr = pRetErr - 1
                        End If
                        If pRetErr < 0 Then
                            pRetErr = 0
                        End If
                        ' The value is clamped to 0..12, so a period that has not started yet
                        ' scores 0 and an older one never exceeds 12.
                        If pRetErr > 12 Then
                            pRetErr = 12
                        End If
                    Else
                        pRetErr = 12
                    End If
                    ' A row is written for every period unless reading the history failed
                    ' (Retorno = 2). A person without history, or a period after the history is
                    ' exhausted (Retorno = 1), gets a row with no history data.
                    If oHstLG.Retorno <> 2 Then
                        Dim bAchou As Boolean
                        bAchou = (oHstLG.Retorno = 0)
                        ' bAchou stays True only when there is a current history record and its
                        ' dates overlap this period. Only then are the enjoyment dates, licence
                        ' type and allowance copied into the row.
                        If bAchou AndAlso (CDate6(oHstLG.InicPerAquisitivo) < CDate6(dIniPer) And CDate6(oHstLG.FimPerAquisitivo) < CDate6(dIniPer)) Then
                            bAchou = False
                        End If
                        If bAchou AndAlso CDate6(oHstLG.InicPerAquisitivo) > CDate6(fim) Then
                            bAchou = False
                        End If
                        If bAchou AndAlso CDate6(oHstLG.FimPerAquisitivo) < CDate6(dIniPer) Then
                            bAchou = False
                        End If

                        ' The row is filled from the current history record before LeProximo moves
                        ' on, so the advance below must stay after these assignments.
                        With oLP
                            .NroEstacao = HSIS.NroEstacao
                            .CodPessoa = oHstLG.CodPessoa
                            .InicPerAquisitivo = Format6(CDate6(dIniPer), "dd/mm/yyyy")
                            .FimPerAquisitivo = Format6(fim, "dd/mm/yyyy")
                            'UPGRADE_WARNING: Couldn't resolve default property of object .InicUsofruicao. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            .InicUsofruicao = "" & If(bAchou, oHstLG.InicUsofruicao, "")
                            'UPGRADE_WARNING: Couldn't resolve default property of object .FimUsofruicao. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            .FimUsofruicao = "" & If(bAchou, oHstLG.FimUsofruicao, "")
                            .TipoLicenca = If(bAchou, oHstLG.TipoLicenca & " - " & fBuscaDescricaoTipoLicenca(oHstLG.TipoLicenca), "")
                            'UPGRADE_WARNING: Couldn't resolve default property of object .NroDias. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            .NroDias = 0 & pRetErr
                            'MAN-1825
                            .CompetPagamento = If(oHstLG.Retorno = 0, oHstLG.CompetPagamento, 0)
                            .AbonoPecuniario = If(bAchou, oHstLG.AbonoPecuniario, 0)
                            'MAN-0908
                            If bAchou Then
                                .Status = oHstLG.Status & " - " & fBuscaDescricaoStatus(oHstLG.Status)
                            Else
                                ' With no matching history, the status comes from the months
                                ' earned: 12 means status 1, fewer means status 2. These use the
                                ' same texts as fBuscaDescricaoStatus.
                                If pRetErr = 12 Then
                                    .Status = "1 - Apurado"
                                Else
                                    .Status = "2 - Não Apurado"
                                End If
                            End If
                            ' Prefixing 0 keeps the value non-empty, because sGravaRegistro writes
                            ' it unquoted. Empty becomes "0", and 3 becomes "03".
                            .Situacao = 0 & If(oHstLG.Retorno = 0, oHstLG.Situacao, 0)

                            'OR-04106: ALTERAÇÃO MANUAL DE LIC PRÊMIO
                            .AlteracaoManual = "0" & If(oHstLG.Retorno = 0 AndAlso oHstLG.AlteracaoManual = 1, "1", "0")

                            'MAN-0908
                            If bAchou Then
                                ' Without an allowance, the history advances only when its end
                                ' date equals this period's end, so one record can serve several
                                ' periods. With an allowance, it always advances.
                                If oHstLG.AbonoPecuniario = 0 Then
                                    'verifica se o fim do histórico é igual ao fim do período aquisitivo lido, para ler o próximo.
                                    If CDate6(fim) = CDate6(oHstLG.FimPerAquisitivo) Then
                                        oHstLG.LeProximo()
                                    End If
                                Else
                                    'Se o for abono e achou deverá posicionar para ler o próximo para não ter problema com o pessoal que homologou o abono antes de tirar as férias.
                                    oHstLG.LeProximo()
                                End If
                                If oHstLG.Retorno <> 0 Then
                                    bAchou = False
                                End If
                            End If

                            Call sGravaRegistro()
                        End With
                    End If
                    ' The next start is one year after the previous start, not the day after fim,
                    ' so periods never drift.
                    dIniPer = DateAdd6("yyyy", 1, CDate6(dIniPer))
                    dIniPer = dIniPer & ""

                Next
            End If
            rsLP.MoveNext()
        Loop
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:

        ' Only code 5 resumes at the next statement. Any other error ends the build silently, and
        ' sImprime still opens the report over the rows written so far.
        pRet = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "sGeraTabSituacaoLicPremio")

        Select Case pRet
            Case 5
                Resume Next
        End Select
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
    End Sub
	
    Private Function fBuscaDescricaoTipoLicenca(ByVal pTipoLicenca As Short) As String
        'UPGRADE_WARNING: Dim has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9ED1-046D-48BF-88C8-B71C12996D96"'
        Dim lsDesc As String = ""

        Select Case pTipoLicenca

            Case 1
                lsDesc = "Gozo Integral"

            Case 2
                lsDesc = "Gozo Primeiro Período"

            Case 3
                lsDesc = "Gozo Segundo Período"

            Case 4
                lsDesc = "Pecúnia Integral Caso Social"

            Case 5
                lsDesc = "Pecúnia Parcial ACT"

            Case 6
                lsDesc = "Pecúnia 20%"

            Case 7
                lsDesc = "Indenização por Rescisão"

            Case 8
                lsDesc = "Licença Sem Vencimento"

            Case 9
                lsDesc = "Reintegração"

            Case 10
                lsDesc = "Gozo Parcelado"

            Case 11
                lsDesc = "Pecúnia Caso Social"

            Case 12
                lsDesc = "Pecúnia ACT"

            Case 13
                lsDesc = "Sem Direito"

        End Select
        ' Codes outside 1..13 give "", so the licence type text ends in " - ".
        fBuscaDescricaoTipoLicenca = lsDesc
    End Function
	
    Private Function fBuscaDescricaoStatus(ByVal pStatus As Short) As String
        'UPGRADE_WARNING: Dim has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9ED1-046D-48BF-88C8-B71C12996D96"'
        Dim lsDesc As String = ""

        Select Case pStatus

            Case 1
                lsDesc = "Apurado"

            Case 2
                lsDesc = "Não Apurado"

            Case 3
                lsDesc = "Usufruido"

            Case 4
                lsDesc = "Perdido"

            Case 5
                lsDesc = "Judicial"

            Case 6
                lsDesc = "Rescisão"

            Case 7
                lsDesc = "Bloqueado"

        End Select
        fBuscaDescricaoStatus = lsDesc
    End Function
	
    Private Sub sGravaRegistro()
        '------------------------------------------------------------------------------------------------------------------
        'Procedimento....: sGravaRegistro()
        'Objetivo........: Inclui um registro na tabela HIST_LIC_PREMIO_GOZO_TEMP.
        'Parametros......: Nenhum
        'Retorno.........: Nenhum
        'Programador.....: Gerado por CR_GER
        'Identificação...: 77SituacaoLicPremioImp.sGravaRegistro
        'OBS.............: Esta rotina está implementada diretamente com a tabela HIST_LIC_PREMIO_GOZO_TEMP. Em uma
        '                  eventual redefinição da estrutura desta tabela torna-se necessário reescrever esta função.
        '------------------------------------------------------------------------------------------------------------------
        'UPGRADE_WARNING: Dim has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9ED1-046D-48BF-88C8-B71C12996D96"'
        Dim lsSQL As String = ""
        Dim pRetErr As Short
        On Error GoTo TrataErro

        lsSQL = "INSERT INTO HIST_LIC_PREMIO_GOZO_TEMP "
        lsSQL = lsSQL & " ("
        lsSQL = lsSQL & "NROESTACAO"
        lsSQL = lsSQL & ",CODPESSOA"
        lsSQL = lsSQL & ",INICPERAQUISITIVO"
        lsSQL = lsSQL & ",FIMPERAQUISITIVO"
        lsSQL = lsSQL & ",INICUSOFRUICAO"
        lsSQL = lsSQL & ",FIMUSOFRUICAO"
        lsSQL = lsSQL & ",ABONOPECUNIARIO"
        lsSQL = lsSQL & ",TIPOLICENCA"
        lsSQL = lsSQL & ",COMPETPAGAMENTO"
        lsSQL = lsSQL & ",NRODIAS"
        lsSQL = lsSQL & ",STATUS"
        lsSQL = lsSQL & ",SITUACAO"
        lsSQL = lsSQL & ",OBSERVACAO"
        lsSQL = lsSQL & ",ALTERACAOMANUAL"
        lsSQL = lsSQL & ") VALUES ("

        With oLP
            'UPGRADE_WARNING: Couldn't resolve default property of object oLP.NroEstacao. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            lsSQL = lsSQL & .NroEstacao & ","
            'UPGRADE_WARNING: Couldn't resolve default property of object .CodPessoa. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            lsSQL = lsSQL & .CodPessoa & ","
            ' Blank date fields are written as null. Other dates are formatted for the database
            ' class in HSIS.BDClasse.
            If Trim(.InicPerAquisitivo) <> "" Then
                'UPGRADE_WARNING: Couldn't resolve default property of object oLib.CR_fFormatData(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lsSQL = lsSQL & oLib.CR_fFormatData(CDate6(.InicPerAquisitivo), HSIS.BDClasse) & ","
            Else
                lsSQL = lsSQL & "null,"
            End If
            If Trim(.FimPerAquisitivo) <> "" Then
                'UPGRADE_WARNING: Couldn't resolve default property of object oLib.CR_fFormatData(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lsSQL = lsSQL & oLib.CR_fFormatData(CDate6(.FimPerAquisitivo), HSIS.BDClasse) & ","
            Else
                lsSQL = lsSQL & "null,"
            End If
            If Trim(.InicUsofruicao) <> "" Then
                'UPGRADE_WARNING: Couldn't resolve default property of object oLib.CR_fFormatData(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lsSQL = lsSQL & oLib.CR_fFormatData(CDate6(.InicUsofruicao), HSIS.BDClasse) & ","
            Else
                lsSQL = lsSQL & "null,"
            End If
            If Trim(.FimUsofruicao) <> "" Then
                'UPGRADE_WARNING: Couldn't resolve default property of object oLib.CR_fFormatData(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                lsSQL = lsSQL & oLib.CR_fFormatData(CDate6(.FimUsofruicao), HSIS.BDClasse) & ","
            Else
                lsSQL = lsSQL & "null,"
            End If
            'UPGRADE_WARNING: Couldn't resolve default property of object .AbonoPecuniario. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            lsSQL = lsSQL & .AbonoPecuniario & ","
            'UPGRADE_WARNING: Couldn't resolve default property of object .TipoLicenca. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            lsSQL = lsSQL & "'" & Replace(.TipoLicenca, "'", "''") & "',"

            'UPGRADE_WARNING: Couldn't resolve default property of object .CompetPagamento. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            lsSQL = lsSQL & .CompetPagamento & ","

            'UPGRADE_WARNING: Couldn't resolve default property of object .NroDias. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            lsSQL = lsSQL & .NroDias & ","

            'UPGRADE_WARNING: Couldn't resolve default property of object .Status. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            lsSQL = lsSQL & "'" & Replace(.Status, "'", "''") & "',"

            'UPGRADE_WARNING: Couldn't resolve default property of object .Situacao. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            lsSQL = lsSQL & .Situacao & ","
            'UPGRADE_WARNING: Couldn't resolve default property of object .Observacao. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            lsSQL = lsSQL & "'" & Replace(.Observacao, "'", "''") & "',"
            lsSQL = lsSQL & .AlteracaoManual
        End With
        lsSQL = lsSQL & ")"

        'Cria nova entrada no HIST_LIC_PREMIO_GOZO_TEMP com a situação do período aquisitivo.
        HSIS.BDConexao.Execute(lsSQL)

ImpFim: 

        Exit Sub

TrataErro:
        ' An insert failure other than code 5 is reported but not raised, so the caller goes on to
        ' the next period.
        pRetErr = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "sGravaRegistro")
        Select Case pRetErr
            Case 5
                Resume Next
        End Select

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Resume ImpFim
    End Sub
End Class
