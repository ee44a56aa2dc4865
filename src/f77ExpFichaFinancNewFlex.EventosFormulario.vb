' Event handlers for a form that gathers filters and a list of chosen fields, and lets the user
' save, reload and delete named predefined queries. Form_Load fills every filter list, wires the
' picklist, the matrícula selector and the report manager, and raises the shared counter
' I_ProcGeracaoAtivo, which Form_Unload lowers again. Picklist PL1 serves two lookups: rubric
' groups (Indice 0) and saved queries (Indice 2). Loading a saved query first resets all filters,
' then reloads fields and options. A company change only sets iSelEmpresa, and the branch, cargo
' and lotação lists are rebuilt on the next tab click. The save-query frame, driven by CRTBAR2,
' writes through o76InformacaoAlvo: saving deletes the code's clauses and then calls
' sGravaConsulta.
Partial Class f77ExpFichaFinancNewFlex
Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' lCodPessoa holds -1 when no individual is selected; CRMATR1_Resposta and
    ''' cmdInicializaFiltros_Click keep that sentinel. vrCodGrupo receives the group code chosen in
    ''' the picklist at Indice 0. vtMes(12) has 13 slots, 0 to 12.
    ''' </summary>
    Dim vrCodGrupo As Short, Sql As String = "", vtMes(12) As String, NomeFilial As String = "", CodLotacao As String = "", NomeLotacao As String = "", NomeFunc As String = "", lCodPessoa%
    Dim Empresa As String = "", EmpSel As String = ""
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

<System.Diagnostics.DebuggerNonUserCode()>
Public Sub New()
    MyBase.New()
    InitializeComponents()
End Sub

''' <summary>
''' Copies each character of str into a new SecureString in order, so an empty string gives an empty
''' SecureString; a Nothing argument fails at ToCharArray.
''' </summary>
Private Function ConvertToSecureString(ByVal str As String) As System.Security.SecureString
    Dim secure As New System.Security.SecureString()
    For Each c As Char In str.ToCharArray()
        secure.AppendChar(c)
    Next
    Return secure
End Function

''' <summary>
''' Clears every filter through each "unmark all" handler, resets the matrícula selector and
''' lCodPessoa to -1, reselects the first company, clears the loaded query's code and name, and then
''' empties the chosen-fields list.
''' </summary>
Private Sub cmdInicializaFiltros_Click() Handles cmdInicializaFiltros.Click
Dim lQtdeCampos As Short, i As Short

    Call cmdDesmEmpTodos_Click
    Call CmdDesmSit_Click
    Call cmdDesMO_Click
    Call cmdDesmFilTodos_Click
    Call cmdDesmCrgTodos_Click
    Call cmdDesmLotacTodos_Click
    Call cmdDesmTpPess_Click
    Call cmdDesTodos_Click
    Call cmdDesmTimeTodos_Click
    Call cmdDesmCodRecebTodos_Click
    CRMATR1.CR_Reset()
    lCodPessoa = -1
    ' Requires at least one company in lstEmpresa; Form_Load fills it before any reset can run.
    lstEmpresa.Selected(0) = True
    
    TxCodConsulta.Text = ""
    TxNomeConsulta.Text = ""
  
    'retira todos os campos da consulta
    Do While True
        lQtdeCampos = lstCampos(1).ListCount - 1
        For i = 0 To lQtdeCampos
            lstCampos(1).Selected(i) = True
            Call cmdAdicionaOuRemove_Click(1)
            Continue Do
        Next
    Exit Do
    Loop
End Sub

''' <summary>
''' Sets PL1's title, code and name columns, source and orderings for the given Index, then opens
''' it; the choice comes back in PL1_Change with the same Indice. The hourglass set here is cleared
''' there or in PL1_TrapError. Any other Index keeps the previous call's settings.
''' </summary>
Private Sub cmdPLst_Click(ByRef Index As Short)

    MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
    
    With PL1
        .Tipo = 0
        .Indice = Index
        Select Case Index
             Case 0
                 .Titulo = "Grupos de Rubricas"
                 .Campo1 = "grpCodGrupo"
                 .Campo2 = "grpDenominacao"
                 .Sql = "GRUPO"
                 .SqlOrdCod = "ORDER BY grpCodGrupo ASC"
                 .SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
             Case 2
                 .Titulo = "Consultas Predefinidas"
                 .Campo1 = "griCodInfAlvo"
                 .Campo2 = "griDenominacao"
                 ' Type 50 matches the TipoBanco given to o76InformacaoAlvo in Form_Load, so the
                 ' picklist lists only queries saved by this form.
                 .Sql = "GRL_INFOR_ALVO_N where griTipoBanco = " & CStr(50)
                 .SqlOrdCod = " ORDER BY griCodInfAlvo"
                 .SqlOrdAlfa = " ORDER BY griDenominacao"

        End Select
    
        Call .Ativa()

    End With
End Sub

''' <summary>
''' Shows the save-query frame in front at a fixed spot and copies in the loaded query's code and
''' name. The name stays locked until INCLUI, and the grid is refilled. iInclusao is set to eNao so
''' a later save is not treated as an insert.
''' </summary>
Private Sub cmdSalvaCons_Click() Handles cmdSalvaCons.Click

    FrameSalvaCons.Top = 204
    FrameSalvaCons.Left = 48
    FrameSalvaCons.Visible = True
    FrameSalvaCons.ZOrder(0)
    CRTBAR2.CR_SetBarra("1022200")
    
    TxCodigo.Text = TxCodConsulta.Text
    TxNome.Text = TxNomeConsulta.Text
    TxNome.Enabled = False
    Call sMontaGrid
    ' The second toolbar pattern is used only when a query code is already loaded, as in
    ' Grid_Click.
    If Trim(TxCodigo.Text) <> "" Then
        CRTBAR2.CR_SetBarra("2011100")
    End If
    iInclusao = eNao

End Sub

Private Sub cmdSelCodRecebTodos_Click() Handles cmdSelCodRecebTodos.Click
Dim i As Short
    
    ' The list is hidden while items are selected one by one and shown again afterwards; the same
    ' pattern is used for cargo, company, branch, lotação and time. Situation, mão de obra, folha
    ' type and person type lists are selected without hiding.
    lstCodReceb.Visible = False
    For i = 0 To lstCodReceb.ListCount - 1
        lstCodReceb.Selected(i) = True
    Next i
    lstCodReceb.Visible = True
    
End Sub

Private Sub cmdSelCrgTodos_Click() Handles cmdSelCrgTodos.Click
Dim i As Short
    
    lstCargo.Visible = False
    For i = 0 To lstCargo.ListCount - 1
        lstCargo.Selected(i) = True
    Next i
    lstCargo.Visible = True
    
End Sub

Private Sub cmdSelEmpTodos_Click() Handles cmdSelEmpTodos.Click
Dim i As Short
    
   lstEmpresa.Visible = False
    For i = 0 To lstEmpresa.ListCount - 1
        lstEmpresa.Selected(i) = True
    Next i
    lstEmpresa.Visible = True
    
End Sub

Private Sub cmdSelFilTodos_Click() Handles cmdSelFilTodos.Click
Dim i As Short
    
    lstFilial.Visible = False
    For i = 0 To lstFilial.ListCount - 1
        lstFilial.Selected(i) = True
    Next i
    lstFilial.Visible = True
    
End Sub

Private Sub cmdSelLotacTodos_Click() Handles cmdSelLotacTodos.Click
Dim i As Short
    
    lstLotac.Visible = False
    For i = 0 To lstLotac.ListCount - 1
        lstLotac.Selected(i) = True
    Next i
    lstLotac.Visible = True
    
End Sub

Private Sub cmdSelMO_Click() Handles cmdSelMO.Click
Dim i As Short
    
    For i = 0 To LstMO.ListCount - 1
        LstMO.Selected(i) = True
    Next i
    
End Sub

Private Sub CmdSelSit_Click() Handles CmdSelSit.Click
Dim i As Short
    
    For i = 0 To LstSit.ListCount - 1
        LstSit.Selected(i) = True
    Next i
    
End Sub

Private Sub cmdSelTimeTodos_Click() Handles cmdSelTimeTodos.Click
Dim i As Short
    
    lstTime.Visible = False
    For i = 0 To lstTime.ListCount - 1
        lstTime.Selected(i) = True
    Next i
    lstTime.Visible = True
    
End Sub

Private Sub cmdSelTodos_Click() Handles CmdSelTodos.Click
Dim i As Short

    For i = 0 To lstTpFolha.ListCount - 1
        lstTpFolha.Selected(i) = True
    Next i
End Sub

Private Sub cmdSelTpPess_Click() Handles cmdSelTpPess.Click
Dim i As Short

    For i = 0 To lstTpPess.ListCount - 1
        lstTpPess.Selected(i) = True
    Next i
End Sub

''' <summary>
''' Delegates to CR_sExpFFMarcaDesmarcaTodos with False for the field list at Index;
''' cmdTodSel2_Click passes True.
''' </summary>
Private Sub cmdTodDes2_Click(ByRef Index As Short)
    Call CR_sExpFFMarcaDesmarcaTodos(lstCampos(Index), False)
End Sub

Private Sub cmdTodSel2_Click(ByRef Index As Short)
    Call CR_sExpFFMarcaDesmarcaTodos(lstCampos(Index), True)
End Sub

Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
Dim ret As Short
    ' The dialog's return value is discarded, so an error from the selector never changes
    ' lCodPessoa.
    ret = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
End Sub

Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

    ' Pending UI messages are processed before the selector's result is read.
    VBLibrary.VB6Methods.DoEvents6()
    If Status Then
        With CRMATR1
            lCodPessoa = .CR_oCodPessoa
        End With
    Else
        ' A failed or cancelled selection goes back to the -1 "no person" sentinel.
        lCodPessoa = -1
    End If

End Sub

Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
    ' Errors from unloading, or errors left unhandled inside cmdGerar_Click, are skipped silently
    ' here. IMPRIME generates with index 1.
    On Error Resume Next
    Select Case Button.Key
        Case "SAI"
            VBLibrary.VB6Methods.Unload6(Me)
        Case "IMPRIME"
            Call cmdGerar_Click(1)
    End Select
    
End Sub

Private Sub CRTBAR2_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR2.Clicado
Dim eRet As Short

On Error GoTo Trata_erro
    
    Select Case Button.Key
        Case "SAI"
             FrameSalvaCons.Visible = False
             Exit Sub
        Case "INCLUI"
           
             ' Marks an insert, takes the next free code from ConsultaProxIncl and unlocks the
             ' name.
             iInclusao = eSim
             With o76InformacaoAlvo
                TxCodigo.Text = .ConsultaProxIncl()
                TxNome.Enabled = True
                TxNome.SetFocus()
             End With
             CRTBAR2.CR_SetBarra("2021100")
        Case "EXCLUI"
             If Trim(TxCodigo.Text) = "" Then
                  VBLibrary.VB6Methods.MsgBox6("Selecione uma consulta para a exclusão", MsgBoxStyle.Critical, "Crítica")
                  Exit Sub
             End If
          
             ' The deletion runs only when the confirmation returns 6 (Yes); the frame is reset
             ' either way.
             If oErr.CR_Msg(12, 292, "Exclusão") = 6 Then
                 With o76InformacaoAlvo
                     .CodInfAlvo = TxCodigo.Text
                     .Exclui()
                 End With
             End If
             CRTBAR2.CR_ClicaBotao(7) 'Desfez
        Case "EDITA"
        Case "SALVA"
             ' Both code and name are required. The clause delete also runs for a freshly included
             ' code before sGravaConsulta writes.
             If Trim(TxCodigo.Text) = "" Then
                 eRet = oErr.CR_Msg(13, 16, "Crítica")
                 Exit Sub
            End If
            
            If Trim(TxNome.Text) = "" Then
                eRet = oErr.CR_Msg(14, 16, "Crítica")
                TxNome.SetFocus()
                Exit Sub
            End If
            
            With o76InformacaoAlvo
                'É uma consulta a ser alterada, primeiro exclui as cláusulas e depois exclui a consulta.
                .CodInfAlvo = TxCodigo.Text
                .ExcluiClausula()
            End With
            
            Call sGravaConsulta
            CRTBAR2.CR_ClicaBotao(7) 'Desfez
            CRTBAR2.CR_ClicaBotao(1) 'Incluiu
        
        Case "CANCELA"
                        
            ' Cancel clears the insert flag and both fields, locks the name, restores the initial
            ' toolbar and refills the grid.
            iInclusao = eNao
            TxCodigo.Text = ""
            TxNome.Text = ""
            TxNome.Enabled = False
            CRTBAR2.CR_SetBarra("1022200")
            Call sMontaGrid
    End Select
    
' Early Exit Sub paths, such as SAI or failed checks, skip this pointer reset.
Sair:
    Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    
    Exit Sub

Trata_erro:
    ' The dialog names the button key. Choosing 5 resumes after the failing statement inside that
    ' branch; any other choice jumps to Sair.
    eRet = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Sub: CRTBAR2_Clicado - Botão: " & Button.Key, 0)
    If eRet = 5 Then ' 5 = (R)etornar
         Resume Next
    End If
    Resume Sair
    Resume
End Sub

Private Sub Form_Load() Handles MyBase.Load
    Dim sSQL As String
    Dim ret As Boolean

    'seta Help Context
    Call setaHelpContextID(Me)
    
    sSQL = ""

    ' The picklist gets its database class and connection before any lookup can open it.
    Me.Icon = CR77LibView.FMDI.Icon
    Me.Top = 50
    Me.Left = 50

    With PL1
        .DBClasse = HSIS.BDClasse
        SetaConexao(.DBConexao)
    End With
    
    Call CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
    Call CRTBAR1.CR_SetBarra("0000001")
    Call sCarregaSituacao(LstSit)
    Call sCarregaMaoObra(LstMO)
    Call sCarregaCodRecebimento(lstCodReceb)
    Call sListaTpPess
    
    With oModObj
        ' Only folha types linked to the user's profile are loaded.
        Call .CR_sCarregaTpFolPerfil(lstTpFolha, F_REM.F_Opcoes.VincEspFolhaUsr)
    End With
    
    lstEmpresa.Clear()
    ' Companies are loaded for the current user name and level. Branch, lotação and cargo are
    ' listed afterwards because SSTab1_Click rebuilds them when the company changes.
    Call CR_sCarregaEmpresasLstBox(lstEmpresa, HSIS.UsrNome, HSIS.UsrNivel, HSIS.CodEmpresa)
    Call sListaFilial
    Call sListaLotacao
    Call sListaCargo
                
    'Setando os dados para filtrar as matrículas na seleção de matriculas
    With MATRIC
        ' The MATRIC settings must be in place before CR_fStartMATRIC, which starts the selector
        ' used for individual output.
        .Cadastro = 0
        .Pessoa = 0
        .Situacao = 0
        .PermiteSelecao = True
        .TituloQuadro = "Emissão Individual"
    End With
    
    ret = CR_fStartMATRIC(CRMATR1)
    
    Report1 = New CRRelMgr80.CRGerenciadorRelatorios
    Call CR_s77SetRPreviewDim(Report1, "Exportação Ficha Financeira")
       
    ' Every open instance adds one here and removes one in Form_Unload.
    I_ProcGeracaoAtivo = I_ProcGeracaoAtivo + 1
    Call oFAD.CR_fGetOpcaoModulo(6, 13, sSQL)
    ' Any option value except "0" (values 1 and 2) enables time rateio and loads lstTime. "0"
    ' hides tab 8 and the cost-centre and time-break boxes.
    If Trim(sSQL) <> "0" Then
        '0 = Desativado
        '1 = Não informa novos valores
        '2 = É obrigatório entrar com tempo e valor nova situação
        iRateioProjetoAtividade = 1
        Call sCarregaTime(lstTime)
        ' The time-break box is shown only when I_PacRelTime is not 0.
        If I_PacRelTime = 0 Then 'desligado
           chkQuebraEFT.Visible = False
        Else
           chkQuebraEFT.Visible = True
        End If
    Else
        SSTab1.TabVisible(8) = False
        iRateioProjetoAtividade = 0
        chkIncluiCC.Visible = False
        chkQuebraEFT.Visible = False
    End If
    
    ' Carrega os campos
    vEstruturaCampos = CR_fExpFFMontaEstruturaCampos(Me, 0)
    Call sCarregaCampos(lstCampos(0))
    
    ' Used by the save-query frame; TipoBanco 50 ties saved queries to the picklist filter at
    ' Indice 2.
    o76InformacaoAlvo = New o76InformacaoAlvo
    With o76InformacaoAlvo
        SetaConexao(.BD)
        .TpBanco = HSIS.BDClasse
        .TipoBanco = 50
    End With
    ' The checkbox is visible only for CustomID "CST0298"; its value is reset to eNao in both
    ' cases.
    Select Case HSIS.CustomID
        Case "CST0298" 'tag 298 para Customizações
            chkRubrGeral.Value = eNao
            chkRubrGeral.Visible = True
        Case Else
            chkRubrGeral.Value = eNao
            chkRubrGeral.Visible = False
    End Select
    
End Sub

Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    On Error Resume Next
    ' Cancel is never set, so the form always unloads, and errors while decrementing are ignored.
    I_ProcGeracaoAtivo = I_ProcGeracaoAtivo - 1
End Sub

Private Sub Grid_Click() Handles Grid.Click
    
    With Grid
        
        ' The empty test reads column 0 of the current row before Row is moved to RowSel. An empty
        ' code clears both fields and restores the initial toolbar.
        .Col = 0
        If .Text = "" Then
            TxCodigo.Text = ""
            TxNome.Text = ""
            CRTBAR2.CR_SetBarra("1022200")
        Else
            .Row = .RowSel
            TxCodigo.Text = .Text
        
            .Col = 1
            TxNome.Text = .Text
            CRTBAR2.CR_SetBarra("2011100")
        End If
    End With

End Sub

Private Sub lstEmpresa_Click() Handles lstEmpresa.Click
    ' Only flags the change; SSTab1_Click does the rebuild and clears the flag.
    iSelEmpresa = 1
End Sub

Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus
    ' The mask, four digits, a literal slash, then two digits, is applied on focus and not at
    ' design time.
    mskCompet.Mask = "####\/##"
End Sub

Private Sub mskCompetFinal_GotFocus() Handles mskCompetFinal.GotFocus
    mskCompetFinal.Mask = "####\/##"
End Sub

Private Sub OptMod_Click(ByRef Index As Short)

    ' Index 0 turns on alphabetic order, turns off and disables every break box, enables the
    ' "ignore branch/lotação" boxes and tab 10. Any other index reverses these, checks the EFL
    ' break by default and empties the chosen-fields list.
    If Index = 0 Then
        chkAlfa.Enabled = True
        chkAlfa.Value = eSim
        chkQuebraEFL.Value = eNao
        chkQuebraEF.Value = eNao
        chkQuebraE.Value = eNao
        chkQuebraEFG.Value = eNao
        chkQuebraEFT.Value = eNao
        chkQuebraEFL.Value = eNao
        chkQuebraEF.Value = eNao
        chkQuebraE.Value = eNao
        chkQuebraEFL.Enabled = False
        chkQuebraEF.Enabled = False
        chkQuebraE.Enabled = False
        chkQuebraEFG.Enabled = False
        chkQuebraEFT.Enabled = False
        chkDesprezaFilial.Enabled = True
        chkDesprezaLotacao.Enabled = True
        chkIncluiCC.Value = eNao
        chkIncluiCC.Enabled = False
        SSTab1.TabEnabled(10) = True
    Else
        chkAlfa.Value = eNao
        chkAlfa.Enabled = False
        chkDesprezaFilial.Value = eNao
        chkDesprezaFilial.Enabled = False
        chkDesprezaLotacao.Value = eNao
        chkDesprezaLotacao.Enabled = False
        chkQuebraEFL.Value = eSim
        chkQuebraEF.Value = eNao
        chkQuebraE.Value = eNao
        chkQuebraEFG.Value = eNao
        chkQuebraEFT.Value = eNao
        chkQuebraEFL.Enabled = True
        chkQuebraEF.Enabled = True
        chkQuebraE.Enabled = True
        chkQuebraEFG.Enabled = True
        chkQuebraEFT.Enabled = True
        chkIncluiCC.Enabled = True
        lstCampos(1).Clear()
        SSTab1.TabEnabled(10) = False
    End If
    ' Filters are reset after each mode change unless lfLoading is set.
    If Not lfLoading Then
        Call cmdInicializaFiltros_Click
    End If

End Sub

Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
    ' Status False means nothing was chosen, so only the pointer is restored.
    If Not Status Then
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
    End If
    
    Select Case Indice
        Case 0
            vrCodGrupo = PL1.Retorno1
            txDenomGrupo.Text = PL1.Retorno2
        Case 2
            ' The reset must come first because it clears TxCodConsulta and TxNomeConsulta, which
            ' are then filled from the picklist. The fields are reloaded before sMarcaOpcoes
            ' reapplies the saved options. Setting iSelEmpresa to False (0) stops the next tab
            ' click from rebuilding the lists.
            Call cmdInicializaFiltros_Click
            TxCodConsulta.Text = PL1.Retorno1
            TxNomeConsulta.Text = PL1.Retorno2
            Call sCarregaCampos(lstCampos(0))
            Call sMarcaOpcoes
            iSelEmpresa = False
    End Select
    
    MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    
End Sub

Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
    Call oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
    MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
End Sub

Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
    If iSelEmpresa = 1 Then
        ' a empresa selecionada passou a ser outra, as filiais tb têm que mudar.
        Call sListaFilial
        ' Cargo and lotação are rebuilt only when P_EmpCargo or P_EmpLotac is not "000"; branches
        ' are always rebuilt.
        If P_EmpCargo <> "000" Then sListaCargo()
        If P_EmpLotac <> "000" Then sListaLotacao()
        iSelEmpresa = eNao
    End If

End Sub

''' <summary>
''' The outputs are blanked first, so an unknown agency key leaves all three empty. Quotes in the
''' key are doubled before it is placed in the SQL. Prefixing "" turns a Null column into an empty
''' string.
''' </summary>
Private Function fGetBancoNroAgNomAg(ByRef pCodBanco As String, ByRef sCodBanco As String, ByRef sNroAgencia As String, ByRef sNomeAgencia As String) As Boolean

    On Error GoTo Trata_Erro
    Dim rRst As ADODB.Recordset
    Dim sSQL As String
    Dim i As Short

    sSQL = "SELECT bcoCodBanco, bcoNroAgenciaDigito, bcoNomeAgencia"
    sCodBanco = ""
    sNroAgencia = ""
    sNomeAgencia = ""
    sSQL = sSQL & " FROM "
    sSQL = sSQL & "BANCO_AGENCIA"
    sSQL = sSQL & " WHERE "
    sSQL = sSQL & "bcoCodBancoAgencia = " & "'" & Replace(pCodBanco, "'", "''") & "'"
 
    rRst = HSIS.BDConexao.Execute(sSQL)
    If Not rRst.EOF Then
        sCodBanco = "" & rRst.Fields("bcoCodBanco").Value
        sNroAgencia = "" & rRst.Fields("bcoNroAgenciaDigito").Value
        sNomeAgencia = "" & rRst.Fields("bcoNomeAgencia").Value
    End If
    
Sair:
    ' If Execute failed, rRst is Nothing and no close is tried.
    If Not rRst Is Nothing Then
        rRst.Close()
    End If
    rRst = Nothing
    Exit Function
            
Trata_Erro:
    ' A choice of 5 resumes after the failing statement; anything else leaves through Sair.
    i = oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Func: fGetBancoNroAgNomAg")
    If i = 5 Then
        Resume Next
    End If
    Resume Sair
    
End Function

''' <summary>
''' Finds the business unit of a company and lotação. The company descriptor joins the unit-lotação
''' link on its lotação key, and the link joins UNIDADE_NEGOCIO on both unit code and
''' company-lotação key. Only the first row is read. It returns True when the query ran, even with
''' no row found, leaving both outputs empty.
''' </summary>
Private Function fBuscaUnidadeNegocio(ByRef pCodEmpresa As String, ByRef pCodLotacao As String, ByRef rCodUnidade As String, ByRef rDenomincao As String) As Boolean

    On Error GoTo Trata_Erro
    Dim rRst As ADODB.Recordset
    Dim sSQL As String
    Dim i As Short
    
    sSQL = "SELECT UNIDADE_NEGOCIO.CodUnidade, UNIDADE_NEGOCIO.Denominacao"
    rCodUnidade = ""
    rDenomincao = ""
    sSQL = sSQL & " FROM "
    sSQL = sSQL & "("
    sSQL = sSQL & "("
    sSQL = sSQL & "EMPRESA_DESCRITOR INNER JOIN UNIDADE_NEGOCIO_X_LOTACAO ON EMPRESA_DESCRITOR.dcrCodEmpLotac = UNIDADE_NEGOCIO_X_LOTACAO.CodEmpresaLotacao"
    sSQL = sSQL & ") "
    sSQL = sSQL & "INNER JOIN UNIDADE_NEGOCIO ON UNIDADE_NEGOCIO_X_LOTACAO.CodUnidade = UNIDADE_NEGOCIO.CodUnidade"
    sSQL = sSQL & " AND UNIDADE_NEGOCIO_X_LOTACAO.CodEmpresaLotacaoUnidade = UNIDADE_NEGOCIO.CodEmpresaLotacao"
    sSQL = sSQL & ") "
    sSQL = sSQL & " WHERE EMPRESA_DESCRITOR.dcrCodEmpresa = " & "'" & Replace(pCodEmpresa, "'", "''") & "'"
    sSQL = sSQL & " AND UNIDADE_NEGOCIO_X_LOTACAO.CodLotacao = " & "'" & Replace(pCodLotacao, "'", "''") & "'"
 
    rRst = HSIS.BDConexao.Execute(sSQL)
    If Not rRst.EOF Then
        rCodUnidade = "" & rRst.Fields("CodUnidade").Value
        rDenomincao = "" & rRst.Fields("Denominacao").Value
    End If

    fBuscaUnidadeNegocio = True

Sair:

    If Not rRst Is Nothing Then
        rRst.Close()
    End If
    rRst = Nothing
    Exit Function
            
Trata_Erro:
    i = oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "fBuscaUnidadeNegocio")
    If i = 5 Then
        Resume Next
    End If
    ' False is set only on the path that leaves through Sair after an error.
    fBuscaUnidadeNegocio = False
    Resume Sair
        
End Function
End Class
