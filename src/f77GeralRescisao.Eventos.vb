' Event handlers for the rescission documents form. Picklist buttons configure the shared PL1
' control by index, and PL1_Change writes the chosen values back into the fields for that same
' index. Selecting a registration enables individual emission, and the toolbar runs three print
' routines in a fixed order. Form_Load raises the shared I_ProcGeracaoAtivo counter and
' Form_Unload lowers it, so the two must stay paired.
Option Explicit On

Imports CRSql80.CR77Lib
Imports CRPLst80
Imports VB = Microsoft.VisualBasic

Partial Friend Class f77GeralRescisao
	Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Created in Form_Load and given the shared connection and database type there.
    ''' </summary>
    Dim oSegDes As oSeguroDesemp
    Dim dseti As ADODB.Recordset
    ''' <summary>
    ''' Person code from the registration selector, or -1 after a failed selection.
    ''' </summary>
    Dim lCodPessoa As Integer
    Dim iNroFilial As Short
	''' <summary>
	''' Group code picked through picklist index 3 or 4; Val turns a non-numeric return into 0, and
	''' whichever picklist was used last wins.
	''' </summary>
	Dim wgCodGrupo As Short

	
	'VARIAVEIS USADAS NO RELATORIO
	
	
	
	
	Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	Public opTpRel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opGrupo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opTermResc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public ChkSelCmp As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
	Public OpEstilo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

	''' <summary>
	''' The button index chooses the picklist setup and is copied to PL1.Indice so PL1_Change knows
	''' which fields to fill. The hourglass set here is restored only in PL1_Change or
	''' PL1_TrapError. Indexes with no Case (5 to 8) still activate with only the connection and
	''' index set.
	''' </summary>
	Private Sub cmdPLst_Click(ByRef Index As Short) 'public VBLibrary.VB6ControlArray.VB6CommandButton
		Dim sSql As String
		sSql = ""
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		PL1.DBClasse = HSIS.BDClasse
        With PL1
            SetaConexao(.DBConexao)
        End With
		PL1.Indice = Index
		Select Case Index
			Case 0
				PL1.Tipo = CRPLst80.crEnumTipoPickList.crEnumTipoPL_Lotacao
				PL1.Titulo = "Lotação"
				PL1.CodEmpresa = HSIS.CodEmpresa
				PL1.NroFilial = iNroFilial
                PL1.Restricao = oModObj.CR_TipoRestricao()
				PL1.UserGrupo = HSIS.UsrNivel
				PL1.UserID = HSIS.UsrNome
			Case 1
				PL1.Tipo = CRPLst80.crEnumTipoPickList.crEnumTipoPL_FormDefault
				PL1.Titulo = "Identificação de Seleção"
				PL1.TituloCol2 = "Cód. Empresa"
				PL1.Campo1 = "DISTINCT rscIdSelecao"
				PL1.Campo2 = "mteCodEmpresa"
				sSql = "SELECAO_RESCISAO, MATRICULA_EXTERNA "
				' Single quotes are doubled so the code stays inside the SQL literal, e.g. O'B
				' becomes O''B.
				sSql = sSql & " WHERE mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
				sSql = sSql & " AND mteCandidato=0"
				sSql = sSql & " AND mteCodPessoa=rscCodPessoa"
				' The competence value is concatenated without quotes, as a number.
				sSql = sSql & " AND rscCompetRescisao=" & PC_lCompetOrig
				PL1.Sql = sSql
				PL1.SqlOrdCod = "ORDER BY rscIdSelecao ASC"
			Case 2
				PL1.Tipo = CRPLst80.crEnumTipoPickList.crEnumTipoPL_FormDefault
				PL1.Titulo = "Termos de Rescisão"
				PL1.Campo1 = "rldCodDetal"
				PL1.Campo2 = "rldDenominacao"
				PL1.Sql = "RELDOC_DETAL WHERE rldCodIdent='TERMRESC'"
				PL1.SqlOrdCod = "ORDER BY rldCodDetal ASC"
				PL1.SqlOrdAlfa = "ORDER BY rldDenominacao ASC"
			Case 3
				PL1.Tipo = CRPLst80.crEnumTipoPickList.crEnumTipoPL_FormDefault
				PL1.Titulo = "Grupos de Rubricas"
				PL1.Campo1 = "grpCodGrupo"
				PL1.Campo2 = "grpDenominacao"
				PL1.Sql = "GRUPO WHERE grpCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"
				PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"
			' Same query as case 3; only the fields PL1_Change fills afterwards differ.
			Case 4
				PL1.Tipo = CRPLst80.crEnumTipoPickList.crEnumTipoPL_FormDefault
				PL1.Titulo = "Grupos de Rubricas"
				PL1.Campo1 = "grpCodGrupo"
				PL1.Campo2 = "grpDenominacao"
				PL1.Sql = "GRUPO WHERE grpCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"
				PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"

			Case 9
				PL1.Tipo = CRPLst80.crEnumTipoPickList.crEnumTipoPL_FormDefault
				PL1.Titulo = "Grps"
				PL1.Campo1 = "grpCodGRPS"
				PL1.Campo2 = "grpDenominacao"
                ' Lists only GRPS entries whose grpHabilitado is 0 or null.
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
				PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
				PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
		End Select
		PL1.Ativa()
	End Sub
	
	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Call oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
	End Sub
	
	
	''' <summary>
	''' DoEvents lets pending window messages run before the option buttons change.
	''' </summary>
	Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
		VBLibrary.VB6Methods.DoEvents6()
        If Status = True Then
            lCodPessoa = CRMATR1.CR_oCodPessoa
            optOpc(2).Enabled = True
            optOpc(2).Value = True
        Else
            lCodPessoa = -1
            optOpc(2).Enabled = False
            If optOpc(2).Value = True Then
                optOpc(0).Value = True
            End If
            SSTab1.Tab = 0
        End If
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		' An error in any print routine jumps to L1, so the routines after it in the sequence do
		' not run.
		On Error GoTo L1
		
		Select Case Button.Key
			Case "SAI"
				VBLibrary.VB6Methods.Unload6(Me)
			Case "IMPRIME"
                sImprime2()
                sImprime()
                sImprime3()
		End Select
		
        Exit Sub

L1:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
    End Sub

	Private Sub Form_Activate() Handles Me.Activate
		' Without a payroll type the form shows message 131 and closes itself.
		If VBLibrary.VB6Methods.Len6(PC_sTpFolha) = 0 Then
			Call oErr.CR_Msg(131, vbCritical, "Documentos Rescisórios")
			VBLibrary.VB6Methods.Unload6(Me)
		End If
		
	End Sub
	
	
	Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)
        Dim i_InStr As Short
        Dim i_FimStr As Short
        Dim s_VerStr As String
        Dim i_Versao As Short

        s_VerStr = ""
        Me.Icon = CRSql80.FMDI.Icon
        Me.Top = 20
        Me.Left = 50

        s_VerStr = oModObj.CR_f76GetDBVersao()
        ' Takes the number between "SP" and the next ")": for "x SP23)" InStr gives 3, Mid starts
        ' at 5 with length 7-5=2, so Val gives 23. Without "SP" the version stays 0.
        i_InStr = InStr(s_VerStr, "SP")
        If i_InStr > 0 Then
            i_FimStr = InStr(i_InStr, s_VerStr, ")")
            i_Versao = Val(Mid(s_VerStr, i_InStr + 2, i_FimStr - (i_InStr + 2)))
        End If

        ' Balanced by the decrement in Form_Unload.
        I_ProcGeracaoAtivo += 1

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")
        Me.lblGPS.Caption = ""
        oSegDes = New oSeguroDesemp
        With oSegDes
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With
        With oTRH
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With

        With oTRD
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With


        With oEstCUs
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call oModObj.CR_sCarregaFiliais(Me.cbFilial, 2)
        Me.txeDataInicio.Text = PC_dDtIniVig
        Me.txeDataFinal.Text = PC_dDtFimVig
        'SELEÇÃO DA OPÇÃO DOS COMPONENTES APRESENTADOS
        Me.ChkSelCmp(0).Value = 1
        Me.ChkSelCmp(1).Value = 1
        Me.ChkSelCmp(2).Value = 0
        Me.ChkSelCmp(3).Value = 0
        Me.ChkSelCmp(4).Value = 1
        ' This custom ID inverts the default component checkboxes 0 to 4.
        If HSIS.CustomID = "CST0001" Then
            Me.ChkSelCmp(0).Value = 0
            Me.ChkSelCmp(1).Value = 0
            Me.ChkSelCmp(2).Value = 1
            Me.ChkSelCmp(3).Value = 1
            Me.ChkSelCmp(4).Value = 0
        End If
        Me.OpEstilo(2).Value = True

        Me.lblLotacao.Caption = ""
        ' Version below 20, including the 0 left when no "SP" is found, hides style 4 and shrinks
        ' the frame to fit.
        If i_Versao < 20 Then
            OpEstilo(4).Visible = False
            Me.frRelatorio.Height = 1470
        End If
        With MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crCadFunci
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crPes_Fisica
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crUltSit_Ativo
            .PermiteSelecao = True
            .TituloQuadro = "Emissão Individual"
        End With
        ' If the registration selector cannot start, the form closes.
        If CR_fStartMATRIC(CRMATR1) = False Then
            VBLibrary.VB6Methods.Unload6(Me)
        End If

    End Sub

	Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
		' Errors are ignored so the counter is still decremented.
		On Error Resume Next
		dseti = Nothing
		I_ProcGeracaoAtivo -= 1
	End Sub
	
	''' <summary>
	''' Style 0 hides components 0 to 3 and 5; style 3 hides and also unchecks 3 and 5 so hidden
	''' boxes carry no value; any other style shows them. Checkbox 4 is never touched here.
	''' </summary>
	Private Sub OpEstilo_Click(ByRef Index As Short)
		If OpEstilo(0).Value = True Then
			Me.ChkSelCmp(0).Visible = False
			Me.ChkSelCmp(1).Visible = False
			Me.ChkSelCmp(2).Visible = False
			Me.ChkSelCmp(3).Visible = False
			Me.ChkSelCmp(5).Visible = False
		Else
            Me.ChkSelCmp(0).Visible = True
            Me.ChkSelCmp(1).Visible = True
            Me.ChkSelCmp(2).Visible = True
            If OpEstilo(3).Value = True Then
                Me.ChkSelCmp(3).Visible = False
                Me.ChkSelCmp(3).Value = 0
                Me.ChkSelCmp(5).Visible = False
                Me.ChkSelCmp(5).Value = 0
            Else
                Me.ChkSelCmp(3).Visible = True
                Me.ChkSelCmp(5).Visible = True
            End If
        End If
    End Sub

	Private Sub opTermResc_Click(ByRef Index As Short) 'public VBLibrary.VB6ControlArray.VB6OptionButton
		' Option 0 disables the term picklist and clears the chosen term name.
		If opTermResc(0).Value = True Then
			Me.cmdPLst(2).Enabled = False
			Me.txNmRel.Text = ""
		Else
			Me.cmdPLst(2).Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Every click first clears the lotação and disables both picklist buttons, then re-enables by
	''' option: 1 gives the lotação picklist, 2 the months field, 3 the term picklist. Option 2 is
	''' tested by Index, option 1 by Value.
	''' </summary>
	Private Sub optOpc_Click(ByRef Index As Short) 'public VBLibrary.VB6ControlArray.VB6OptionButton
		
		' Clearing first means a lotação picked under option 1 never survives a switch to another
		' option.
		cmdPLst(0).Enabled = False
		cmdPLst(2).Enabled = False
		txLotac.Text = ""
		lblLotacao.Caption = ""
		
		If optOpc(1).Value = True Then cmdPLst(0).Enabled = True
		If Index = 2 Then
			txQtdeMesUlt36.Enabled = True
			cmdPLst(2).Enabled = False
		Else
			txQtdeMesUlt36.Text = ""
			txQtdeMesUlt36.Enabled = False
			If Index = 3 Then cmdPLst(2).Enabled = True
		End If
	End Sub
	
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		' Indice is the value cmdPLst_Click stored in PL1.Indice; Status is not checked, so the
		' returned values are written whatever it holds.
		Select Case Indice
			Case 0
				txLotac.Text = PL1.Retorno1
				lblLotacao.Caption = PL1.Retorno2
			Case 1
				txIdProc.Text = PL1.Retorno1
			Case 2
				semdCodRelat = PL1.Retorno1
				txNmRel.Text = PL1.Retorno2

            Case 3
                wgCodGrupo = Val(PL1.Retorno1)
                txDenomGrupo2.Text = PL1.Retorno2
                ' Choosing a group also switches the matching option to the group choice; case 3
                ' uses opTpRel, case 4 opGrupo.
                opTpRel(1).Value = True

            Case 4
                wgCodGrupo = Val(PL1.Retorno1)
                txDenomGrupo.Text = PL1.Retorno2
                opGrupo(1).Value = True

            Case 9
                txCodGRPS.Text = PL1.Retorno1
                Me.lblGPS.Caption = PL1.Retorno2
                ' Picking a GRPS also ticks the specific-GPS checkbox.
                Me.chkGpsEsp.Value = 1
        End Select
        ' Restores the cursor set to hourglass in cmdPLst_Click.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        Call oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub txeDataFinal_GotFocus() Handles txeDataFinal.GotFocus
        With Me.txeDataFinal
            ' The date mask is applied only once the field gets focus.
            .Mask = "##/##/####"
        End With
    End Sub
    ''' <summary>
    ''' Reads every BANCO_AGENCIA row in order, counting them in iErro, and then closes the
    ''' recordset; the count is not returned.
    ''' </summary>
    Private Sub sOcupaTempo()
        Dim rs As ADODB.Recordset
        Dim Sql As String
        Dim iErro As Short

        On Error GoTo L1

        Sql = "SELECT * FROM BANCO_AGENCIA"
        Sql = Sql & " ORDER BY bcoCodBancoAgencia"

        rs = HSIS.BDConexao.Execute(Sql, , 0)

        Do While Not rs.EOF
            iErro = iErro + 1
            rs.MoveNext()
        Loop

L0:
        ' Guards the close for when the query itself failed and rs was never set.
        If Not rs Is Nothing Then
            rs.Close()
        End If
        rs = Nothing
        Exit Sub

L1:
        ' iErro is reused for the handler's return: 5 resumes at the next statement, any other
        ' value goes to cleanup at L0.
        iErro = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Rotina de Varredura")
        If iErro = 5 Then
            Resume Next
        End If
        Resume L0

    End Sub
End Class
