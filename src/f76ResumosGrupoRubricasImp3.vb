' Windows form that lists the payroll sheets (folhas) for a range of competences chosen by the
' user, and keeps related options and exchange-rate fields in step. The search button checks both
' competence boxes and turns each one into a number. It then fills a parameter recordset with the
' company and that range and walks it row by row. As it goes, it writes code, name, competence,
' validity dates and a characteristic label into the grid, skipping sheets the user's profile may
' not handle. The exchange-rate button passes the chosen indicator through shared F_REM fields to
' a modal quote form, then reads the result back from the same fields into the quote boxes.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class f76ResumosGrupoRubricasImp3
    Inherits VBLibrary.VB6Form

    Private llCompetencia As Integer
    Dim vtCodFolha() As String
    Dim vtCompetencia() As Integer
    Dim vtCodFolhaSec() As String
    ''' <summary>
    ''' Declared without a type, so each element is an Object.
    ''' </summary>
    Dim vtDtInicVigencia()
    Dim vtDtFimVigencia()
    Dim vtTpFol() As Short
    Dim vtCaracFolha() As Short


    'Usado para fazer o acumulo total de cada lotação

#Region "Objetos adicionados no DesignTime (Windows Form Designer)"
    Friend WithEvents cmdPLst_007 As VBLibrary.VB6CommandButton
    Friend WithEvents txtCodUnidade As VBLibrary.VB6TextBox
    Friend WithEvents CmdDesTodasFolhas As VBLibrary.VB6CommandButton
    Friend WithEvents CmdSelTodasFolhas As VBLibrary.VB6CommandButton
    Friend WithEvents CMDialog1_old As VBLibrary.VB6CommonDialog
    Friend WithEvents Frame10 As VBLibrary.VB6Frame
    Public WithEvents ChkExpTxt As VBLibrary.VB6CheckBox
    Public WithEvents chk19Colunas As VBLibrary.VB6CheckBox
    Friend WithEvents Frame2 As VBLibrary.VB6Frame
    Friend WithEvents optOpc_005 As VBLibrary.VB6OptionButton
    Friend WithEvents optOpc_004 As VBLibrary.VB6OptionButton
    Friend WithEvents optOpc_000 As VBLibrary.VB6OptionButton
    Friend WithEvents optOpc_001 As VBLibrary.VB6OptionButton
    Friend WithEvents optOpc_002 As VBLibrary.VB6OptionButton
    Friend WithEvents optOpc_003 As VBLibrary.VB6OptionButton
    Friend WithEvents cbGrupo As VBLibrary.VB6ComboBox
    Friend WithEvents Frame4 As VBLibrary.VB6Frame
    Friend WithEvents OptAb_000 As VBLibrary.VB6OptionButton
    Friend WithEvents OptAb_001 As VBLibrary.VB6OptionButton
    Friend WithEvents Picture1 As VBLibrary.VB6PictureBox
    Friend WithEvents Label21 As VBLibrary.VB6Label
    Friend WithEvents Label20 As VBLibrary.VB6Label
    Friend WithEvents chkTotal As VBLibrary.VB6CheckBox
    Friend WithEvents chkSelLotac As VBLibrary.VB6CheckBox
    Friend WithEvents Frame9 As VBLibrary.VB6Frame
    Friend WithEvents txDataPgto_000 As VBLibrary.VB6MaskEdBox
    Friend WithEvents txDataPgto_001 As VBLibrary.VB6MaskEdBox
    Friend WithEvents Label19 As VBLibrary.VB6Label
    Friend WithEvents Label11 As VBLibrary.VB6Label
    Friend WithEvents picOk As VBLibrary.VB6PictureBox
    Friend WithEvents Frame8 As VBLibrary.VB6Frame
    Friend WithEvents cmdBuscaFolhas As VBLibrary.VB6CommandButton
    Friend WithEvents txeCompet_000 As VBLibrary.VB6MaskEdBox
    Friend WithEvents txeCompet_001 As VBLibrary.VB6MaskEdBox
    Friend WithEvents Label18 As VBLibrary.VB6Label
    Friend WithEvents Label17 As VBLibrary.VB6Label
    Friend WithEvents chkMO As VBLibrary.VB6CheckBox
    Friend WithEvents txCodGRPS As VBLibrary.VB6TextBox
    Friend WithEvents cmdPLst_006 As VBLibrary.VB6CommandButton
    Friend WithEvents chkPagNova As VBLibrary.VB6CheckBox
    Friend WithEvents Frame7 As VBLibrary.VB6Frame
    Friend WithEvents cmdPLst_005 As VBLibrary.VB6CommandButton
    Friend WithEvents txSubDvCC As VBLibrary.VB6TextBox
    Friend WithEvents opEstrCC_001 As VBLibrary.VB6OptionButton
    Friend WithEvents opEstrCC_000 As VBLibrary.VB6OptionButton
    Friend WithEvents txNomeCentroCusto As VBLibrary.VB6TextBox
    Friend WithEvents cmdPLst_003 As VBLibrary.VB6CommandButton
    Friend WithEvents Frame6 As VBLibrary.VB6Frame
    Friend WithEvents opCriQbr_001 As VBLibrary.VB6OptionButton
    Friend WithEvents opCriQbr_000 As VBLibrary.VB6OptionButton
    Friend WithEvents opCriQbr_002 As VBLibrary.VB6OptionButton
    Friend WithEvents Frame5 As VBLibrary.VB6Frame
    Friend WithEvents ChkAgrupCPF As VBLibrary.VB6CheckBox
    Friend WithEvents opOrdem_003 As VBLibrary.VB6OptionButton
    Friend WithEvents opOrdem_002 As VBLibrary.VB6OptionButton
    Friend WithEvents opOrdem_001 As VBLibrary.VB6OptionButton
    Friend WithEvents opOrdem_000 As VBLibrary.VB6OptionButton
    Friend WithEvents Frame1 As VBLibrary.VB6Frame
    Friend WithEvents opRel_001 As VBLibrary.VB6OptionButton
    Friend WithEvents opRel_000 As VBLibrary.VB6OptionButton
    Friend WithEvents cmdPLst_000 As VBLibrary.VB6CommandButton
    Friend WithEvents cmdPLst_004 As VBLibrary.VB6CommandButton
    Friend WithEvents Frame3 As VBLibrary.VB6Frame
    Friend WithEvents opRes_003 As VBLibrary.VB6OptionButton
    Friend WithEvents ChkDesprezaFilial As VBLibrary.VB6CheckBox
    Friend WithEvents opRes_000 As VBLibrary.VB6OptionButton
    Friend WithEvents opRes_001 As VBLibrary.VB6OptionButton
    Friend WithEvents opRes_002 As VBLibrary.VB6OptionButton
    Friend WithEvents subTitulo As VBLibrary.VB6TextBox
    Friend WithEvents txDenomGrupo As VBLibrary.VB6TextBox
    Friend WithEvents PL1 As CRPLst80.PL
    Friend WithEvents frMoedaAlt As VBLibrary.VB6Frame
    Friend WithEvents cmdPLst_002 As VBLibrary.VB6CommandButton
    Public WithEvents txCodIndic As VBLibrary.VB6TextBox
    Friend WithEvents cmdCotacao As VBLibrary.VB6CommandButton
    Public WithEvents txValorCotac As VBLibrary.VB6TextBox
    Public WithEvents txMultiplCotac As VBLibrary.VB6TextBox
    Public WithEvents txDivisCotac As VBLibrary.VB6TextBox
    Public WithEvents txNomeIndic As VBLibrary.VB6TextBox
    Public WithEvents txeDataCotac As VBLibrary.VB6MaskEdBox
    Friend WithEvents Label1 As VBLibrary.VB6Label
    Friend WithEvents Label3 As VBLibrary.VB6Label
    Friend WithEvents Label4 As VBLibrary.VB6Label
    Friend WithEvents Label5 As VBLibrary.VB6Label
    Friend WithEvents Label6 As VBLibrary.VB6Label
    Friend WithEvents Label8 As VBLibrary.VB6Label
    Friend WithEvents frEstrLot As VBLibrary.VB6Frame
    Friend WithEvents chkSubDiv As VBLibrary.VB6CheckBox
    Friend WithEvents cmdPLst_001 As VBLibrary.VB6CommandButton
    Friend WithEvents txSubDvLot As VBLibrary.VB6TextBox
    Friend WithEvents opEstrLot_001 As VBLibrary.VB6OptionButton
    Friend WithEvents opEstrLot_000 As VBLibrary.VB6OptionButton
    Public WithEvents grCot As VBLibrary.VB6MSFlexGrid
    Friend WithEvents txNomeLotacao As VBLibrary.VB6TextBox
    Friend WithEvents cbFilial As VBLibrary.VB6ComboBox
    Friend WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Friend WithEvents Label22 As VBLibrary.VB6Label
    Friend WithEvents Label16 As VBLibrary.VB6Label
    Friend WithEvents Label15 As VBLibrary.VB6Label
    Friend WithEvents Label12 As VBLibrary.VB6Label
    Friend WithEvents Shape1 As VBLibrary.VB6Shape
    Friend WithEvents Label14 As VBLibrary.VB6Label
    Friend WithEvents Label13 As VBLibrary.VB6Label
    Friend WithEvents Label10 As VBLibrary.VB6Label
    Friend WithEvents Label9 As VBLibrary.VB6Label
    Friend WithEvents Label2 As VBLibrary.VB6Label
    Friend WithEvents Label7 As VBLibrary.VB6Label
#End Region

#Region "Rotinas adicionadas no DesignTime (Windows Form Designer)"


    Private Sub chk19Colunas_Click() Handles chk19Colunas.Click
        ' The text-export box can only be used while the 19-column box is checked, and unchecking
        ' also clears it, so no export choice stays set with the box disabled.
        If chk19Colunas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
            ChkExpTxt.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            ChkExpTxt.Enabled = False
        Else
            ChkExpTxt.Enabled = True
        End If
    End Sub

    Private Sub cmdBuscaFolhas_Click() Handles cmdBuscaFolhas.Click
        Dim RSTemp As o77ParametroCalculo = New o77ParametroCalculo
        Dim sAux As Short
        Dim iAux As Short
        Dim iAuxFil As Short
        Dim iCount As Short
        Dim lCompetIni As Integer
        Dim lCompetFim As Integer

#If RDSERVER = 0 Then
        'A FUNÇÃO CR_fValidaCompetencia RETORNA entcrValCompeOK=0
        If CR77Lib.oLib.CR_fValidaCompetencia(CStr(txeCompet(0).Text)) <> 0 Then
            ' Validation happens before the error handler is installed. A bad start competence
            ' shows the message, puts focus back on that box and leaves the grid untouched.
            iAux = CR77Lib.oErr.CR_Msg(535, (16), "Crítica")
            txeCompet(0).SetFocus()
            Exit Sub
        End If
        ' The end competence gets the same check, so both boxes must pass before any query runs.
        If CR77Lib.oLib.CR_fValidaCompetencia(CStr(txeCompet(1).Text)) <> 0 Then
            iAux = CR77Lib.oErr.CR_Msg(535, (16), "Crítica")
            txeCompet(1).SetFocus()
            Exit Sub
        End If
        ' Joins characters 1–4 with characters 6–7 and skips the separator at position 5, so text
        ' "1234/56" becomes the number 123456.
        lCompetIni = Val(Mid(txeCompet(0).Text, 1, 4) & Mid(txeCompet(0).Text, 6, 2))
        lCompetFim = Val(Mid(txeCompet(1).Text, 1, 4) & Mid(txeCompet(1).Text, 6, 2))

        ' From here on, any runtime error goes to TrataErros, which always ends at fim so the
        ' pointer and the recordset are reset.
        On Error GoTo TrataErros 'Rotina de tratamento local de erros
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        With grCot
            ' Setting Rows to 1 clears every previous data row first, and then the grid gets
            ' Height divided by 235 rows. A height of 2350 gives 10 rows.
            .Rows = 1
            .Rows = .Height / 235
        End With
        'Seleciona as folhas para processamento (a princípio todas)
        With RSTemp
            ' Connection, company and the competence range with step 1 are all set on the object
            ' before MontaSet builds and fills the set.
            CR77LibLogin.SetaConexao(.BD)
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .CompetInicial = lCompetIni
            .CompetFinal = lCompetFim
            .IntervCompet = 1
            .ValidFolha = 0
            .MontaSet() 'Cria e Popula o RecordSet
        End With

        'Percorre com a Competência
        iCount = 1
        ' The loop goes on while Retorno stays 0, and each pass, written or skipped, reaches
        ' LeProximo, so the set always advances.
        While RSTemp.Retorno = 0
            If F_REM.F_Opcoes.VincEspFolhaUsr Then 'O usuário possui restrição de Acesso às Tabelas de Folha?
                ' Sheets that fail the profile check jump straight to the read of the next row
                ' without using a grid row, so iCount counts only the rows shown.
                If Not CR77Lib.oModObj.CR_f76VerifPerfilFolha(RSTemp.CodFolha) Then 'Pode manipular a folha atual? Se não pode, pula para o próximo
                    GoTo GetProximaFolha
                End If
            End If

            'Escreve os dados nas colunas...
            grCot.Row = iCount
            grCot.Col = 0
            grCot.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            ' Column 0 holds the sheet code as two groups of two digits; with this pattern, code
            ' 102 shows as 01.02.
            grCot.Text = VBLibrary.VB6Methods.Format6(RSTemp.CodFolha, "0#\.0#", 0, 0)
            grCot.Col = 1
            grCot.Text = CR77Lib.oModObj.CR_fGetNomeFolha(CR77Lib.P_EmpTpFolha, RSTemp.CodFolha)

            'ARMAZENA TIPO DE FOLHA - CAMPO "Tipo de folha" DAS TABELAS TClasseCálc_Aux
            iAuxFil = CR77Lib.oModObj.CR_fGetTipoFolha(CR77Lib.P_EmpTpFolha, RSTemp.CodFolha) 'A - Ativo; S - Sec; C - Cons; R-Rescisão

            grCot.Col = 2
            grCot.ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            ' Column 2 is written empty for every listed sheet.
            grCot.Text = ""
            grCot.Col = 3
            grCot.ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            ' The competence number is split as four digits, a slash and two digits, so 123456
            ' shows as 1234/56.
            grCot.Text = VBLibrary.VB6Methods.Format6(RSTemp.DataCompetencia, "000#\/0#", 0, 0)
            grCot.Col = 4
            grCot.ColAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            grCot.Text = VBLibrary.VB6Methods.Format6(RSTemp.DtInicVigencia, "dd/mm/yyyy", 0, 0)
            grCot.Col = 5
            grCot.ColAlignment(5) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            grCot.Text = VBLibrary.VB6Methods.Format6(RSTemp.DtFimVigencia, "dd/mm/yyyy", 0, 0)
            grCot.Col = 6
            grCot.ColAlignment(6) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            grCot.Text = CR77Lib.CR_fCaracFolhaLit(RSTemp.CaracFolha, iAuxFil)

            'Incrementa o Contador (1a.Coluna "0")
            iCount += 1

            'Controla o 'Nro de Linhas' existentes no objeto de Lista
            If iCount > grCot.Rows - 1 Then
                grCot.Rows = iCount + 1
            End If

GetProximaFolha:
            RSTemp.LeProximo()
        End While

        ' iCount still being 1 means no row was written, either because the set was empty or
        ' because every sheet was filtered out. The placeholder text then goes into row 1, column
        ' 1.
        If iCount = 1 Then 'Não achou...
            grCot.Row = 1
            grCot.Col = 1
            grCot.Text = "<tabela vazia>"
        End If
        grCot.Enabled = True

' Reached both after a normal run and from the error handler, so the recordset is released and the
' cursor and mouse pointer are reset either way.
fim:
        RSTemp = Nothing
        grCot.Row = 1 'Coloca o cursor na 1a. linha
        grCot.Col = 0 'Coloca o cursor na 1a. coluna
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErros:
        ' The handler decides the outcome. A return of 5 retries from the statement after the
        ' failing one; any other value leaves through fim.
        sAux = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
        If sAux = 5 Then
            Resume Next
        End If
        Resume fim
#End If
    End Sub


    Private Sub cmdCotacao_Click() Handles cmdCotacao.Click
        ' The indicator code and name go into shared F_REM fields because those fields are how the
        ' quote form receives its input.
        F_REM.F_ratCodIndic = txCodIndic.Text
        F_REM.F_ratNomeIndic = txNomeIndic.Text
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' Shows the form modally, so the lines below run only after it closes, once it has set or
        ' left the F_REM quote fields.
        f76Cotacao.Show(1, Nothing)
        VBLibrary.VB6Methods.DoEvents6()

        ' A non-empty F_DataCotacao fills date, value, multiplier and divisor from the shared
        ' fields. An empty one clears all four boxes, so no quote values stay from an earlier
        ' choice.
        If F_REM.F_DataCotacao <> "" Then
            txeDataCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_DataCotacao, "dd/mm/yyyy", 0, 0)
            txValorCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_ValorCotacao, "#,###,##0.00", 0, 0)
            txMultiplCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_MultCotacao, "#,###,##0.00", 0, 0)
            txDivisCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_DivCotacao, "#,###,##0.00", 0, 0)
        Else
            txeDataCotac.Text = ""
            txValorCotac.Text = ""
            txMultiplCotac.Text = ""
            txDivisCotac.Text = ""
        End If
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

#End Region

End Class
