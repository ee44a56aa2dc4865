Option Strict Off
Option Explicit On

Imports ADODB
Imports CRFolha80
Imports CRCalcLiqFerias80
Imports CRPDR80
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6ArrayMethods
Imports VBLibrary.VB6VariantMethods
Imports VB = Microsoft.VisualBasic

Partial Friend Class f76SelRescisaoEditaNewDP
	Inherits VBLibrary.VB6Form
    '80 DP Foi separado o menu de seleção do menu de manutenção da rescisão
    '-----------------------------------------------------------------------
    '--- Tela de seleção do Menu de manutenção da rescisão 
    '-----------------------------------------------------------------------

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        '------------------------------------------------------------------------------
        '   ID: 81 DP Exibe o próximo passo para obter o resultado rescisório
        '   Tabelas: Nenhuma
        '   Entrada:
        '   Saída:
        '   Observações:
        '   Alterações:
        '------------------------------------------------------------------------------
        On Error GoTo Trata_Erro
        Dim oError As String
        Dim reg As ADODB.Recordset

        Dim inti As Short 'Contador
        Dim lTA As Integer
        Dim iRet As Integer
        Dim lTPessoas() As Object

        Select Case Button.Key
            Case "SAI"

                Unload6(Me)
                Exit Sub

            Case "SALVA"
                '--- Os cuidados pra atribuir o novo supervisor são os mesmos    
                '--- da tela fEdicaodados - quando o usuário clica no botão grava
                '--- no passo 1 da tela. (Se houver mais alguma alteração 
                '--- em relação aos cuidados que eles devem ter ao atribuir um
                '--- novo supervisor, modificar também nesta função).
                If (CR77LibLogin.HSIS.CustomID = "CST0004") Then
                    '-- Alterado pois não está atualizando
                    '-- a tabela estrutura_chefia de forma automática. Avisando o usuário caso
                    '-- seja necessário atualizar essa tabela.
                    'Se ja existirem subordinado e estes forem superiores hierarquicamente 
                    iRet = oEstrChefia.VerifSupervisor(DT.lCodPess, CR77LibLogin.HSIS.CodEmpresa)
                    If iRet = 1 Then
                        'Troca supervisor 
                        If lCodPessoaSup = -1 Then
                            If MsgBox6("O colaborador é supervisor! Deseja substituir sua chefia?", vbQuestion + vbYesNo) = vbYes Then
                                'Faz recondução de subordinados 
                                'Pede para escolher o novo supervisor
                                Me.frDados.Enabled = False
                                Me.frNovoSuperv.Visible = True
                                ' Leaving here skips sOperacao(4), so the save waits until a new
                                ' supervisor is picked in frNovoSuperv.
                                Exit Sub
                            End If
                        Else
                            'Troca supervisor automaticamente 
                            '----------------------------------------------------------------------------------------
                            ReDim lTPessoas(0)
                            '--- Buscando todas as pessoas afetadas pela mudança do supervisor
                            '--- para realizar a recondução da estrutura hierárquica.
                            oError = "Select pfuCodPessoa "
                            oError = oError & " FROM PESSOA_FUNC "
                            oError = oError & " WHERE "
                            oError = oError & " pfuCodPessoaSuperv = " & DT.lCodPess
                            reg = CR77LibLogin.HSIS.BDConexao.Execute(oError, , 0)
                            iRet = 0
                            Do While reg.EOF = False
                                ReDim Preserve lTPessoas(iRet)

                                ' Prefixing "0" turns a null code into "0" instead of raising an
                                ' error.
                                lTPessoas(iRet) = 0 & reg.Fields("pfuCodPessoa").Value
                                iRet = iRet + 1
                                reg.MoveNext()
                            Loop
                            reg.Close()
                            '--- Deve-se fazer isto em outra query pq o rds não trabalha com 
                            '--- union e Subselects...
                            oError = "UPDATE "
                            oError = oError & " PESSOA_FUNC "
                            oError = oError & " SET pfuCodPessoaSuperv = " & lCodPessoaSup
                            oError = oError & " WHERE "
                            oError = oError & " pfuCodPessoaSuperv = " & DT.lCodPess
                            CR77LibLogin.HSIS.BDConexao.Execute(oError)
                            ' Every former subordinate gets a history entry for the new supervisor
                            ' and has its reporting structure rebuilt from its own branch and
                            ' location.
                            For inti = 0 To UBound6(lTPessoas, 1)
                                iRet = fGravaHistChefias(lTPessoas(inti), lCodPessoaSup)
                                iRet = fAjustaEstruChefia(lTPessoas(inti), CR77Lib.oModObj.CR_fGetFilialPessoa(lTPessoas(inti)), CR77Lib.oModObj.CR_fGetCodLotPessoa(lTPessoas(inti)))
                            Next
                            CRTBAR1.CR_PermiteSelecao = True
                            Me.frDados.Enabled = True
                            Me.frNovoSuperv.Visible = False
                        End If
                    End If
                End If
                sOperacao(4)

            Case "CANCELA"

                If lfModoEdicao = 1 Then

                    sOperacao(3)
                    Exit Sub

                Else

                    sOperacao(3)
                End If
        End Select

Trata_Fim:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

' Any error shows a message and ends at Trata_Fim, which restores the default mouse pointer.
Trata_Erro:
        CR77Lib.CR_sExibeMsg(Err.Number, "Operação")
        CR77Lib.CR_ReleaseObject(reg)
        Resume Trata_Fim

    End Sub

    Private Sub Form_Activate() Handles Me.Activate
        ' The form is unloaded on activation rather than on load when Descarrega is set.
        If Descarrega Then Unload6(Me)
    End Sub

    Public Sub sMontaGrid(ByRef pObj As VBLibrary.VB6MSFlexGrid)
        '--- Monta grid de controle de licenças
        pObj.Rows = 5
        pObj.Cols = 5

        pObj.ColWidth(0) = 1400
        pObj.ColWidth(1) = 1400
        pObj.ColWidth(2) = 1000
        pObj.ColWidth(3) = 4190
        ' Width 0 hides the fifth column while keeping it in the grid.
        pObj.ColWidth(4) = 0

        pObj.FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        pObj.FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        pObj.FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        pObj.FixedAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        pObj.FixedAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

        ' Row 0 is the header row for the five columns.
        pObj.Row = 0

        pObj.Col = 0
        pObj.Text = "Período Inicial"

        pObj.Col = 1
        pObj.Text = "Período Final"

        pObj.Col = 2
        pObj.Text = "Avos"

        pObj.Col = 3
        pObj.Text = "Status"

        pObj.Col = 4
        pObj.Text = "x"
    End Sub

    Private Function fEnquadraPeriodoLP(ByVal pCodPessoa As Integer, ByVal pCompetLP As Integer) As String
        '------------------------------------------------------------------------------
        '   Referência: Referente ao método CR77Lib.oModObj.fCalculaPeriodoLP, 
        '   so que apenas calcula o inicio do período aquisitivo de LP do colaborador
        '   Tabelas:
        '   Entrada:
        '   Saída:
        '   Observações:
        '   Alterações:
        '------------------------------------------------------------------------------
        On Error GoTo Trata_Erro
        Dim reg As ADODB.Recordset
        Dim oError As String

        Dim iAvos As Short
        Dim iPos As Short

        Dim sInicio As String
        Dim sFim As String
        Dim sInicioPerRef As String

        'Verifica se a pessoa ja possui o período de aquisição deste ano
        oError = "SELECT plpInicPerAquisitivo, plpFimPerAquisitivo, "
        sFim = ""
        sInicio = ""
        'Calcula quantas vezes o colaborador já teve direito a LP
        oHistLP.CodPessoa = pCodPessoa
        sInicioPerRef = oHistLP.fBuscaInicioPerAqsLP & ""
        oError = oError & " plpInicUsofruicao, plpCompetPagamento "
        oError = oError & " FROM PROGRAMACAO_LIC_PREMIO "
        oError = oError & " WHERE plpCodPessoa = " & pCodPessoa
        oError = oError & " AND plpCompetLP = " & pCompetLP
        ' Ascending order makes the first row the earliest acquisition start for this competence.
        oError = oError & " ORDER BY plpInicPerAquisitivo ASC"
        reg = CR77LibLogin.HSIS.BDConexao.Execute(oError, , 0)

        If reg.EOF = False Then
            sInicio = "" & reg.Fields("plpInicPerAquisitivo").Value
        End If

        ' With no period for this competence, the day after the last acquisition end is used. For
        ' example, an end of 31/12 gives 01/01.
        If sInicio = "" Then
            'Caso não seja encontrado período de aquisição, busca o último período de aquisição de LP que já teve(AVOS)
            oError = "SELECT plpFimPerAquisitivo "
            oError = oError & " FROM PROGRAMACAO_LIC_PREMIO "
            oError = oError & " WHERE plpCodPessoa = " & pCodPessoa
            oError = oError & " ORDER BY plpFimPerAquisitivo DESC"
            reg = CR77LibLogin.HSIS.BDConexao.Execute(oError, , 0)
            sInicio = ""
            If reg.EOF = False Then
                'Início do período seguinte ao último período de aquisição
                sInicio = "" & DateAdd6("d", 1, CDate6(reg.Fields("plpFimPerAquisitivo").Value))
            End If
            If sInicio = "" Then sInicio = sInicioPerRef
        End If
        ' Whole years between the period start and the reference start, minus one when the start
        ' month is later. For example, June 2015 to March 2020 gives 4.
        iAvos = Year(CDate6(sInicioPerRef)) - Year(CDate6(sInicio))
        If Month(CDate6(sInicio)) > Month(CDate6(sInicioPerRef)) Then iAvos = iAvos - 1

        ' Outside edit mode the start moves back to an earlier acquisition period. In edit mode
        ' the result is always the start from fBuscaInicioPerAqsLP, unchanged.
        If lfModoEdicao <> 1 Then
            If iAvos > 0 Then
                'Deve diminuir 1 período, pois deve estar calculando o anterior
                If CDate6(sInicio) < CDate6(sInicioPerRef) Then
                    ' Turns iAvos into a multiple of 5. The backward walk below then moves over
                    ' whole blocks of periods.
                    iAvos = CR77Lib.oModObj.RoundUp((iAvos / 5))
                    iAvos = iAvos * 5
                    oError = "SELECT plpInicPerAquisitivo "
                    oError = oError & " FROM PROGRAMACAO_LIC_PREMIO "
                    oError = oError & " WHERE plpCodPessoa = " & pCodPessoa
                    oError = oError & " AND plpInicPerAquisitivo <= " & CR77Lib.oLib.CR_fFormatData(sInicioPerRef, CR77LibLogin.HSIS.BDClasse)
                    oError = oError & " ORDER BY plpInicPerAquisitivo DESC"
                    reg = CR77LibLogin.HSIS.BDConexao.Execute(oError, , 0)
                    Do While reg.EOF = False
                        ' If the latest row is not the reference start itself, the reference
                        ' already counts as one step, so one fewer row is needed.
                        If iPos = 0 Then
                            If reg.Fields("plpInicPerAquisitivo").Value <> sInicioPerRef Then
                                iAvos = iAvos - 1
                            End If
                        End If

                        ' The start of the row iAvos steps back becomes the result. If rows run
                        ' out first, the reference start is kept.
                        If iPos = iAvos Then
                            sInicioPerRef = "" & reg.Fields("plpInicPerAquisitivo").Value
                            Exit Do
                        Else
                            iPos = iPos + 1
                            reg.MoveNext()
                        End If
                    Loop
                End If
            End If
        End If

        sInicio = sInicioPerRef & ""

        fEnquadraPeriodoLP = sInicio

Trata_Fim:
        Exit Function

Trata_Erro:
        CR77Lib.oErr.CR_TrataErros(Err.Number, VB.ErrorToString(), 0, "sCarregaGrid")
        Resume Trata_Fim
        Resume
    End Function
	
	Private Function fRetornaAfastNaoRemuneradoLP(ByVal pCodPessoa As Integer, ByVal pIniPeriodo As String, ByVal pFimPeriodo As String) As TD_AFA_LP
		'------------------------------------------------------------------------------
		'   Referência: Referente ao método CR33Calc.oCalculaVB.fRetornaAfastNaoRemunerado
		'   Tabelas: HIST_AFASTAMENTO
		'   Entrada: pCodPessoa, pIniPeriodo, pFimPeriodo
		'   Saída:
		'   Observações:
		'   Alterações:
		'------------------------------------------------------------------------------
        On Error GoTo Trata_Erro
        Dim oError As String
        Dim reg As ADODB.Recordset

        Dim DiasAfast As Short
        Dim RetornoAfast As TD_AFA_LP

        RetornoAfast.DataAfastamento = ""
        RetornoAfast.DataRetorno = ""
        RetornoAfast.DiasAfastados = 0

        oError = "SELECT * "
        oError = oError & " FROM HIST_AFASTAMENTO "
        oError = oError & " WHERE hafCodPessoa = " & pCodPessoa
        oError = oError & " AND hafDataInicioAfast >= " & CR77Lib.oLib.CR_fFormatData(pIniPeriodo, CR77LibLogin.HSIS.BDClasse)
        ' Both period limits are inclusive.
        oError = oError & " AND hafDataInicioAfast <= " & CR77Lib.oLib.CR_fFormatData(pFimPeriodo, CR77LibLogin.HSIS.BDClasse)
        oError = oError & " AND hafTipoAfastamento = '05' "
        oError = oError & " ORDER BY hafDataInicioAfast DESC"
        reg = CR77LibLogin.HSIS.BDConexao.Execute(oError, , 0)
        ' Only the most recent type '05' absence starting inside the period counts. Absences that
        ' begin before pIniPeriodo are not matched.
        If Not reg.EOF Then
            ' An absence with no valid return date gives empty dates and 0 days.
            If Not IsDBNull(reg.Fields("hafDataRetorno").Value) Then
                If IsDate6(reg.Fields("hafDataRetorno").Value) Then
                    RetornoAfast.DataAfastamento = "" & reg.Fields("hafDataInicioAfast").Value
                    RetornoAfast.DataRetorno = "" & reg.Fields("hafDataRetorno").Value

                    ' The return day is not counted: leaving on the 1st and returning on the 11th
                    ' gives 10.
                    RetornoAfast.DiasAfastados = DateDiff6("d", CDate6(reg.Fields("hafDataInicioAfast").Value), CDate6(reg.Fields("hafDataRetorno").Value))
                End If
            End If
        End If

        fRetornaAfastNaoRemuneradoLP = RetornoAfast

Trata_Fim:
        Exit Function

Trata_Erro:
        CR77Lib.oErr.CR_TrataErros(Err.Number, VB.ErrorToString(), 0, "fRetornaAfastNaoRemuneradoLP")
        Resume Trata_Fim
        Resume
    End Function
	
	Private Function fBuscaDescricaoStatus(ByVal pStatus As Short) As String
        '------------------------------------------------------------------
        '   Referência: CR33Calc.oCalcVB.fBuscaDescricaoStatus
        '------------------------------------------------------------------
        fBuscaDescricaoStatus = ""
		
		' Codes outside 1 to 7 give an empty description.
		Select Case pStatus
			Case 1
				fBuscaDescricaoStatus = "Apurado"
			Case 2
				fBuscaDescricaoStatus = "Não Apurado"
			Case 3
				fBuscaDescricaoStatus = "Usufruido"
			Case 4
				fBuscaDescricaoStatus = "Perdido"
			Case 5 'O PERIODO AQUISITIVO E USUFRUTO FICAM BLOQUEADOS ATE QUE SEJA REALIZADO TODO O PAGAMENTO DA LP
				fBuscaDescricaoStatus = "Judicial"
            Case 6
                fBuscaDescricaoStatus = "Rescisão"
            Case 7 'Para não desfazer o recurso de não gerar LP para dependente
                fBuscaDescricaoStatus = "Bloqueado"
        End Select
	End Function
End Class
