Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
''' <summary>
''' Receipt printing screen. It builds a Crystal selection formula from the month, the marked sheets
''' and the optional worker, then appends the user's access restriction.
''' </summary>
Friend Class f76RecPagAutonomos
  Inherits VB6Form
  '+------------------------------------------------------------------------------+
  '¦                      D E C L A R A C O E S   G E R A I S                     ¦
  '+------------------------------------------------------------------------------+

  '----- Matrícula
  Dim lCodPessoa As Integer

  '----- Número da Filial
  Dim iNroFilial As Short

  '----- Código do relatório selecionado
  Dim semdCodRelat As String = String.Empty

  '----- Array de Códigos das Folhas Secundárias
  Dim vtCodFolha() As String
  Dim vtDtInicVigencia() As Object
  Dim vtDtFimVigencia() As Object
  Dim vtTpFol() As Short
  Dim vtCaracFolha() As Short

  '----- Array com os grupos de rubricas acumuladoras usadas na rescisão
  Dim vtRubricas() As Short

  '---- Nro total de grupos de acumuladoras e rubricas
  Dim vM As Short
  Dim vR As Short

  '---- String com os Usuários com Privilégio Indevido
  Dim lsUsrPrivInd As String = String.Empty

  '----- String com a Lotação do Usuário
  Dim sLotac As String = String.Empty

  '----- Variável que guarda o nro máximo de parâmetros que podem ser passados ao M.S. Report
  Dim nroPrm As Short

  '----- Variável que inicializa o módulo dos relatórios
  Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

  '----- Declaração de RecordSets
  Dim dsettrb As ADODB.Recordset

  Dim sListaCodPes As String = String.Empty

  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()
    MyBase.New()
    InitializeComponents()
    AddHandler cmdBuscaFolhas.Click, AddressOf cmdBuscaFolhas_Click
  End Sub

  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub InitializeComponents()
    MyBase.ObjectIsInitializing = True
    InitializeComponent()
    cmdPlst = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdPlst_001, cmdPlst_002})
    optOpcRel = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optOpcRel_001, optOpcRel_000})
    MyBase.ObjectIsInitializing = False
  End Sub

  Private Sub cbTpPess_Click() Handles cbTpPess.Click

    '----- Variável de trabalho
    Dim lsTpPess As String = String.Empty
    Dim iPos As Short

    '----- inicializa Interface
    txMatric.Text = ""
    Label16.Caption = ""

    '----- Determina o tipo de pessoa selecionado
    lsTpPess = cbTpPess.Text
    ' The item text must have a hyphen. The part before the first one is the person type. With no
    ' hyphen, iPos is 0 and Left receives -1.
    iPos = InStr(lsTpPess, "-")
    lsTpPess = VB.Left(lsTpPess, iPos - 1)

    '----- Obtém o tipo de agrupamento de matrículas
    '----- e seleciona a folha selecionada para que a
    '----- apropriação por agrupamento de matrículas
    '----- avalie somente tais matriculas 
    iPos = oFAD.CR_fGetAgrupMatricula(lsTpPess, F_movCodAgrupMatr)

    '----- Seta o tipo selecionado
    PC_sTipoPessoa = lsTpPess

  End Sub

  Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

    On Error GoTo Trata_Erro

    Select Case Button.Key
      Case "SAI"

        '---------- Unload do formulário
        VB6Methods.Unload6(Me)

      Case "IMPRIME"

        '---------- Executa Relatório
        sImprime()

    End Select

    Exit Sub

Trata_Erro:

    Dim Ret As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)

  End Sub

  Private Sub Form_Load() Handles MyBase.Load

    '----- Chama procedimento que implementa a ajudas orientadas a contexto através da tecla <F1>
    setaHelpContextID(Me)

    '----- Posiciona formulário
    Me.Top = 0
    Me.Left = 200

    '----- seta propriedades da tool bar
    CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)

    '----- inicializa TB
    '----- Button "nuNovo"
    '----- Button "nuAltera"
    '----- Button "nuExclui"
    '----- Button "nuPrior"
    '----- Button "nuProx"
    '----- Button "nuTreport"
    '----- Button "nuTSelec"

    '----- Button "nuSair"
    CRTBAR1.CR_SetBarra("0000001")

    '----- seta DBClasse a ser utilizado
    PL1.DBClasse = HSIS.BDClasse

    '----- seta banco default
    SetaConexao(PL1.DBConexao)

    Report1 = New CRRelMgr80.CRGerenciadorRelatorios
    '----- Seta as propriedades do Crystal Reports
    CR_s77SetRPreviewDim(Report1, Me.Caption)


    '----- Carrega Cod_Filial em cbFilial 
    oModObj.CR_sCarregaFiliais(cbFilial, 2)

    '----- destaca o tipo de pessoa associado a Filial
    F_sBuscaTpPessFol(cbTpPess, PC_sTpFolApr)

    grCot.Rows = CInt(grCot.Height / 235)
    grCot.Cols = 6
    grCot.ColWidth(0) = 750
    grCot.ColWidth(1) = 3700
    grCot.ColWidth(2) = 375
    grCot.ColWidth(3) = 1245
    grCot.ColWidth(4) = 1245
    grCot.ColWidth(5) = 990


    grCot.FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
    grCot.FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
    grCot.FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
    grCot.FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
    grCot.FixedAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
    grCot.FixedAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom


    grCot.Row = 0
    grCot.Col = 0
    grCot.Text = "Folha"
    grCot.Col = 1
    grCot.Text = "Denominação"
    grCot.Col = 2
    grCot.Text = "?"
    grCot.Col = 3
    grCot.Text = "Inic. Vig."
    grCot.Col = 4
    grCot.Text = "Fim Vig."
    grCot.Col = 5
    grCot.Text = "Carac."

  End Sub

  Private Sub grCot_Click() Handles grCot.Click

    On Error Resume Next

    Dim I, J As Short

    With grCot

      '----- Verifica se a coluna atual possui conteúdo
      '----- caso esteja vazia então não há folha para ser assinalada
      .Col = 0


      ' Rows with an empty column 0 are filler rows with no sheet and cannot be marked.
      If .Text = "" Then Exit Sub

      .Col = 2

      ' Marking stores picOk.Picture itself. The counting loops rely on this, because they test
      ' the cell with Is.
      If VB6Support.GetPictureHandle6(.CellPicture) = VB6Support.GetPictureHandle6(picOk.Picture) Then

        '----- Desmarca a Folha
        .CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)

      Else

        '----- Marca a Folha
        .CellPicture = picOk.Picture

      End If

    End With

    '----- Verifica se existe mais que uma folha selecionada
    '----- Esta crítica é necessária para que possamos
    '----- determinar a faixa de contagem de tempo de serviço
    '----- que por sua vez influencia a apuração das médias

    J = grCot.Rows - 1

    I = 0

    For K As Short = 1 To J

      grCot.Row = K

      grCot.Col = 2

      If grCot.CellPicture Is picOk.Picture Then

        '----- Soma 1 ao contador de folhas selecionadas
        I = I + 1

      End If

    Next

    ' This is only a warning. The mark just set stays, so printing can still receive several
    ' sheets.
    If I > 1 Then
      '=======================
      '----- | 272 | 16 | Única Seleção
      '=======================
      oErr.CR_Msg(272, 16, "Crítica")
    End If

  End Sub

  Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
    Select Case Indice
      Case 1
        '----------- Retorna o codigo do relatório selecionado
        semdCodRelat = PL1.Retorno1
        '----------- Retorna o nome do relatório selecionado
        txNmRel.Text = PL1.Retorno2
      Case 2
        '----------- Retorna o código da matrícula selecionada
        txMatric.Text = PL1.Retorno1
        '----------- Retorna o nome do Funcionário selecionado
        Label16.Caption = PL1.Retorno2
        ' Derives the internal person code from the chosen matrícula.
        lCodPessoa = oModObj.CR_f76GetCodPessoa(HSIS.CodEmpresa, Val(txMatric.Text))
      Case 0
    End Select

    Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

  End Sub

  Private Sub cmdPLst_Click(ByRef Index As Short)

    '+------------------------------------------------------------------------------+
    '¦                         D E C L A R A O E S   L O C A I S                    ¦
    '¦                         _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _ _                    ¦
    '+------------------------------------------------------------------------------+
    Dim sSql As String = String.Empty

    Dim I, J, K, M As Short

    Dim sCodFolhaSec1 As String = String.Empty

    Dim sDtRefOper As String = String.Empty

    '---- muda para ampulheta
    Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

    '----- Verifica conexão
    PL1.DBClasse = HSIS.BDClasse
    SetaConexao(PL1.DBConexao)

    '----- Constroi formulário chamador do picklist
    PL1.Tipo = CRPLst80.crEnumTipoPickList.PL_NADA
    PL1.Indice = Index

    Select Case Index

      Case 1

        '----- Alimenta PL_NADA com opções
        PL1.Tipo = CRPLst80.crEnumTipoPickList.PL_NADA
        PL1.Titulo = "Recibos de Pagamento"
        PL1.Campo1 = "rldCodDetal"
        PL1.Campo2 = "rldDenominacao"
        PL1.Sql = "RELDOC_DETAL WHERE rldCodIdent='RECPAGTO'"
        PL1.SqlOrdCod = "ORDER BY rldCodDetal ASC"
        PL1.SqlOrdAlfa = "ORDER BY rldDenominacao ASC"

      Case 2

        '---- Assinala a opção Colaborador
        optOpcRel(1).Value = True

        '----- verifica se alguma folha foi marcada
        J = grCot.Rows - 1

        I = 0

        For K = 1 To J

          grCot.Row = K

          grCot.Col = 2

          If grCot.CellPicture Is picOk.Picture Then

            '----- Soma 1 ao contador de folhas selecionadas
            I = I + 1

          End If

        Next K

        '----- Verifica se alguma folha foi selecionada
        I = 0

        For K = 1 To J

          grCot.Row = K
          grCot.Col = 2

          If grCot.CellPicture Is picOk.Picture Then

            '--------- Soma 1 ao contador de folhas selecionadas
            I = I + 1

            '--------- Pega o nro da folha para que possamos colocar como parâmetro
            grCot.Col = 0
            ' When several rows are marked, the last marked row supplies the sheet code and start
            ' date.
            M = InStr(grCot.Text, ".")
            sCodFolhaSec1 = VB.Left(grCot.Text, M - 1) & VB.Right(grCot.Text, 2)
            grCot.Col = 3
            sDtRefOper = grCot.Text

            grCot.Col = 4
            grCot.Col = 5

          End If

        Next K

        '----- Se não há folha marcada então desativa outras facilidades
        If I = 0 Then

          '========================
          '----- | 267 | 16 | Nenhuma Folha foi Selecionada
          '========================
          oErr.CR_Msg(267, 16, "Crítica")

          '----- muda para setinha do mouse
          Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

          Exit Sub

        End If

        '----- Monta Sql

        PL1.Titulo = "Matrículas (Selecione na Coluna Matrícula)"
        PL1.Campo1 = "fihNroMatrExterno"
        PL1.Campo2 = "fihNomeExtenso"

        If HSIS.BDClasse = 0 Then
          PL1.Campo3 = "fihCodPessoa"
        Else
          PL1.Campo3 = "fihCodPessoa"
        End If

        PL1.TituloCol3 = "Cód. Interno"
        PL1.TituloCol1 = "Matrícula"
        PL1.TituloCol2 = "Nome"

        sSql = "FICHAFINANC_HEADER"
        sSql = sSql & " WHERE fihCodEmpresa ='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        ' A branch must be selected. ListIndex -1 makes ItemData fail.
        sSql = sSql & " AND fihNroFilial = " & cbFilial.ItemData(cbFilial.ListIndex)
        sSql = sSql & " AND fihCodAgrupMatr = '" & Replace(F_movCodAgrupMatr, "'", "''") & "'"
        ' The mask excludes literals, so Text holds the digits without the slash and is compared
        ' as a number, unquoted.
        sSql = sSql & " AND fihDataCompet = " & txeCompet.Text
        sSql = sSql & " AND fihDtInicVigencia = " & oLib.CR_FormatData(sDtRefOper, HSIS.BDClasse)
        sSql = sSql & " AND fihTipoFolhaSecund = '" & Replace(sCodFolhaSec1, "'", "''") & "'"

        PL1.Sql = sSql

        PL1.SqlOrdCod = "ORDER BY fihNroMatrExterno ASC"
        PL1.SqlOrdAlfa = "ORDER BY fihNomeExtenso ASC"

    End Select

    PL1.Ativa()

    '----- muda para setinha do mouse
    Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

  End Sub

  Private Sub optOpcRel_Click(ByRef Index As Short)

    '----- Verifica Opção Geral
    Select Case Index
      Case 0
        ' Choosing the general option clears the worker and its name.
        txMatric.Text = ""
        Label16.Caption = ""
    End Select

  End Sub

  Private Sub txeCompet_Change() Handles txeCompet.Change

    '----- Inibe/Desabilita Botão Busca Folhas se Campo
    '----- for Limpo.
    If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet) = "" Then
      cmdBuscaFolhas.Enabled = False
      With grCot
        .Rows = 1
        ' Setting Rows to 1 drops every data row together with its mark. Blank filler rows are
        ' then added back to the grid height.
        .Rows = CInt(.Height / 230)
      End With
    Else
      cmdBuscaFolhas.Enabled = True
    End If

  End Sub

  Private Sub sImprime()

    Dim Pilha As New System.Collections.Generic.Stack(Of Integer)

    '---- Variáveis Locais
    Dim I, J, K, M, iPos As Short

    Dim sNomeRel As String = String.Empty
    Dim sMsgErro As String
    Dim sMsgErro_2 As String
    Dim sFiltro As String

    Dim sSubreportName As String = String.Empty
    Dim iNroSubreports As Short = 0


    '----- Verifica se foi preenchido o Nome do Relatório
    If txNmRel.Text = "" Then

      '=======================
      '----- | 24  | 64 | Modelo de Relatório não foi Informado.
      '=======================
      oErr.CR_Msg(24, 64, "Crítica")
      ' cmdPlst(1) is the button that opens the receipt template picklist.
      cmdPlst(1).SetFocus()
      Exit Sub

    End If

    '----- Seta o cursor para Hour Glass
    Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

    '----- Seta as propriedades do Crystal Reports
    CR_s77SetRPreviewDim(Report1, Me.Caption)

    '----- Reset Subrelatório
    Report1.SubreportToChange = ""

    '----- Execução do Logon
    Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

    '----- Obtém o nome do Relatório selecionado
    sNomeRel = oModObj.CR_f76GetNomeExtRel("RECPAGTO", semdCodRelat)

    '----- verifica se alguma folha foi marcada
    J = grCot.Rows - 1
    I = 0

    For K = 1 To J
      grCot.Row = K
      grCot.Col = 2
      If grCot.CellPicture Is picOk.Picture Then
        I = I + 1 ' Soma 1 ao contador de folhas selecionadas
      End If
    Next K

    ' The arrays are sized to the marked count and filled from index 1, so index 0 stays unused.
    ReDim vtCodFolha(I)
    ReDim vtDtInicVigencia(I)
    ReDim vtDtFimVigencia(I)
    ReDim vtTpFol(I)
    ReDim vtCaracFolha(I)

    '----- Verifica se alguma folha foi selecionada
    I = 0

    For K = 1 To J
      grCot.Row = K
      grCot.Col = 2
      If grCot.CellPicture Is picOk.Picture Then
        '--------- Soma 1 ao contador de folhas selecionadas
        I = I + 1
        '--------- Pega o nro da folha para que possamos colocar como parâmetro
        grCot.Col = 0
        iPos = InStr(grCot.Text, ".")
        ' Column 0 must contain a dot. "12.05" becomes "12" plus the last two characters, giving
        ' "1205". Without a dot, InStr gives 0 and Left receives -1.
        vtCodFolha(I) = VB.Left(grCot.Text, iPos - 1) & VB.Right(grCot.Text, 2)
        grCot.Col = 3
        vtDtInicVigencia(I) = grCot.Text
        grCot.Col = 4
        vtDtFimVigencia(I) = grCot.Text
        grCot.Col = 5
        M = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, Trim(vtCodFolha(I)))
        vtTpFol(I) = M
        vtCaracFolha(I) = CR_fCaracFolhaNum(grCot.Text, M)
      End If
    Next K

    '----- Se não há folha marcada então desativa outras facilidades
    If I = 0 Then
      '========================
      '----- | 267 | 16 | Nenhuma Folha foi Selecionada
      '========================
      oErr.CR_Msg(267, 16, "Crítica")
      Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
      Exit Sub
    End If

    '----- Monta String de Seleção
    sMsgErro = ""
    sMsgErro_2 = ""

    ' The current-company condition is added for both options (general and by worker).
    sMsgErro = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & HSIS.CodEmpresa & "' AND "

    '----- Para melhorar acesso ao Banco
    sMsgErro = sMsgErro & "{FICHAFINANC_HEADER.fihDataCompet} =" & txeCompet.Text

    '------------ Matrícula <C>
    If optOpcRel(1).Value = True Then

      ' The person code is looked up again from the typed matrícula, replacing any value set by
      ' the picklist. An empty box gives Val 0.
      lCodPessoa = oModObj.CR_f76GetCodPessoa(HSIS.CodEmpresa, Val(txMatric.Text))

      sMsgErro = sMsgErro & " and {FICHAFINANC_HEADER.fihCodPessoa} =" & CStr(lCodPessoa)

    End If

    '----- Monta a String do Filtro Referente às Folhas
    J = VB6ArrayMethods.UBound6(vtCodFolha, 1)
    For I = 1 To J
      If I = 1 Then
        ' With two sheets, "1205" of type 1 and "1300" of type 2, this builds: AND
        ' (({fihTipoFolhaSecund} = '1205' AND {fihDtInicVigencia} = Date(y,m,d) AND
        ' {fihDtFimVigencia} = Date(y,m,d) AND {fihCaracFolha} = n) OR ({fihTipoFolhaSecund} =
        ' '1300' AND {fihCaracFolha} = n)).
        sMsgErro = sMsgErro & " AND (({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtCodFolha(I) & "'"
        ' Type 2 sheets match on code and characteristic only. Every other type must also match
        ' both validity dates.
        If vtTpFol(I) <> 2 Then
          ' Year, Month and Day convert the grid text using the current culture, so columns 3 and
          ' 4 must hold dates in that format.
          sMsgErro = sMsgErro & _
                     " AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(" & _
                     CStr(VB.Year(vtDtInicVigencia(I))) & "," & _
                     CStr(VB.Month(vtDtInicVigencia(I))) & "," & _
                     CStr(VB.Day(vtDtInicVigencia(I))) & ")"
          sMsgErro = sMsgErro & _
                       " AND {FICHAFINANC_HEADER.fihDtFimVigencia} = Date(" & _
                       CStr(VB.Year(vtDtFimVigencia(I))) & "," & _
                       CStr(VB.Month(vtDtFimVigencia(I))) & "," & _
                       CStr(VB.Day(vtDtFimVigencia(I))) & ")"
        End If
        sMsgErro = sMsgErro & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & CStr(vtCaracFolha(I)) & ")"
      Else
        sMsgErro = sMsgErro & " OR ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtCodFolha(I) & "'"
        If vtTpFol(I) <> 2 Then
          sMsgErro = sMsgErro & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} = Date(" & _
                     CStr(VB.Year(vtDtInicVigencia(I))) & "," & _
                     CStr(VB.Month(vtDtInicVigencia(I))) & "," & _
                     CStr(VB.Day(vtDtInicVigencia(I))) & ")"
          sMsgErro = sMsgErro & " AND {FICHAFINANC_HEADER.fihDtFimVigencia} = Date(" & _
                     CStr(VB.Year(vtDtFimVigencia(I))) & "," & _
                     CStr(VB.Month(vtDtFimVigencia(I))) & "," & _
                     CStr(VB.Day(vtDtFimVigencia(I))) & ")"
        End If
        sMsgErro = sMsgErro & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & CStr(vtCaracFolha(I)) & ")"
      End If
    Next I
    ' Closes the "((" opened for the first sheet. UBound is at least 1 here, because the no-sheet
    ' case has already left.
    If VB6ArrayMethods.UBound6(vtCodFolha, 1) > 0 Then
      sMsgErro = sMsgErro & ")"
    End If

    sMsgErro_2 = sMsgErro


    '----- Obtém a restrição do relatório
    sFiltro = CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", oModObj.CR_TipoRestricao)

    '----- Acrescenta restrição de segurança para empresa/filial/lotação
    sMsgErro = sMsgErro & sFiltro
    ' sFiltro is appended with no connector, so it must carry its own leading AND or be empty.
    sMsgErro_2 = sMsgErro_2 & sFiltro

    Report1.ReportFileName = sNomeRel

    For J = 0 To Report1.GetNSubreports() - 1

      sSubreportName = Report1.GetNthSubreportName(J)

      ' Each subreport is logged on separately, and SubreportToChange chooses which one. After the
      ' loop it is reset to the main report.
      Report1.SubreportToChange = sSubreportName

      '----- Execução do Logon no subreport selecionado
      Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

    Next J

    Report1.SubreportToChange = ""

    ' Only sMsgErro_2 reaches the report.
    Report1.SelectionFormula = sMsgErro_2

    ' A False result leaves the report's error code in CodErro.
    If Not Report1.Action(1) Then


      Select Case Report1.CodErro

        Case 20504

          oErr.CR_Msg(218, 16, "Impressão")


        Case 20506

          oErr.CR_Msg(216, 16, "Impressão")

        Case 20510

          ' Error 20510 goes through Passa_Fml, which clears formulas 0 to 13 and jumps back to
          ' Retorno_Fml. The print is not run again afterwards, and iNroSubreports is local, so it
          ' starts at 0 on every call.
          If iNroSubreports = 0 Then

            ' Pilha stands in for GoSub/Return: push a return id, jump, and Passa_Fml pops the id
            ' to choose the label to jump back to. A new return point needs its own id and Case
            ' there.
            Pilha.Push(1)

            GoTo Passa_Fml

Retorno_Fml:

            iNroSubreports = 1

          Else

            oErr.CR_Msg(217, 64, "Impressão")

          End If

        Case Else

          Dim Ret As Short = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)


      End Select

    End If

    CR_sResetProgresso()

    '----- Seta o cursor para o Default
    Me.Refresh()
    Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    Exit Sub

' Reachable only by GoTo, because the Exit Sub above ends the normal path.
Passa_Fml:

    '----- Limpa os Parâmetros USADOS
    For I = 0 To 13
      Report1.SetFormula("", I)
    Next

    ' An empty stack means Passa_Fml was reached without a pushed id. Error 3 is VB's "Return
    ' without GoSub".
    If Pilha.Count = 0 Then Err.Raise(3)

    Select Case Pilha.Pop

      Case 1

        GoTo Retorno_Fml

      Case Else

    End Select

  End Sub

  Private Sub txMatric_Change() Handles txMatric.Change
    ' Typing in the matrícula box switches to the per-worker option.
    If txMatric.Text <> "" Then optOpcRel(1).Value = True
  End Sub

  Private Sub txMatric_Click() Handles txMatric.Click
    ' Clicking in the matrícula box switches to the per-worker option.
    optOpcRel(1).Value = True
  End Sub

  Private Sub txMatric_KeyPress(ByRef KeyAscii As Short) Handles txMatric.KeyPress

    '+------------------------------------------------------------------------------+
    '¦                    D E C L A R A C O E S   G E R A I S                       ¦
    '+------------------------------------------------------------------------------+

    Dim sSql As String = String.Empty
    Dim I, J, K, M As Short

    Dim sCodFolhaSec1 As String = String.Empty
    Dim sDtRefOper As String = String.Empty

    On Error Resume Next

    optOpcRel(1).Value = True

    If KeyAscii = 13 Then

      ' Clearing KeyAscii consumes Enter so the textbox does not act on it.
      KeyAscii = 0

      '----- Verifica se o Código da Matrícula é válida
      If Not VB6Methods.IsNumeric6(txMatric.Text) Or Val(txMatric.Text) = 0 Then

        '==========================
        '--| 24 | 16 | Criticar campo Matrícula. Preenchimento obrigatório.///
        '==========================
        oErr.CR_Msg(24, 16, "Crítica")

        txMatric.Text = ""
        Label16.Caption = ""
        txMatric.SetFocus()
        vM = 0
        Exit Sub

      End If

      '----- verifica se alguma folha foi marcada
      J = grCot.Rows - 1

      I = 0

      For K = 1 To J

        grCot.Row = K

        grCot.Col = 2

        If grCot.CellPicture Is picOk.Picture Then

          '----- Soma 1 ao contador de folhas selecionadas
          I = I + 1

        End If

      Next K

      '----- Verifica se alguma folha foi selecionada
      I = 0

      For K = 1 To J

        grCot.Row = K
        grCot.Col = 2

        If grCot.CellPicture Is picOk.Picture Then

          '--------- Soma 1 ao contador de folhas selecionadas
          I = I + 1

          '--------- Pega o nro da folha para que possamos colocar como parâmetro
          grCot.Col = 0
          ' When several rows are marked, the last marked row supplies the sheet code and start
          ' date.
          M = InStr(grCot.Text, ".")
          sCodFolhaSec1 = VB.Left(grCot.Text, M - 1) & VB.Right(grCot.Text, 2)
          grCot.Col = 3
          sDtRefOper = grCot.Text

          grCot.Col = 4
          grCot.Col = 5

        End If

      Next K

      '----- Se não há folha marcada então desativa outras facilidades
      If I = 0 Then

        '=======================================
        '----- | 267 | 16  | Nenhuma Folha foi Selecionada
        '=======================================
        oErr.CR_Msg(267, 16, "Crítica")

        '----- muda para setinha do mouse
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub

      End If


      '----- Checa a Integridade da Matrícula
      F_movCodPessoa = -1
      F_movCodPessoa = oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, CShort(If(P_InsNumMatr = 1, 0, I_iNroFilial)), F_movCodAgrupMatr, 0, CLng(txMatric.Text), 2, 2)

      ' -1 means no person matches this matrícula under the current grouping.
      If F_movCodPessoa = -1 Then

        oErr.CR_Msg(128, 16, "Crítica")

        txMatric.Text = ""
        Label16.Caption = ""
        txMatric.SetFocus()

        F_movMatricula = 0

        vM = 0

        Exit Sub

      End If

      '----- Monta Sql

      sSql = "SELECT fihCodPessoa FROM FICHAFINANC_HEADER"
      sSql = sSql & " WHERE fihCodEmpresa ='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
      ' A branch must be selected. ListIndex -1 makes ItemData fail.
      sSql = sSql & " AND fihNroFilial = " & cbFilial.ItemData(cbFilial.ListIndex)
      sSql = sSql & " AND fihCodAgrupMatr = '" & Replace(F_movCodAgrupMatr, "'", "''") & "'"
      sSql = sSql & " AND fihDataCompet = " & txeCompet.Text

      sSql = sSql & " AND fihDtInicVigencia = " & oLib.CR_FormatData(sDtRefOper, HSIS.BDClasse)

      sSql = sSql & " AND fihTipoFolhaSecund = '" & Replace(sCodFolhaSec1, "'", "''") & "'"


      ' The worker must have a header row in the last marked sheet, in this month and branch, not
      ' merely exist.
      sSql = sSql & " AND fihCodPessoa = " & F_movCodPessoa

      '----- Verifica Existência da Matrícula
      Dim rsMatric As ADODB.Recordset
      ' Only EOF is read, to test whether a row exists.
      rsMatric = HSIS.BDConexao.Execute(sSql, , 0)

      If Not rsMatric.EOF Then

        Label16.Caption = oModObj.CR_fGetNomePessoa(CInt(txMatric.Text))
        F_movMatricula = CInt(txMatric.Text)
        rsMatric.Close()

      Else

        rsMatric.Close()

        oErr.CR_Msg(128, 16, "Crítica")

        txMatric.Text = ""
        Label16.Caption = ""
        txMatric.SetFocus()
        F_movMatricula = 0
        vM = 0

        Exit Sub

      End If

      txMatric.SetFocus()

    End If

  End Sub
End Class
