' Shows every occurrence of one fixed rubric as a tree, selected by code, order and start of
' validity, and lets the user include, edit, delete and print occurrences. cmdBusca_Click checks
' the key fields, copies them into the shared RF_ variables and gets the access matrix for the
' entry from the database. It then calls fMostraRubricas, which loads oRubFix and builds a Root
' node, one 'Ocorrência' node per record, and one child node for each criterion whose matrix digit
' is 1. Clicking an occurrence copies its children's tags back into the RF_ variables, and the
' toolbar delete and the editor form read those values, so an occurrence should be clicked before
' them. When the matrix enables the collaborator criterion, results arrive in blocks: the block
' size is kept in the registry, and the next block starts at the last matricula shown plus one.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class f76RubFixGuia
    Inherits VBLibrary.VB6Form
    '
    '   Cadastro de Rubricas Fixas do Colaborador: Visão Guia
    '
    Private oRubFix As New o76RubricasFixas
    ''' <summary>
    ''' Only cmdBuscaBloco_Click sets this, and it is true only for the third search option.
    ''' cmdBusca_Click leaves whatever value the last block search left.
    ''' </summary>
    Private BuscaExata As Boolean
    Private liNroFilial As Short
    ''' <summary>
    ''' Criterion passed to MontaSetGuia: 2 for a search from the key fields in cmdBusca_Click, 1
    ''' for a block of collaborators in cmdBuscaBloco_Click.
    ''' </summary>
    Private liCriterio As Short
    ''' <summary>
    ''' Each collaborator node built in fMostraRubricas overwrites this, so it ends as the matricula
    ''' of the last one drawn, or -1 when that lookup found none.
    ''' </summary>
    Private llMatrF As Integer 'Matr do ultimo (maior) colaborador do bloco exibido
    ''' <summary>
    ''' Refreshed when the person type changes and passed to every initial-matricula lookup. It
    ''' stays empty until a type is chosen.
    ''' </summary>
    Private lsAgrupMatr As String = "" 'Codigo do agrupamento de matricula associado ao tipo de pessoa selecionado.
    ''' <summary>
    ''' Loaded in Form_Load and passed to each toolbar privilege check. An action whose check fails
    ''' just exits.
    ''' </summary>
    Private lsUsrPrivInd As String = "" 'Faz verificação de privilegios do usuario
    '
    Dim lMatrPessoa As Integer
    '
    '
    Private Sub cbFilial_Click() Handles cbFilial.Click
        '
        If Me.cbFilial.ListCount Then
            '
            'Guarda nro. da filial
            liNroFilial = Me.cbFilial.ItemData(Me.cbFilial.ListIndex)
            '
            'Exibe a matricula inicial da filial
            Me.txMatric.Text = oModObj.CR_fGetMatrInicial(HSIS.CodEmpresa, If(P_InsNumMatr = 1, 0, Me.cbFilial.ItemData(Me.cbFilial.ListIndex)), Me.cbFilial.ItemData(Me.cbFilial.ListIndex), lsAgrupMatr, 0, False)
            ' The lookup above passes 0 as its first filial argument when P_InsNumMatr is 1.
            ' Choosing the first search option makes the next block search restart from this
            ' filial's initial matricula instead of continuing after llMatrF.
            Me.optBusca(0).Value = True
            '
        End If
        '
    End Sub
    '
    '
    Private Sub cbTpPess_Change() Handles cbTpPess.Change
        '
        Dim liCont As Short
        '
        liCont = InStr(Me.cbTpPess.Text, "-")
        '
        Call oFAD.CR_fGetAgrupMatricula(Me.cbTpPess.Text, lsAgrupMatr)
        '
        Me.txMatric.Text = oModObj.CR_fGetMatrInicial(HSIS.CodEmpresa, If(P_InsNumMatr = 1, 0, Me.cbFilial.ItemData(Me.cbFilial.ListIndex)), Me.cbFilial.ItemData(Me.cbFilial.ListIndex), lsAgrupMatr, 0, False)
        ' The grouping must be refreshed into lsAgrupMatr before the initial matricula is fetched,
        ' because that lookup takes it. The first option is then selected so the next block starts
        ' over.
        Me.optBusca(0).Value = True
        '
    End Sub
    '
    Private Sub cbTpPess_GotFocus() Handles cbTpPess.GotFocus
        '
        '
    End Sub
    '
    '
    Private Sub cmdBusca_Click() Handles cmdBusca.Click
        '
        On Error GoTo erroMostra
        '
        If Me.txCodRub.Text = "" Then
            ' Checks run in field order and stop at the first failure, leaving focus on that
            ' field. No RF_ variable changes until the code has passed its checks.
            oErr.CR_Msg(CRCritica0024, CRErrAviso16, "Crítica")
            Me.txCodRub.SetFocus()
            Exit Sub
        End If
        If Not VBLibrary.VB6Methods.IsNumeric6(Me.txCodRub.Text) Then
            oErr.CR_Msg(CRCritica0024, CRErrAviso16, "Crítica")
            Me.txCodRub.SetFocus()
            Exit Sub
        End If
        ' The table company must be set before CR_fRubFixa and CR_fGetNomeRub run. A result of 1
        ' or 2 rejects the code, each with its own message; any other value lets it through.
        oModObj.CR_CodEmpTabela = P_EmpRubrica
        If oModObj.CR_fRubFixa(Me.txCodRub.Text) = 1 Then
            oErr.CR_Msg(CRCritica0188, CRErrAviso16, "Crítica")
            Me.txCodRub.SetFocus()
            Exit Sub
        ElseIf oModObj.CR_fRubFixa(Me.txCodRub.Text) = 2 Then
            oErr.CR_Msg(CRCritica0093, CRErrAviso16, "Crítica")
            Me.txCodRub.SetFocus()
            Exit Sub
        End If
        Me.txNomeRub.Text = oModObj.CR_fGetNomeRub(CLng(Me.txCodRub.Text))
        '
        ' Variáveis Públicas (RF)
        RF_iCodRubrica = CShort(Me.txCodRub.Text)
        RF_sDenomRub = Me.txNomeRub.Text
        ' The order is required and must be numeric. Failing here stops the search after
        ' RF_iCodRubrica and RF_sDenomRub were already stored.
        If Trim(Me.txOrdem.Text) <> "" Then
            If Not VBLibrary.VB6Methods.IsNumeric6(Me.txOrdem.Text) Then
                oErr.CR_Msg(CRCritica0024, CRErrAviso16, "Crítica")
                Me.txOrdem.SetFocus()
                Exit Sub
            Else
                RF_iOrdem = CShort(Me.txOrdem.Text)
            End If
        Else
            oErr.CR_Msg(CRCritica0024, CRErrAviso16, "Crítica")
            Me.txOrdem.SetFocus()
            Exit Sub
        End If
        ' The masked field's formatted text is checked, and that same formatted text is stored in
        ' RF_dDtIniVig.
        If Not VBLibrary.VB6Methods.IsDate6(Me.txeDtIniVig.FormattedText) Then
            oErr.CR_Msg(CRCritica0022, CRErrAviso16, "Crítica")
            Me.txeDtIniVig.SetFocus()
            Exit Sub
        End If
        RF_dDtIniVig = Me.txeDtIniVig.FormattedText
        '
        ' Verifica se existem, no banco de dados, ocorrências de RubFixa
        ' que atendam aos requisitos da seleção
        '   Vem vazio se não há ocorrências; nroFilial = *
        '   se for *, então existe mais de uma forma de acesso deste cadastro
        '   de rubrica fixa, o que termina por permitir a consistência
        '   das informações via tabela e via colaborador, com simples reinclusão
        '       da seleção.
        If F_REM.F_sMatriz = "" Then
            ' Reached only when the key was typed, because cmdPlistOrd_Click fills F_sMatriz and
            ' RF_sMatriz itself. The result is empty when no entry exists and '*' when the order
            ' has more than one access matrix; anything else is the matrix used below.
            F_REM.RF_sMatriz = F_Main.oREMObj.REM_fExistePadraoRFix(P_EmpRubrica, CShort(Me.txCodRub.Text), CShort(Me.txOrdem.Text))
            If F_REM.RF_sMatriz = "" Then
                ' 6 is the Yes result. On Yes the key form opens modally, then toolbar button 3 is
                ' clicked with mode 2 set. Either answer ends the search, since there is nothing
                ' to show.
                If oErr.CR_Msg(CRAvisoNaoExiste146, CRAviso36, "Abertura") = 6 Then
                    'Sim; exibe a tela, para nova inserção
                    f76RubFixChave.Show(1, Nothing)
                    RF_fModoAbre = 2
                    CRTBAR1.CR_ClicaBotao(3)
                End If
                Exit Sub
            End If
            '
            If F_REM.RF_sMatriz = "*" Then
                If VBLibrary.VB6Methods.MsgBox6("Há mais de uma forma de acesso para esta ordem! Quer corrigir agora?", VB.MsgBoxStyle.Question + VB.MsgBoxStyle.YesNo, "Inclusão") = VB.MsgBoxResult.Yes Then
                    ' A return of 0 is taken as success: the key fields are cleared and the user
                    ' must pick the entry again. Any other value leaves the fields as typed.
                    If Me.oRubFix.CorrigeOrdem(P_EmpRubrica, Me.txCodRub.Text) = 0 Then
                        Me.txCodRub.Text = ""
                        Me.txNomeRub.Text = ""
                        Me.txOrdem.Text = 0
                        Me.txeDtIniVig.Text = ""
                        VBLibrary.VB6Methods.MsgBox6("Re-selecione a rubrica desejada!", VB.MsgBoxStyle.Information, "Orientação")
                    End If
                End If
                Exit Sub
            End If
            '
        End If
        '
        ' Seleção recebida de uma Lista
        F_REM.F_sMatriz = ""
        '
        ' Faz a seleção da forma em que está estruturado o cadastro
        liCriterio = 2
        '
        If Mid(F_REM.RF_sMatriz, 2, 1) = "1" Then
            ' The second digit is the collaborator slot, the one fMostraRubricas reads at liPos 1.
            ' For example, '010000' enables block search by matricula. '100000' disables the
            ' frame, and fMostraRubricas then asks for up to 10000 records at once.
            Me.frBusca.Enabled = True
            Me.optBusca(0).Value = True
            Me.cmdBuscaBloco.Enabled = True
            Me.txNroRegs.Enabled = True
            Me.txMatric.Text = ""
        Else
            Me.frBusca.Enabled = False
            Me.txNroRegs.Enabled = False
            Me.cmdBuscaBloco.Enabled = False
        End If
        '
        ' Exibe as Rubricas Fixas
        If Not fMostraRubricas() Then
            ' An empty or failed display sets RF_fModoAbre to 1 before toolbar button 3 is
            ' clicked. The next line resets it to 0 on both paths.
            RF_fModoAbre = 1
            CRTBAR1.CR_ClicaBotao(3)
        End If
        RF_fModoAbre = 0 ' para remover a mensagem de não existe rubfixa selecionada
        '
        Me.MousePointer = 0
        Exit Sub
        '
erroMostra:
        ' Any runtime error in the checks or lookups lands here. It is reported and the pointer
        ' restored; the RF_ variables keep whatever was already assigned.
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Busca Rubricas Fixas", 0)
        Me.MousePointer = 0
        '
    End Sub
    '
    '
    Private Sub cmdBuscaBloco_Click() Handles cmdBuscaBloco.Click
        '
        ' Valida a Matricula
        '
        If Trim(Me.txMatric.Text) = "" Then
            ' An empty matricula is filled with the filial's initial one so the checks below have
            ' a value to test.
            Me.txMatric.Text = oModObj.CR_fGetMatrInicial(HSIS.CodEmpresa, If(P_InsNumMatr = 1, 0, Me.cbFilial.ItemData(Me.cbFilial.ListIndex)), Me.cbFilial.ItemData(Me.cbFilial.ListIndex), lsAgrupMatr, 0, False)
        End If
        '
        If Not VBLibrary.VB6Methods.IsNumeric6(Me.txMatric.Text) Or Val(Me.txMatric.Text) = 0 Then
            oErr.CR_Msg(CRCritica0024, CRErrAviso16, "Crítica")
            Me.txMatric.SetFocus()
            Exit Sub
        End If
        '
        If Val(Me.txMatric.Text) > 2147483647 Then
            ' 2147483647 is the largest Integer, the type fMostraRubricas converts the matricula
            ' to with CInt, so a larger value would overflow there.
            oErr.CR_Msg(CRCritica0466, CRErrAviso16, "Crítica")
            Me.txMatric.SetFocus()
            Exit Sub
        End If
        '
        ' Verifica qual botão do frame foi acionado
        BuscaExata = False
        ' BuscaExata was just reset, so only option 2 turns it on. Option 0 restarts at the
        ' filial's first matricula. Option 1 continues after the previous block: if it ended at
        ' 1500, the field becomes 1501. When llMatrF is 0, option 1 keeps the typed value.
        If Me.optBusca(0).Value Then
            'Objetivo:  Recuperar o código da matrícula inicial daquela filial
            Me.txMatric.Text = oModObj.CR_fGetMatrInicial(HSIS.CodEmpresa, If(P_InsNumMatr = 1, 0, Me.cbFilial.ItemData(Me.cbFilial.ListIndex)), Me.cbFilial.ItemData(Me.cbFilial.ListIndex), lsAgrupMatr, 0, False)
        Else
            If Me.optBusca(1).Value Then
                If llMatrF <> 0 Then
                    Me.txMatric.Text = llMatrF + 1
                End If
            Else
                If Me.optBusca(2).Value Then
                    BuscaExata = True
                End If
            End If
        End If
        ' A block size of 0 or non-numeric text falls back to 100, which fMostraRubricas then
        ' passes to MontaSetGuia and uses as its loop limit.
        If Val(Me.txNroRegs.Text) = 0 Then
            Me.txNroRegs.Text = CStr(100)
        End If
        '
        ' Obtém as matrículas indicadas e exibe cadastro do 1o. com ocorrencia de cbo
        ' com nro de registros indicados
        liCriterio = 1
        '
        fMostraRubricas()
        '
    End Sub
    '
    '
    Private Sub cmdImprime_Click() Handles cmdImprime.Click
        '
        f76RelRubFixColabImp.Show(0, Nothing)
        '
    End Sub
    '
    '
    Private Sub cmdPlistOrd_Click() Handles cmdPlistOrd.Click
        '
        'Cria a barra de ferrametas
        CRTBAR1.CR_SetBarra("2220202")
        '
        ' Faz com que a lista abra vazia
        ' PL - Variáveis de Serviço para Listas (Public de Form)
        '
        F_REM.F_sPLCodTab = ""
        ' A typed code must be numeric and is handed to the list as its starting code. An empty
        ' code leaves F_sPLCodTab empty.
        If Me.txCodRub.Text <> "" Then
            If Not VBLibrary.VB6Methods.IsNumeric6(Me.txCodRub.Text) Then
                oErr.CR_Msg(CRCritica0024, CRErrAviso16, "Crítica")
                Me.txCodRub.SetFocus()
                Exit Sub
            End If
            F_REM.F_sPLCodTab = Me.txCodRub.Text ' Passa conteudo do código da rubrica para Codigo
                                                 ' que em seguida é replicado para o campo codRub
        End If
        '
        ' PL - Variáveis de Serviço para Listas (Pocalizada em Módulo_Comum)
        F_REM.F_sPLOrdem = ""       ' ordem da rubfixa
        ' The return fields are cleared so that, after the modal list closes, an empty F_sPLCodTab
        ' means nothing was chosen.
        F_REM.F_dPLVigencia = ""    ' início da vigência
        '
        F_REM.F_sMatriz = ""
        '
        ' Busca uma rubrica fixa, possivelmente fora da tabela ativa
        f76RubFixLista.Show(1, Nothing)
        ' Lets pending messages run after the modal list closes, before the fields are refilled.
        VBLibrary.VB6Methods.DoEvents6()
        '
        ' Recebe a rubrica  especificação, caso algo tenha sido escolhido na LISTA
        If F_REM.F_sPLCodTab <> "" Then
            Me.txCodRub.Text = F_REM.F_sPLCodTab
            Me.txOrdem.Text = F_REM.F_sPLOrdem
            Me.txeDtIniVig.Text = F_REM.F_dPLVigencia
            ' The list's matrix becomes RF_sMatriz and F_sMatriz stays filled. The cmdBusca_Click
            ' call below therefore skips the database matrix lookup, uses this matrix and then
            ' clears F_sMatriz.
            F_REM.RF_sMatriz = F_REM.F_sMatriz
            With oModObj
                .CR_CodEmpTabela = P_EmpRubrica
                Me.txNomeRub.Text = .CR_fGetNomeRub(CLng(Me.txCodRub.Text))
            End With
            Me.cmdBusca.Enabled = True
            ' Runs the same validation and display as a typed search, using the fields just filled
            ' from the list.
            Me.cmdBusca_Click()
        End If
        '
    End Sub
    '
    '
    Private Function fMostraRubricas() As Boolean
        '
        On Error GoTo erroMostra
        '
        Dim lsKeyPai As String = ""         ' Chave do pai correspondente a alguem na árvore
        ' The function returns True once the tree is built. It returns False when MontaSetGuia
        ' reports a nonzero Retorno or a runtime error occurs. Every exit passes through SaiMostra
        ' to restore the pointer.
        Dim lsKeySub As String = ""         ' Chave a ser usada na tela
        '
        Dim liNameToShow As Short
        '
        Dim llPos As Integer
        Dim liPos As Short
        Dim llCodPessoa As Integer
        Dim lsTpPess As String = ""
        Dim lsNomePessoa As String = ""
        '
        Dim liRec As Short
        '
        MousePointer = 11
        '
        CRTBAR1.CR_SetBarra("2220202")
        '
        ' INICILIZA ELEMENTOS DE BANCO DE DADOS PRIMARIO
        RF_lCodPessoa = 0
        ' The criterion variables are reset so no occurrence counts as selected until
        ' TWRFix_NodeClick fills them again.
        RF_sCodCargo = "0"
        RF_sCodSindic = "0"
        RF_sCodLotacao = "0"
        RF_sCodEmp = "000"
        '
        MousePointer = 11
        '
        With Me.TWRFix
            ' The tree is cleared before the query, so a search that finds nothing leaves it
            ' empty.
            .Nodes.Clear()
            .Style = VBLibrary.MSComctlLib.TreeStyleConstants.tvwTreelinesPlusMinusPictureText
            .LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwManual
            .ImageList = MDILantalia.ImageList1
            .Indentation = 2
            .Refresh()
        End With
        '
        With oRubFix
            ' The key comes from the RF_ variables and the filial and matricula from the screen.
            ' The '0' prefix turns an empty matricula into 0, e.g. '' gives 0 and '250' gives 250.
            .CodEmpresa = P_EmpRubrica
            .CodigoRubrica = RF_iCodRubrica
            .NroRubSequencial = RF_iOrdem
            .DtInicioVigencia = RF_dDtIniVig
            .CriCodEmpresa = HSIS.CodEmpresa  ' codempresa (para seleção)
            .CriNroFilial = Me.cbFilial.ItemData(Me.cbFilial.ListIndex) '
            .Matricula = CInt("0" & Me.txMatric.Text)
            .MatrizAcesso = RF_sMatriz
            ' With block search enabled, the typed block size limits the set; otherwise up to
            ' 10000 records are requested.
            If Me.frBusca.Enabled Then
                .MontaSetGuia(P_EmpRubrica, liCriterio, CShort(Me.txNroRegs.Text), BuscaExata)
            Else
                .MontaSetGuia(P_EmpRubrica, liCriterio, 10000, BuscaExata)
            End If
            '
            ' Verifica retorno da Classe;
            ' se diferente de 0, não há o que exibir
            If .Retorno Then
                fMostraRubricas = False
                GoTo SaiMostra
            End If
        End With
        '
        lsKeyPai = "Root" ' chave do Pai
        '==========================================================
        With Me.TWRFix.Nodes.Add(Nothing, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwNext, lsKeyPai, Me.txCodRub.Text & " - " & Me.txNomeRub.Text, 0, 0) '
            ' This root shows the code and name. TWRFix_NodeClick treats any node without a parent
            ' as this root.
            .Image = 7
            .Tag = Me.txCodRub.Text
            .Expanded = True
        End With
        '
        liRec = 1
        '
        With oRubFix
            ' Records are read until Retorno is nonzero. Each one gets an occurrence node under
            ' Root keyed 'R' plus its counter (R1, R2, ...). Its tag holds CriCodEmpresa, whose
            ' first three characters TWRFix_NodeClick reads back as the company.
            Do While .Retorno = 0
                lsKeyPai = "Root" ' chave do Pai
                lsKeySub = "R" & liRec
                With Me.TWRFix.Nodes.Add(lsKeyPai, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, lsKeySub, _
                                               "Ocorrência: " & liRec, 0, 0)
                    .Image = 7    'Ícone Fixo
                    .Tag = oRubFix.CriCodEmpresa
                    .Expanded = True
                End With
                '
                For liPos = 0 To 5
                    ' Matrix digits 1 to 6 switch on filial, collaborator, cargo, sindicato,
                    ' lotação and company. With '110010', record 3 gets FIL3, MAT3 and LOT3 under
                    ' R3. A missing or non-numeric digit gives 0 and is skipped. The company digit
                    ' adds no node and only sets RF_sCodEmp.
                    liNameToShow = Val(Mid(RF_sMatriz, liPos + 1, 1))
                    lsKeyPai = "R" & liRec 'chave do registro
                    If liNameToShow = 1 Then
                        Select Case liPos
                            Case 0
                                lsKeySub = "FIL" & liRec
                                With Me.TWRFix.Nodes.Add(lsKeyPai, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, lsKeySub, _
                                                                 "Filial: " & .CriNroFilial & " -" & oModObj.CR_fGetNomeFilial(.CriNroFilial), 0, 0)
                                    .Image = 23    ' ícone fixo (ou caputado pelo combo de rubricas)
                                    .Tag = oRubFix.CriNroFilial
                                    Call CR_sSetCbFilial(oRubFix.CriNroFilial, Me.cbFilial)
                                    .Expanded = True
                                End With
                            Case 1
                                ' The person code goes in the tag and the matricula in the text
                                ' 'Colab: <matr> - <name>'. TWRFix_NodeClick parses the matricula
                                ' out of that text, so the format must not change. When the lookup
                                ' returns -1, the name is left blank.
                                llCodPessoa = .CriCodPessoa
                                lsTpPess = oModObj.CR_fGetTipoPessoa(llCodPessoa)
                                Me.cbTpPess.ListIndex = CR_fSetTipoPess(lsTpPess, Me.cbTpPess)
                                '
                                Call oFAD.CR_fGetAgrupMatricula(lsTpPess, F_REM.RF_sCodAgrupMatr) '
                                llPos = oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, If(P_InsNumMatr = 1, 0, .CriNroFilial), F_REM.RF_sCodAgrupMatr, 0, llCodPessoa, 2, 1)
                                If llPos <> -1 Then
                                    lsNomePessoa = oModObj.CR_fGetNomePessoa(llCodPessoa)
                                Else
                                    lsNomePessoa = ""
                                End If
                                llMatrF = llPos
                                lsKeySub = "MAT" & liRec
                                With Me.TWRFix.Nodes.Add(lsKeyPai, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, lsKeySub, _
                                                                 "Colab: " & llPos & " - " & lsNomePessoa, 0, 0)
                                    .Image = 23    ' ícone fixo (ou caputado pelo combo de rubricas)
                                    .Tag = llCodPessoa
                                    .Expanded = True
                                End With
                            Case 2 ' cargo
                                lsKeySub = "CRG" & liRec
                                With Me.TWRFix.Nodes.Add(lsKeyPai, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, lsKeySub, _
                                                                 "Cargo: " & .CriCodCargo, 0, 0)
                                    .Image = 23    ' ícone fixo (ou caputado pelo combo de rubricas)
                                    .Tag = oRubFix.CriCodCargo
                                    .Expanded = True
                                End With
                            Case 3 ' sindicato
                                lsKeySub = "SIN" & liRec
                                With Me.TWRFix.Nodes.Add(lsKeyPai, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, lsKeySub, _
                                                                 "Sindicato: " & .CriCodSindicato, 0, 0)
                                    .Image = 23    ' ícone fixo (ou caputado pelo combo de rubricas)
                                    .Tag = oRubFix.CriCodSindicato
                                    .Expanded = True
                                End With
                            Case 4 ' lotacao
                                lsKeySub = "LOT" & liRec
                                With Me.TWRFix.Nodes.Add(lsKeyPai, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, lsKeySub, _
                                                                 "Lotação: " & .CriCodLotacao, 0, 0)
                                    .Image = 23    ' ícone fixo (ou caputado pelo combo de rubricas)
                                    .Tag = oRubFix.CriCodLotacao
                                    .Expanded = True
                                End With
                            Case 5
                                RF_sCodEmp = .CriCodEmpresa
                        End Select
                    End If
                Next liPos
                ' The loop relies on LeProximo to advance the set and to make Retorno nonzero at
                ' the end.
                .LeProximo()
                liRec = liRec + 1
                ' When HSIS.BDClasse is 0, the loop stops at the block size: with 100 it exits
                ' once liRec reaches 101. For other values it runs until Retorno ends it. DoEvents
                ' keeps the form responsive between records.
                If liRec > Val(Me.txNroRegs.Text) And HSIS.BDClasse = 0 Then Exit Do
                VBLibrary.VB6Methods.DoEvents6()
                '
            Loop
            '
        End With
        '
        ' Troca o botão de Lista para Editar
        CRTBAR1.CR_SetBarra("1220201")
        '
        fMostraRubricas = True
        '
SaiMostra:
        ' Reached on success, on an empty result and, through Resume, after an error.
        MousePointer = 0
        '
        Exit Function
        '
erroMostra:
        ' An error returns False, which cmdBusca_Click handles like an empty result.
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Mostra Rubricas Fixas")
        fMostraRubricas = False
        Resume SaiMostra
        '
    End Function
    '
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        '
        On Error GoTo erroTbar
        '
        Select Case Button.Key
            '
            Case "SAI"
                ' Actions refused by the privilege check exit directly. Every other path leaves
                ' through SaiBotao, which restores the pointer.
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "INCLUI"
                '
                If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRPrivInclusao, 0) Then
                    ' Only a mode of 0 becomes 1; a mode already set, such as 2 from the key-form
                    ' path in cmdBusca_Click, is kept. After the modal editor closes, the tree is
                    ' rebuilt from the current key.
                    If RF_fModoAbre = 0 Then
                        RF_fModoAbre = 1
                    End If
                    '
                    f76RubFixEdita.Show(1, Nothing)
                    VBLibrary.VB6Methods.DoEvents6()
                    '
                    '
                    If fMostraRubricas() Then
                    End If
                    '
                Else
                    Exit Sub
                End If
            Case "EDITA"
                If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivAlterar, 0) Then
                    ' Editing forces mode 0. The editor works on the occurrence chosen in
                    ' TWRFix_NodeClick, through the RF_ variables.
                    RF_fModoAbre = 0
                    f76RubFixEdita.Show(1, Nothing)
                    CRTBAR1.CR_ClicaBotao(7)
                    VBLibrary.VB6Methods.DoEvents6()
                Else
                    Exit Sub
                End If
            Case "EXCLUI"
                ' Muda o Estado para Exclusão
                If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRPrivExclusao, 0) Then
                    '
                    If oErr.CR_Msg(CRProgResp012, CRConfirmaExclui292, "Exclusão") = 6 Then ' MSG: Confirmar exclusão?
                        ' The delete key is built only from the RF_ variables, so it uses the
                        ' values they last held, normally set by the last occurrence click.
                        Me.MousePointer = 11
                        ' PASSA VALORES PARA CLASSE DE MODELO DE OBJETO
                        With oRubFix
                            .CodEmpresa = P_EmpRubrica
                            .CodigoRubrica = RF_iCodRubrica
                            .NroRubSequencial = RF_iOrdem
                            .DtInicioVigencia = RF_dDtIniVig
                            .CriCodEmpresa = RF_sCodEmp
                            .CriNroFilial = RF_iNroFilial
                            .CriCodPessoa = RF_lCodPessoa
                            .CriCodCargo = RF_sCodCargo
                            .CriCodSindicato = RF_sCodSindic
                            .CriCodLotacao = RF_sCodLotacao
                            .Exclui()
                            '
                            If .Retorno = 0 Then
                                If lMatrPessoa = 0 Then
                                    ' The audit text includes the matricula only when one was
                                    ' parsed from a collaborator node. lMatrPessoa is cleared
                                    ' afterward so a later entry without a collaborator does not
                                    ' repeat it.
                                    oAudit.CR_Registra("Rubricas Fixas/Exclui/Rub.: " & RF_iCodRubrica)
                                Else
                                    oAudit.CR_Registra("Rubricas Fixas/Exclui/Rub.: " & RF_iCodRubrica & " Matr.:" & lMatrPessoa)
                                    lMatrPessoa = 0
                                End If
                                CRTBAR1.CR_ClicaBotao(7)
                            End If
                        End With
                    End If
                    '
                Else
                    Exit Sub
                End If
            Case "CANCELA"
                ' Cancelling rebuilds the tree from the current key, which also discards any
                ' selection.
                If Me.fMostraRubricas() Then
                    'Ao retornar, limpa a tela
                End If
            Case "IMPRIME"
                If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRPrivImpressao, 0) Then
                    f76RubFixImp.Show(0, Nothing)
                Else
                    Exit Sub
                End If
        End Select
        '
SaiBotao:
        Me.MousePointer = 0
        Exit Sub
        '
erroTbar:
        ' Errors are reported, then Resume SaiBotao restores the pointer.
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume SaiBotao
        '
    End Sub
    '
    '
    Private Sub Form_Load() Handles MyBase.Load
        '
        Dim lsFormName As VBLibrary.VB6Form
        lsFormName = Me
        ' The form is positioned, given its privilege key and initial toolbar, and shown before
        ' the database connection, block size and combos are loaded.
        Call CR77Lib.setaHelpContextID(lsFormName)
        '
        Dim lsTamBlocoBusca As String = ""
        '
        Me.Top = 45
        Me.Left = 45
        '
        lsUsrPrivInd = F_REM.F_Priv.CadRubFix
        '
        CRTBAR1.CR_SetBarra("2220201")
        '
        Me.Show(0, Nothing)
        '
        With oRubFix
            ' Obtém da Conexão corrente com o BD(classe)
            Call CR77LibLogin.SetaConexao(.BD)
            ' Estabelece o administrador do banco de dados (classe)
            .TipoBanco = HSIS.BDClasse
        End With
        '
        ' ABRE CONEXÃO COM O REGISTRO DO WINDOWS
        With oRegistry
            'Ajusta a chave de pesquisa
            .CR_HKEY = 1
            ' The block size is read from a subkey named after HSIS.VERSAO. A missing value gives
            ' 100; otherwise Val of the stored text is used, so text such as 'abc' gives 0, which
            ' cmdBuscaBloco_Click later replaces with 100.
            .CR_PermanentKey = "SOFTWARE"
            .CR_SubKey = "Mitadex\" + HSIS.VERSAO  ' Obtém Versão que Está Entrando em Sistemas.HSIS
            lsTamBlocoBusca = .CR_LeValor("Opcoes", "TamBlocoBusca")
            If lsTamBlocoBusca = "" Then
                Me.txNroRegs.Text = 100
            Else
                Me.txNroRegs.Text = Val(lsTamBlocoBusca)
            End If
        End With
        '
        '  CARREGA COMBO DE FILIAIS
        Call oModObj.CR_sCarregaFiliais(Me.cbFilial, 2)
        '
        ' Carrega Tipo de pessoas
        Call oModObj.CR_sCarregaTpPess(Me.cbTpPess, 2)
        ' When F_OrigemTabelaFaixas is set, the form is placed elsewhere and F_CadTabFaixasAberto
        ' is raised; Form_Unload clears both flags.
        If F_REM.F_OrigemTabelaFaixas Then
            F_REM.F_CadTabFaixasAberto = True
            Me.Top = 1000.0#
            Me.Left = 2000.0#
        End If
    End Sub
    '
    '
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' Errors are ignored so that both report forms are unloaded and both flags reset even if
        ' one unload fails.
        On Error Resume Next
        VBLibrary.VB6Methods.Unload6(f76RelRubFixColabImp)
        VBLibrary.VB6Methods.Unload6(f76RubFixImp)
        F_REM.F_OrigemTabelaFaixas = False
        F_REM.F_CadTabFaixasAberto = False
    End Sub
    '
    Private Sub TWRFix_DblClick() Handles TWRFix.DblClick
        '----------------------------------------------------------------------------------------------------------
        ' Aqui interpreto como uma confirmação de que o nodo selecionado é o que quero ver/corrigir;
        '       provoco o click do botão Expande/Reduz
        '----------------------------------------------------------------------------------------------------------
        If CRTBAR1.CR_BotaoAtivo(4) Then
            ' A double-click acts as toolbar button 4, but only while that button is active.
            CRTBAR1.CR_ClicaBotao(4)
        End If
        '
    End Sub
    '
    '
    Private Sub TWRFix_NodeClick(ByVal node As VBLibrary.VB6Node) Handles TWRFix.NodeClick
        '
        On Error GoTo Erro_Click
        ' Only occurrence nodes, whose text starts with 'Ocorr', change the selection. A click on
        ' the root clicks toolbar button 7, and clicks on criterion nodes are ignored.
        Dim liLinha As Short
        Dim liIni As Short
        '
        If node.Parent Is Nothing Then
            CRTBAR1.CR_ClicaBotao(7)
            Exit Sub
        End If
        '
        If VB.Left(node.Text, 5) <> "Ocorr" Then
            Exit Sub
        End If
        CRTBAR1.CR_SetBarra("1220101")
        '
        RF_iNroFilial = 0
        RF_lCodPessoa = 0
        RF_sCodCargo = "0"
        RF_sCodSindic = "0"
        RF_sCodLotacao = "0"
        RF_sCodEmp = "000"
        '
        liIni = node.Index
        '
        RF_iCodRubrica = CShort(Me.txCodRub.Text)
        RF_sDenomRub = Me.txNomeRub.Text
        RF_iOrdem = CShort(Me.txOrdem.Text)
        RF_dDtIniVig = Me.txeDtIniVig.FormattedText
        '
        '
        RF_sCodEmp = VB.Left(node.Tag, 3)
        '
        lMatrPessoa = 0
        ' The children follow the occurrence directly in index order, because fMostraRubricas adds
        ' them right after it. The walk stops at the first node with a different parent or past
        ' the last node. Each child's three-letter key prefix picks the variable its tag fills.
        If Not node.Child Is Nothing Then
            liLinha = 1
            Do While Me.TWRFix.Nodes.Item(liIni + liLinha).Parent.Index = liIni
                Select Case VB.Left(Me.TWRFix.Nodes.Item(liIni + liLinha).Key, 3)
                    Case "FIL"
                        RF_iNroFilial = CShort(Me.TWRFix.Nodes.Item(liIni + liLinha).Tag)
                        '
                    Case "MAT"
                        RF_lCodPessoa = CInt(Me.TWRFix.Nodes.Item(liIni + liLinha).Tag)
                        Dim llPosNome As Short = InStr(Me.TWRFix.Nodes.Item(liIni + liLinha).Text, "Colab: ")
                        Dim llPosEspaco As Short
                        If llPosNome > 0 Then
                            llPosEspaco = InStr(8, Me.TWRFix.Nodes.Item(liIni + liLinha).Text, " ")
                        Else
                            llPosEspaco = 0
                        End If
                        If llPosNome <> 0 And llPosEspaco <> 0 Then
                            ' The matricula is the text from position 8 up to the next space. For
                            ' 'Colab: 1234 - Name' the space is at 12, so Mid(text, 8, 4) gives
                            ' '1234'.
                            lMatrPessoa = Mid(Me.TWRFix.Nodes.Item(liIni + liLinha).Text, 8, (llPosEspaco - 8))
                        Else
                            lMatrPessoa = 0
                        End If
                        '
                    Case "CRG"
                        RF_sCodCargo = CStr(Me.TWRFix.Nodes.Item(liIni + liLinha).Tag)
                        '
                    Case "SIN"
                        RF_sCodSindic = CStr(Me.TWRFix.Nodes.Item(liIni + liLinha).Tag)
                        '
                    Case "LOT"
                        RF_sCodLotacao = CStr(Me.TWRFix.Nodes.Item(liIni + liLinha).Tag)
                        '
                End Select
                liLinha = liLinha + 1
                If liIni + liLinha > Me.TWRFix.Nodes.Count Then
                    Exit Do
                End If
            Loop
        End If
        CRTBAR1.CR_SetBarra("2110101")
        Exit Sub
        '
Erro_Click:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Seleção de Ocorrência", 0)
        Me.MousePointer = 0
        Exit Sub
        '
    End Sub
    '
    '
    Private Sub txCodRub_Change() Handles txCodRub.Change
        '
        If Trim(Me.txCodRub.Text) = "" Then
            ' An empty code clears the tree and the dependent fields, and resets the toolbar to
            ' its initial layout.
            Me.TWRFix.Nodes.Clear()
            Me.txNomeRub.Text = ""
            Me.txOrdem.Text = ""
            Me.txeDtIniVig.Text = ""
            CRTBAR1.CR_SetBarra("2220202")
        End If
        '
    End Sub
    '
    '
    Private Sub txCodRub_KeyPress(ByRef KeyAscii As Short) Handles txCodRub.KeyPress
        '
        If KeyAscii = 13 Then
            ' Enter in the code field runs the full search.
            Call Me.cmdBusca_Click()
        End If
        '
    End Sub
    '
    Private Sub txeDtIniVig_GotFocus() Handles txeDtIniVig.GotFocus
        '
        Me.TWRFix.Nodes.Clear()
        '
    End Sub
    '
    Private Sub txeDtIniVig_KeyPress(ByRef KeyAscii As Short) Handles txeDtIniVig.KeyPress
        '
        If KeyAscii = 13 Then
            ' Entering the date field clears the tree, so occurrences of an older date are not
            ' shown while it is edited. Enter here runs the search.
            Call Me.cmdBusca_Click()
        End If
        '
    End Sub
    '
    '
    Private Sub txMatric_KeyPress(ByRef KeyAscii As Short) Handles txMatric.KeyPress
        '
        If KeyAscii <> 13 Then Exit Sub
        ' Enter only validates the matricula; it does not start a block search.
        If Not oLib.CR_fValidaMatricula(Me.txMatric.Text) Then  'Faz a critica
            oErr.CR_Msg(CRCritica0466, CRErrAviso16, "Crítica")
            Me.txMatric.SetFocus()
        End If
        '
    End Sub
    '
    Private Sub txNroRegs_Change() Handles txNroRegs.Change
        '
        Dim lsTamBlocoBusca As String
        '
        lsTamBlocoBusca = Me.txNroRegs.Text
        ' Every edit of the block size is saved at once to the same registry value Form_Load
        ' reads, so the next session starts with it.
        With oRegistry
            'Ajusta a chave de pesquisa
            .CR_HKEY = 1
            .CR_PermanentKey = "SOFTWARE"
            .CR_SubKey = "Mitadex\" + HSIS.VERSAO   ' Obtém Versão que Está Entrando em Sistemas.HSIS
            Call .CR_GravaValor("Opcoes", "TamBlocoBusca", lsTamBlocoBusca)
        End With
        '
    End Sub
    '
    '
    Private Sub txOrdem_Change() Handles txOrdem.Change
        '
        If Trim(Me.txOrdem.Text) = "" Then
            ' Clearing the order empties the tree, as clearing the code does.
            Me.TWRFix.Nodes.Clear()
        End If
        '
    End Sub
    '
End Class
