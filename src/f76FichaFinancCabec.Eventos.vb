' Form event handlers that show and edit an employee's financial-record header. Form_Load connects
' oCargoClasse and oTabSal to the database, then copies each field of the shared F_FFHDR record
' into a textbox and resolves the code's description into the paired label through oModObj
' lookups. F_REM flags decide which tabs, team controls and status texts appear. Later, PL1_Change
' writes each picklist selection back as a code and description pair, and the KeyPress and
' LostFocus handlers normalise the numeric input.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VBLibrary
Partial Friend Class f76FichaFinancCabec
    Inherits VB6Form

	'UPGRADE_NOTE: DefInt A-Z statement was removed. Variables were explicitly declared as type Short. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="92AFD2C3-56D5-48A7-83DC-475A0325ADA8"'
	
	'Objeto para Carregar Classe e Grupo de Salario
	Dim oCargoClasse As New o76GrupoClasseCargo
	
	''' <summary>
	''' Like oCargoClasse, it gets its connection and database type in Form_Load before
	''' sBuscaDadosCargo first runs.
	''' </summary>
	Dim oTabSal As New o76TabelaSalarial
	
	'Variaveis para Carregar a Classe e Grupo do Cargo
	Dim sCodGrupo As String = ""
	Dim sCodClasse As String = ""
	Dim sCodTabela As String = ""
	
	'UPGRADE_WARNING: Event txSalario.KeyPress may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'

#Region "Windows Form Designer generated code "
	''' <summary>
	''' Builds the designer controls and then the cmdPlist control array, whose indexes Form_Load
	''' uses to enable or hide lookup buttons.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub

	'Windows Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' The base Dispose sits in Finally so it still runs if disposing the component list
		' throws.
		Try
			If disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
	'Pode ser modificado usando o Windows Form Designer.  
	'Não o modifique usando o editor de códigos.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        ObjectIsInitializing = True
		InitializeComponent()
		cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlist_008, cmdPlist_020, cmdPlist_019, cmdPlist_018, cmdPlist_017, cmdPlist_016, cmdPlist_042, cmdPlist_041, cmdPlist_012, cmdPlist_000, cmdPlist_039, cmdPlist_040, cmdPlist_003, cmdPlist_014, cmdPlist_013, cmdPlist_009, cmdPlist_010, cmdPlist_011, cmdPlist_002, cmdPlist_005, cmdPlist_006, cmdPlist_007, cmdPlist_004, cmdPlist_001})
        ObjectIsInitializing = False
	End Sub
#End Region 

    ''' <summary>
    ''' The control setup order matters: txCodEmpresa and txCodEmpresaOrig are filled before their
    ''' branch numbers, because their Change handlers clear the branch fields.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        Call setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        ' Centres the form, for example screen height 9000 and form height 5000 give Top = 2000.
        Me.Top = (VisualBasic6_Support.Screen6.Height - Me.Height) / 2
        Me.Left = (VisualBasic6_Support.Screen6.Width - Me.Width) / 2
        ' Status bar width is the form width divided by 15 minus one, so a form width of 9000
        ' gives 599.
        stBarTopo_Control.Width = CInt(Me.Width / 15 - 1)
        stBar_Control.Width = CInt(Me.Width / 15 - 1)

        'Inicializando barra de ferramentas
        CRTBAR1.CR_SetBarra("00001")

        'objetos com acesso ao banco
        With oCargoClasse
            ' Both database objects need a connection and database type here, before
            ' sBuscaDadosCargo is called further down.
            Call CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
        End With
        With oTabSal
            Call CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
        End With

        ' Tab 3 is hidden for any F_iFolhaComplem value other than 1.
        If F_REM.F_iFolhaComplem <> 1 Then
            SSTab1.TabVisible(3) = False
        End If

        lblCargo.Caption = ""
        lblClasse.Caption = ""
        lblGrupo.Caption = ""
        lblTabSalVig.Caption = ""
        lblTabSalNome.Caption = ""

        'Verifico se dá para rateio por time/movimento/contigente
        If F_REM.F_TipoRateioProjeto <> 0 Then
            ' Any non-zero F_TipoRateioProjeto shows the team code field, its label, its
            ' description and the cmdPlist(13) button together. Zero hides all four.
            lblTitTime.Visible = True
            txCodTime.Visible = True
            cmdPlist(13).Visible = True
            lblDenomTime.Visible = True
        Else
            lblTitTime.Visible = False
            txCodTime.Visible = False
            cmdPlist(13).Visible = False
            lblDenomTime.Visible = False
        End If

        ' FF_iModoOper 0 means inclusion, and any other value is shown as alteration.
        If F_FFHDR.FF_iModoOper = 0 Then
            stBar_Panel1.Text = "Inclusão"
        Else
            stBar_Panel1.Text = "Alteração"
        End If
        ' FF_iGeraHdr 0 and 1 have their own captions. Every other value falls to the header
        ' caption.
        If F_FFHDR.FF_iGeraHdr = 0 Then
            stBar_Panel2.Text = "Dados Atuais"
        ElseIf F_FFHDR.FF_iGeraHdr = 1 Then
            stBar_Panel2.Text = "Dados Informados"
        Else
            stBar_Panel2.Text = "Cabeçalho"
        End If

        lblLotac.Caption = ""
        lblHorar.Caption = ""
        lblcdRec.Caption = ""
        lblSind.Caption = ""
        lblTpBenef.Caption = ""
        lblTpSal.Caption = ""
        lblDenomTime.Caption = ""
        lblSituacao.Caption = ""

        ' ItemData equals the list position for every entry, so ListIndex n selects code n. The
        ' Select Case blocks further down rely on that.
        cbESIndMV.Clear()
        cbESIndMV.AddItem("0-Não se Aplica")
        cbESIndMV.ItemData(cbESIndMV.NewIndex) = 0
        cbESIndMV.AddItem("1-Empregador Declarante")
        cbESIndMV.ItemData(cbESIndMV.NewIndex) = 1
        cbESIndMV.AddItem("2-Outra Empresa ou Trabalhador Abaixo do Limite")
        cbESIndMV.ItemData(cbESIndMV.NewIndex) = 2
        cbESIndMV.AddItem("3-Outra Empresa pelo Limite Máximo")
        cbESIndMV.ItemData(cbESIndMV.NewIndex) = 3
        cbESIndMV.AddItem("4-Próprio Trabalhador pelo Limite Máximo")
        cbESIndMV.ItemData(cbESIndMV.NewIndex) = 4
        cbESIndMV.ListIndex = 0

        ' Same five entries as cbESIndMV, kept separately for the origin data.
        cbESIndMVOrig.Clear()
        cbESIndMVOrig.AddItem("0-Não se Aplica")
        cbESIndMVOrig.ItemData(cbESIndMVOrig.NewIndex) = 0
        cbESIndMVOrig.AddItem("1-Empregador Declarante")
        cbESIndMVOrig.ItemData(cbESIndMVOrig.NewIndex) = 1
        cbESIndMVOrig.AddItem("2-Outra Empresa ou Trabalhador Abaixo do Limite")
        cbESIndMVOrig.ItemData(cbESIndMVOrig.NewIndex) = 2
        cbESIndMVOrig.AddItem("3-Outra Empresa pelo Limite Máximo")
        cbESIndMVOrig.ItemData(cbESIndMVOrig.NewIndex) = 3
        cbESIndMVOrig.AddItem("4-Próprio Trabalhador pelo Limite Máximo")
        cbESIndMVOrig.ItemData(cbESIndMVOrig.NewIndex) = 4
        cbESIndMVOrig.ListIndex = 0

        ' Four entries, codes 0 to 3, with ListIndex matching the code as in the lists above.
        cbESIndSimples.Clear()
        cbESIndSimples.AddItem("0-Não se Aplica")
        cbESIndSimples.ItemData(cbESIndSimples.NewIndex) = 0
        cbESIndSimples.AddItem("1-Substituída Integralmente")
        cbESIndSimples.ItemData(cbESIndSimples.NewIndex) = 1
        cbESIndSimples.AddItem("2-Não Substituída")
        cbESIndSimples.ItemData(cbESIndSimples.NewIndex) = 2
        cbESIndSimples.AddItem("3-Não Substituída Concomitante com Contrib. Substituída")
        cbESIndSimples.ItemData(cbESIndSimples.NewIndex) = 3
        cbESIndSimples.ListIndex = 0

        cbESIndSimplesOrig.Clear()
        cbESIndSimplesOrig.AddItem("0-Não se Aplica")
        cbESIndSimplesOrig.ItemData(cbESIndSimplesOrig.NewIndex) = 0
        cbESIndSimplesOrig.AddItem("1-Substituída Integralmente")
        cbESIndSimplesOrig.ItemData(cbESIndSimplesOrig.NewIndex) = 1
        cbESIndSimplesOrig.AddItem("2-Não Substituída")
        cbESIndSimplesOrig.ItemData(cbESIndSimplesOrig.NewIndex) = 2
        cbESIndSimplesOrig.AddItem("3-Não Substituída Concomitante com Contrib. Substituída")
        cbESIndSimplesOrig.ItemData(cbESIndSimplesOrig.NewIndex) = 3
        cbESIndSimplesOrig.ListIndex = 0

        'Preenchendo a StatusBar
        stBarTopo.Panels.Item(1).Text = Format6(F_REM.F_lCompetencia, "####\/##")
        ' Panels 2 to 4 show the validity start and end dates and the person type from F_FFHDR.
        stBarTopo.Panels.Item(2).Text = F_FFHDR.FF_dDtIniVig
        stBarTopo.Panels.Item(3).Text = F_FFHDR.FF_dDtFimVig
        stBarTopo.Panels.Item(4).Text = F_FFHDR.FF_sTpPessoa

        'Preenchendo os campos do cabecalho
        txMatric.Caption = F_FFHDR.FF_lNroMatr
        txNroReg.Text = F_FFHDR.FF_lNroReg
        txCdLotac.Text = F_FFHDR.FF_sCdLotac
        lblLotac.Caption = oModObj.CR_fGetNomeLotacao(P_EmpLotac, txCdLotac.Text)
        txCdCargo.Text = F_FFHDR.FF_sCodCargo
        ' F_REM keeps its own copy of the position code and name. PL1_Change case 1 updates both
        ' again whenever the position changes.
        F_REM.P_crgCodCargo = txCdCargo.Text
        oModObj.CR_CodEmpTabela = P_EmpCargo
        lblCargo.Caption = oModObj.CR_f76GetNomeCargo(P_EmpCargo, F_FFHDR.FF_sCodCargo)
        F_REM.P_crgDenominacao = lblCargo.Caption
        lblClasse.Caption = F_FFHDR.FF_sCodClasse
        lblNivel.Caption = F_FFHDR.FF_iNivel
        ' The level is read back from the label caption. Option Strict Off lets the string convert
        ' implicitly into iNroNivel.
        iNroNivel = lblNivel.Caption

        'UPGRADE_WARNING: Couldn't resolve default property of object F_FFHDR.FF_cSalario. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        txSalario.Text = Format6(F_FFHDR.FF_cSalario, "#,##0.00")

        ' Runs only after the position code, class, level and salary are on screen and both
        ' database objects are connected.
        sBuscaDadosCargo()

        txHsFis.Text = F_FFHDR.FF_nHsFisicas
        txHsDia.Text = F_FFHDR.FF_nHsDia
        txDepSF.Text = F_FFHDR.FF_iDepSF
        txDepIR.Text = F_FFHDR.FF_iDepIR
        txCdHor.Text = F_FFHDR.FF_sCodHorario
        lblHorar.Caption = oModObj.CR_f76GetDescHorario(P_EmpHorar, txCdHor.Text)

        ' Only FF_iMultiContr = 1 enables the multi-contract number and its button. Any other
        ' value disables both and clears the number.
        If F_FFHDR.FF_iMultiContr = 1 Then
            chkMCtr.Value = VBRUN.CheckBoxConstants.vbChecked
            txNroMltCtr.Enabled = True
            cmdPlist(9).Enabled = True
            txNroMltCtr.Text = F_FFHDR.FF_lNroMltContr
        Else
            chkMCtr.Value = VBRUN.CheckBoxConstants.vbUnchecked
            txNroMltCtr.Enabled = False
            cmdPlist(9).Enabled = False
            txNroMltCtr.Text = ""
        End If
        txTpSal.Text = F_FFHDR.FF_sTpSalario
        lblTpSal.Caption = oModObj.CR_fGetDescrCarac("TIPOSAL", F_FFHDR.FF_sTpSalario)
        txCdReceb.Text = F_FFHDR.FF_sCodreceb
        lblcdRec.Caption = oModObj.CR_fGetDescrCarac("CODRECEB", F_FFHDR.FF_sCodreceb)
        txCdMObra.Text = F_FFHDR.FF_sCodMObra
        lblMaoObra.Caption = oModObj.CR_fGetDescrCarac("MAOOBRA", F_FFHDR.FF_sCodMObra)
        txCdGRPS.Text = F_FFHDR.FF_iCodGRPS
        lblCdGrps.Caption = oModObj.CR_fGetNomeGRPS(txCdGRPS.Text)
        txCdSind.Text = F_FFHDR.FF_sCodSindic
        lblSind.Caption = oModObj.CR_fGetNomeSind(F_FFHDR.FF_sCodSindic)
        txCdSindProf.Text = F_FFHDR.FF_sCodSindicProf
        lblSindProf.Caption = oModObj.CR_fGetNomeSind(F_FFHDR.FF_sCodSindicProf)
        txCodTime.Text = F_FFHDR.FF_sCodTime
        lblDenomTime.Caption = oModObj.CR_fGetNomeProjetoTime(F_FFHDR.FF_sCodTime)
        txCodEmpresa.Text = F_FFHDR.FF_sCodEmpresa
        ' A zero branch number is shown as an empty field instead of 0.
        txNroFilial.Text = IIf(F_FFHDR.FF_iNroFilial <> 0, F_FFHDR.FF_iNroFilial, "")
        txNroMatric.Text = F_FFHDR.FF_lNroMatr
        txNome.Text = F_FFHDR.FF_sNomeColab
        txeDtATS.Text = F_FFHDR.FF_dDataIniATS
        txTpBenef.Text = F_FFHDR.FF_sTpBenef
        lblTpBenef.Caption = oModObj.CR_fGetDescrCarac("TIPBENEF", F_FFHDR.FF_sTpBenef)
        txeDataPagto.Text = "" & F_FFHDR.FF_dDataPagto

        ' FF_iCadNorRed 1 is the normal record. Any other value is treated as reduced and disables
        ' the ATS date, registry number, several lookup buttons, the multi-contract check and the
        ' salary. The normal branch does not re-enable txSalario.
        If F_FFHDR.FF_iCadNorRed = 1 Then
            stBar_Panel3.Text = "Normal"
            txeDtATS.Enabled = True
            txNroReg.Enabled = True
            cmdPlist(7).Enabled = True
            cmdPlist(2).Enabled = True
            cmdPlist(1).Enabled = True
            cmdPlist(4).Enabled = True
            chkMCtr.Enabled = True
        Else
            stBar_Panel3.Text = "Reduzido"
            txeDtATS.Enabled = False
            txNroReg.Enabled = False
            cmdPlist(7).Enabled = False
            cmdPlist(2).Enabled = False
            cmdPlist(1).Enabled = False
            cmdPlist(4).Enabled = False
            chkMCtr.Enabled = False
            txSalario.Enabled = False
        End If
        'Formata o codigo da ultima situacao com "zero a esquerda" se codigo for numerico ajustado para PI.8
        txUltSituacao.Text = Strings.Right("0" & F_FFHDR.FF_sUltSituacao, 2)
        ' The description lookup uses the padded code. For example "5" becomes "05", "12" stays
        ' "12", an empty value becomes "0" and "123" becomes "23".
        lblSituacao.Caption = oModObj.CR_fGetDescrCarac("SITUACAO", txUltSituacao.Text)

        ' There is no Case Else, so a value outside 0 to 4 leaves the list on entry 0, which was
        ' selected when the list was built.
        Select Case F_FFHDR.FF_iESIndMV
            Case 0
                cbESIndMV.ListIndex = 0
            Case 1
                cbESIndMV.ListIndex = 1
            Case 2
                cbESIndMV.ListIndex = 2
            Case 3
                cbESIndMV.ListIndex = 3
            Case 4
                cbESIndMV.ListIndex = 4
        End Select

        ' Accepts 0 to 3 only. Other values keep the default entry 0.
        Select Case F_FFHDR.FF_iESIndSimples
            Case 0
                cbESIndSimples.ListIndex = 0
            Case 1
                cbESIndSimples.ListIndex = 1
            Case 2
                cbESIndSimples.ListIndex = 2
            Case 3
                cbESIndSimples.ListIndex = 3
        End Select

        txESCodCateg.Text = F_FFHDR.FF_sESCodCateg
        lblESCodCateg.Caption = oModObj.CR_fGetDescrCarac("CATTRAES", txESCodCateg.Text)
        ' Grade 0 is shown empty, so the description lookup then runs with an empty code.
        txESGrauExp.Text = IIf(F_FFHDR.FF_iESGrauExp = 0, "", F_FFHDR.FF_iESGrauExp)
        lblESGrauExp.Caption = oModObj.CR_fGetDescrCarac("TABOCESO", txESGrauExp.Text)

        txCodEmpresaOrig.Text = F_FFHDR.FF_sCodEmpresaOrig
        txNroFilialOrig.Text = IIf(F_FFHDR.FF_iNroFilialOrig <> 0, F_FFHDR.FF_iNroFilialOrig, "")
        txCdLotacOrig.Text = F_FFHDR.FF_sCdLotacOrig
        lblLotacOrig.Caption = oModObj.CR_fGetNomeLotacao(P_EmpLotac, txCdLotacOrig.Text)
        txCdGRPSOrig.Text = F_FFHDR.FF_iCodGpsOrig
        lblCdGrpsOrig.Caption = oModObj.CR_fGetNomeGRPS(txCdGRPSOrig.Text)
        ' The GPS description is looked up first. Then a zero origin code blanks both the text and
        ' the label, so zero reads as "not informed".
        If txCdGRPSOrig.Text = 0 Then
            txCdGRPSOrig.Text = ""
            lblCdGrpsOrig.Caption = ""
        End If

        '$$PI7355 - Preenche o Segmento de Categoria do Trabalhador
        txESCodCategOrig.Text = F_FFHDR.FF_sESCodCategOrig
        ' Origin worker category uses the same CATTRAES description table as the current category.
        lblESCodCategOrig.Caption = oModObj.CR_fGetDescrCarac("CATTRAES", txESCodCategOrig.Text)

        txCdCargoOrig.Text = F_FFHDR.FF_sCodCargoOrig
        ' The origin position name is resolved with the same company code, P_EmpCargo, as the
        ' current position.
        lblCargoOrig.Caption = oModObj.CR_f76GetNomeCargo(P_EmpCargo, F_FFHDR.FF_sCodCargoOrig)
        txNroMatricOrig.Text = F_FFHDR.FF_lNroMatrOrig

        ' Origin indicator follows the same code-to-index rule as cbESIndMV, with the same
        ' fallback to entry 0.
        Select Case F_FFHDR.FF_iESIndMVOrig
            Case 0
                cbESIndMVOrig.ListIndex = 0
            Case 1
                cbESIndMVOrig.ListIndex = 1
            Case 2
                cbESIndMVOrig.ListIndex = 2
            Case 3
                cbESIndMVOrig.ListIndex = 3
            Case 4
                cbESIndMVOrig.ListIndex = 4
        End Select

        Select Case F_FFHDR.FF_iESIndSimplesOrig
            Case 0
                cbESIndSimplesOrig.ListIndex = 0
            Case 1
                cbESIndSimplesOrig.ListIndex = 1
            Case 2
                cbESIndSimplesOrig.ListIndex = 2
            Case 3
                cbESIndSimplesOrig.ListIndex = 3
        End Select

        ' A zero origin grade is blanked the same way as the current grade before its lookup.
        txESGrauExpOrig.Text = IIf(F_FFHDR.FF_iESGrauExpOrig = 0, "", F_FFHDR.FF_iESGrauExpOrig)
        lblESGrauExpOrig.Caption = oModObj.CR_fGetDescrCarac("TABOCESO", txESGrauExpOrig.Text)

        ' The stored flag is assigned straight to the checkbox value.
        chkESremunSuc.Value = F_FFHDR.FF_iESremunSuc
        txeDtInicVigenciaOrig.Text = F_FFHDR.FF_dDtInicVigenciaOrig

    End Sub

    ''' <summary>
    ''' UnloadMode 1 is an unload requested from code. Any other mode, such as closing the window
    ''' from its control box, is cancelled with a message pointing to the form's own exit buttons.
    ''' </summary>
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
        If UnloadMode <> 1 Then
            MsgBox6("Use o botão Sai ou Cancela para sair!", MsgBoxStyle.Information, "Fechamento")
            Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Indice identifies which lookup returned, and Status is True only when a row was chosen.
    ''' Retorno1 carries the code and Retorno2 the description. Indices without a Case, such as 15
    ''' or 21 to 38, change nothing. BDCargaHor is created on every call and released at the end.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        Dim BDCargaHor As New o76CargaHoraria

        Me.Refresh()
        If Status = True Then
            Select Case Indice
                Case 0
                    ' Setting the company code fires txCodEmpresa_Change, which clears the branch
                    ' number, so a new company always needs a new branch.
                    txCodEmpresa.Text = PL1.Retorno1

                ' Changing the position also refreshes F_REM's copy of the code and name, then
                ' reloads the position data.
                Case 1 'Retorno=CODCARGO+DtVigencia+Denominacao
                    txCdCargo.Text = PL1.Retorno1
                    lblCargo.Caption = PL1.Retorno2
                    F_REM.P_crgCodCargo = txCdCargo.Text
                    F_REM.P_crgDenominacao = lblCargo.Caption
                    sBuscaDadosCargo()

                Case 2
                    txCdHor.Text = PL1.Retorno1
                    lblHorar.Caption = PL1.Retorno2
                    ' Hours are overwritten only when the schedule is found. Otherwise the
                    ' previous monthly and daily hours stay.
                    If BDCargaHor.CR_Busca(CR77LibLogin.HSIS.BDConexao, txCdHor.Text) Then
                        txHsFis.Text = BDCargaHor.CR_QHMensal
                        txHsDia.Text = BDCargaHor.CR_QHDiaria
                    End If

                Case 3
                    txTpSal.Text = PL1.Retorno1
                    lblTpSal.Caption = PL1.Retorno2

                Case 4
                    txTpBenef.Text = PL1.Retorno1
                    lblTpBenef.Caption = PL1.Retorno2

                Case 5
                    txCdReceb.Text = PL1.Retorno1
                    lblcdRec.Caption = PL1.Retorno2

                Case 6
                    txCdLotac.Text = PL1.Retorno1
                    lblLotac.Caption = PL1.Retorno2

                Case 7
                    txCdSind.Text = PL1.Retorno1
                    lblSind.Caption = PL1.Retorno2

                Case 8 'PCRE-1816
                    txCdSindProf.Text = PL1.Retorno1
                    lblSindProf.Caption = PL1.Retorno2

                ' Only the code is returned here, with no description label to fill.
                Case 9
                    txNroMltCtr.Text = PL1.Retorno1

                Case 10
                    txCdMObra.Text = PL1.Retorno1
                    lblMaoObra.Caption = PL1.Retorno2

                Case 11
                    txCdGRPS.Text = PL1.Retorno1
                    lblCdGrps.Caption = PL1.Retorno2

                Case 12
                    txNroFilial.Text = PL1.Retorno1

                Case 13
                    txCodTime.Text = PL1.Retorno1
                    lblDenomTime.Caption = PL1.Retorno2

                Case 14
                    txUltSituacao.Text = PL1.Retorno1
                    lblSituacao.Caption = PL1.Retorno2

                Case 16
                    ' This also fires txCodEmpresaOrig_Change, which clears the origin branch
                    ' number.
                    txCodEmpresaOrig.Text = PL1.Retorno1

                Case 17
                    txNroFilialOrig.Text = PL1.Retorno1

                Case 18
                    txCdGRPSOrig.Text = PL1.Retorno1
                    lblCdGrpsOrig.Caption = PL1.Retorno2

                Case 19
                    txCdLotacOrig.Text = PL1.Retorno1
                    lblLotacOrig.Caption = PL1.Retorno2

                Case 20
                    txCdCargoOrig.Text = PL1.Retorno1
                    lblCargoOrig.Caption = PL1.Retorno2

                Case 39      '$$PI7355 - 2018.05.09
                    ' Only the four category and exposure-grade lookups trim the returned values.
                    txESCodCateg.Text = Trim(PL1.Retorno1)
                    lblESCodCateg.Caption = Trim(PL1.Retorno2)

                Case 40    '$$PI7355 - 2018.05.09
                    txESGrauExp.Text = Trim(PL1.Retorno1)
                    lblESGrauExp.Caption = Trim(PL1.Retorno2)

                Case 41   '$$PI7355 - 2018.05.09
                    txESCodCategOrig.Text = Trim(PL1.Retorno1)
                    lblESCodCategOrig.Caption = Trim(PL1.Retorno2)

                Case 42 '$$PI7355 - 2018.05.10
                    txESGrauExpOrig.Text = Trim(PL1.Retorno1)
                    lblESGrauExpOrig.Caption = Trim(PL1.Retorno2)

            End Select
        End If
        ' The mouse pointer is reset whether or not a selection was made.
        BDCargaHor = Nothing
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        ' Picklist errors go to the shared error handler as critical, and the pointer is reset so
        ' the form does not stay in a busy state.
        Call oErr.CR_TrataErros(CodErro, Descricao, vbCritical, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub txCodEmpresa_Change() Handles txCodEmpresa.Change
        ' A branch number belongs to a company, so any company change, typed or picked, clears it.
        txNroFilial.Text = ""
    End Sub

    Private Sub txCodEmpresaOrig_Change() Handles txCodEmpresaOrig.Change
        ' Same rule for the origin company and branch.
        txNroFilialOrig.Text = ""
    End Sub

    ''' <summary>
    ''' Keystroke 46 (period) is turned into 44 (comma), so decimals are always typed with a comma.
    ''' Enter (13) becomes 0 and is discarded instead of inserted.
    ''' </summary>
    Private Sub txHsDia_KeyPress(ByRef KeyAscii As Short) Handles txHsDia.KeyPress
        If KeyAscii = 46 Then
            KeyAscii = 44
        End If

        If KeyAscii = System.Windows.Forms.Keys.Return Then
            KeyAscii = 0
        End If
    End Sub

    ''' <summary>
    ''' Same period-to-comma and Enter suppression as txHsDia, applied to the monthly hours.
    ''' </summary>
    Private Sub txHsFis_KeyPress(ByRef KeyAscii As Short) Handles txHsFis.KeyPress
        If KeyAscii = 46 Then
            KeyAscii = 44
        End If

        If KeyAscii = System.Windows.Forms.Keys.Return Then
            KeyAscii = 0
        End If
    End Sub

    ''' <summary>
    ''' Same key rules as the hours fields, so salary decimals are always typed with a comma.
    ''' </summary>
    Private Sub txSalario_KeyPress(ByRef KeyAscii As Short) Handles txSalario.KeyPress

        If KeyAscii = 46 Then
            KeyAscii = 44
        End If

        If KeyAscii = System.Windows.Forms.Keys.Return Then
            KeyAscii = 0
        End If

    End Sub

    ''' <summary>
    ''' Numeric text is reformatted with digit grouping and exactly two decimals, so 1234 gains a
    ''' group separator and two decimal places. Non-numeric text is left unchanged.
    ''' </summary>
    Private Sub txSalario_LostFocus() Handles txSalario.LostFocus
        If IsNumeric6(txSalario.Text) Then
            txSalario.Text = Format6(txSalario.Text, "#,##0.00")
        End If
    End Sub
End Class
