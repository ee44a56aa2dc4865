' Drives a screen that gathers a payroll type, competence and validity dates, lets the user pick a
' registration number, and then opens the occurrence form for that person. Form_Load clears the
' fields, stores the privilege string and starts the registration selector. Each time the form is
' activated, Form_Activate refills the fields and the shared F_REM state from the PC_ values. The
' Change handlers keep F_REM's dates and payroll type in step with the text boxes as the user
' types. A successful answer from CRMATR1 copies the chosen person into shared variables and calls
' sChamaOcorrencias, which validates the inputs before showing f76FichaFinancOcorrencia.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary.Utils.General

Imports VBLibrary
Imports VBLibrary.VBApi
Imports VBLibrary.Compatibility.LegacyFunctions
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods


Friend Class f76FichaFinanceira
	Inherits VBLibrary.VB6Form

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		Me.ObjectIsInitializing = False
	End Sub

	''' <summary>
	''' Checks run in order: payroll type, start date, end date, then the order of the dates. The
	''' first failure shows its message, moves focus where one is set, and stops without opening the
	''' next form.
	''' </summary>
	Private Sub sChamaOcorrencias()
		Dim C_tmp As Short
		Dim E_tmp As Short
		Dim D_tmp As String
		If txeTpFol.Text = "" Then
			E_tmp = 42
			C_tmp = 16
			D_tmp = "Crítica"
			
			CR77Lib.oErr.CR_Msg(E_tmp, C_tmp, D_tmp)
			Exit Sub
		End If
		If Not IsDate6(txeDtIniVig.FormattedText) Then
			E_tmp = 22
			C_tmp = 16
			D_tmp = "Crítica"
			
			CR77Lib.oErr.CR_Msg(E_tmp, C_tmp, D_tmp)
			
			txeDtIniVig.SetFocus()
			Exit Sub
		Else
			F_REM.F_dDtIniVig = txeDtIniVig.FormattedText
		End If
		
		' The variables are swapped here, but the call still passes 22, 16, "Crítica", the same
		' message as the start-date check.
		If Not IsDate6(txeDtFimVig.FormattedText) Then
			C_tmp = 22
			E_tmp = 16
			D_tmp = "Crítica"
			
			CR77Lib.oErr.CR_Msg(C_tmp, E_tmp, D_tmp)
			
			txeDtFimVig.SetFocus()
			Exit Sub
		Else
			F_REM.F_dDtFimVig = txeDtFimVig.FormattedText
		End If
		
		' DateDiff in days is negative only when the end comes before the start. For example, a
		' start of 10/03 and an end of 05/03 give -5 and message 238, while equal dates give 0 and
		' pass.
		If DateDiff6("d", F_REM.F_dDtIniVig, F_REM.F_dDtFimVig) < 0 Then
			E_tmp = 238
			C_tmp = 16
			D_tmp = "Intervalo de Datas"
			
			CR77Lib.oErr.CR_Msg(E_tmp, C_tmp, D_tmp)
			
			txeDtIniVig.SetFocus()
			Exit Sub
		End If
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		' Competence is read again from the text box, so an edit made after Form_Activate
		' overrides PC_lCompetencia.
		F_REM.F_lCompetencia = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet))
		
		' The privilege string was captured once in Form_Load.
		F_REM.F_ffnUsrPriv = lsUsrPrivInd
		
		f76FichaFinancOcorrencia.Show(0, Nothing)
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub

	Private lsUsrPrivInd As String = ""
	' =====================================================================
	' EVENTOS
	' =====================================================================
	Private Sub cmdPlist_Click() Handles cmdPList.Click
        ' The payroll selection form opens only while the first payroll menu option on the main
        ' window is enabled.
        If MDILantalia.mnuPagOpc(0).Enabled Then
            Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
            f76SelFolhaCadastro.Show(0, Nothing)
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        End If

    End Sub
	' =====================================================================
	' MATRICULA
	'
	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
		Dim iResp As Short
		iResp = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
	End Sub
	'
	Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        Dim iTpFol As String
        iTpFol = ""
        ' Pending window messages are processed before the selector's output properties are read.
        DoEvents6()
        If Status Then
            With CRMATR1
                F_REM.F_finCodPessoa = .CR_oCodPessoa

                I_lNroMatricula = .CR_oMatricula

                I_sNomePessoa = .CR_oNomePessoa

                FF_iNroFilial = .CR_oNroFilial

                FF_sCdAgrMatr = .CR_oCodAgrupMatr

                FF_iCadNorRed = .CR_oTpPessoaCadastro

                PC_sTipoPessoa = .CR_oTpPessoaCodigo

                FF_sTpPessoa = .CR_oTpPessoaCodigo
            End With

            Call sChamaOcorrencias()

            ' After a person is chosen, the selector's default person-type filter becomes "*". On
            ' a failed answer it is rebuilt from the approved payroll types, so a returned list
            ' "AB" would become "AB*".
            CRMATR1.CR_iTpPessoaDefault = "*"
        Else
            ' -1 marks that no person is selected, the same value Form_Load sets.
            F_REM.F_finCodPessoa = (-1)
            I_sNomePessoa = ""
            iTpFol = F_REM.F_fBuscaListaTpPessFol(PC_sTpFolApr)
            CRMATR1.CR_iTpPessoaDefault = iTpFol & "*"
        End If
    End Sub
	'
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		If Button.Key = "SAI" Then
			Unload6(Me)
		End If
	End Sub
	' ======================================================================
	Private Sub Form_Activate() Handles MyBase.Activate
        Me.Icon = CR77LibView.FMDI.Icon
        CRTBAR1.CR_SetBarra("00")
        ' Without a payroll type in PC_sTpFolha, the form shows message 131, and none of the
        ' fields or F_REM values below are filled.
        If Len6(PC_sTpFolha) = 0 Then
            CR77Lib.oErr.CR_Msg(131, 16, "Ficha Financeira")
            Exit Sub
        End If
        F_REM.F_lCompetencia = PC_lCompetencia
        txeCompet.Text = F_REM.F_lCompetencia
        txeTpFol.Text = PC_sTpFolha
        F_Main.oREMObj.REM_CodEmpTabela = P_EmpRubrica
        txNomeFolha.Text = F_Main.oREMObj.REM_fGetNomeTpFolha(PC_sTpFolha)
        F_REM.F_sTpFolApr = PC_sTpFolApr
        txeDtIniVig.Text = PC_dDtIniVig
        txeDtFimVig.Text = PC_dDtFimVig
        F_REM.F_iFolhaComplem = PC_iFolhaComplem
        F_REM.F_sTpFolha = PC_sTpFolha
        F_REM.F_dDtIniVig = PC_dDtIniVig
        F_REM.F_dDtFimVig = PC_dDtFimVig
        F_REM.F_dDtPagto = PC_dDtPagto
        F_REM.FF_sTpFolApr = PC_sTpFolApr
    End Sub

	Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)

        Me.Top = 45
        Me.Left = 45

        CRTBAR1.CR_SetBarra("00002")

        lsUsrPrivInd = F_REM.F_Priv.FichaFin

        txeCompet.Text = CStr(PC_lCompetencia)
        txeDtIniVig.Text = ""
        txeDtFimVig.Text = ""
        txeTpFol.Text = ""
        txNomeFolha.Text = ""
        F_REM.F_finCodPessoa = -1
        With MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crCadNormal
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crTodasPessoas
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crTodas
            .PermiteSelecao = True
            .TituloQuadro = ""
        End With
        ' If the registration selector cannot start, the form unloads itself.
        If Not CR_fStartMATRIC(CRMATR1) Then Unload6(Me)
    End Sub

	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
	End Sub

	Private Sub txeCompet_Change() Handles txeCompet.Change
        ' The selector's blocked flag is set while competence is blank and cleared as soon as any
        ' value is present.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet) = "" Then
            CRMATR1.CR_iBloqueado = True
        Else
            CRMATR1.CR_iBloqueado = False
        End If
    End Sub

	Private Sub txeDtFimVig_Change() Handles txeDtFimVig.Change
        ' An invalid or partial date clears F_REM's end date to an empty string rather than
        ' keeping the last valid value.
        If IsDate6(txeDtFimVig.FormattedText) Then
            F_REM.F_dDtFimVig = txeDtFimVig.FormattedText
        Else
            F_REM.F_dDtFimVig = ""
        End If
    End Sub

	Private Sub txeDtIniVig_Change() Handles txeDtIniVig.Change
        ' The start date follows the same rule, so F_REM holds either a valid date or an empty
        ' string.
        If IsDate6(txeDtIniVig.FormattedText) Then
            F_REM.F_dDtIniVig = txeDtIniVig.FormattedText
        Else
            F_REM.F_dDtIniVig = ""
        End If
    End Sub

	Private Sub txeTpFol_Change() Handles txeTpFol.Change
        F_REM.F_sTpFolha = txeTpFol.Text
    End Sub

End Class
