' Fills the grid grCot with one row per folha that o77ParametroCalculo returns for the competence
' range typed in mskCompetIni and mskCompetFim. When F_REM.F_Opcoes.VincEspFolhaUsr is set, it
' skips folhas the user's profile does not pass. A second handler opens f76Cotacao modally after
' copying the indicator code and name into shared F_REM fields. It then fills the quote fields
' from other F_REM fields that are read once the dialog closes. A third handler clears every
' selection in lstTipoPessoa.
Option Strict Off
Option Explicit On

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f77RelResumosColunavel
    Inherits VBLibrary.VB6Form

    Private vFolha() As TFolha
    Private iCodGrupo As Short
    Private iParametroLotacao As Short
    Private iParametroCentroCusto As Short

    Private components As System.ComponentModel.IContainer
    Public mskDataPgto As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public mskCompet As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
    Public opGrupo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public mskDataATS As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
    Public opEstrCC As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTpRes As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opCriQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opEstrLot As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    ''' <summary>
    ''' Checks both competences before touching the grid. If either fails CR_fValidaCompetencia, it
    ''' shows message 535, puts focus on the bad field and leaves the grid unchanged.
    ''' </summary>
    Private Sub cmdBuscaFolhas_Click() Handles cmdBuscaFolhas.Click
        ' Used as a cursor: MontaSet opens the set, the loop runs while Retorno stays 0, and
        ' LeProximo advances it. Row 0 of grCot is the header, so writing starts at h = 1. The
        ' grid is pre-sized to Height/235 rows and grows one row past h when needed. For example,
        ' a Height of 2350 gives 10 rows (0 to 9); after the ninth folha, h becomes 10, so Rows is
        ' set to 11.
        Dim oParamCalc As o77ParametroCalculo
10000:      On Error GoTo LbErro
10005:      oParamCalc = New o77ParametroCalculo
10010:      Dim k, h, w As Short
10015:      Dim j As Short
10020:      Dim i As Short

10025:      If (CR77Lib.oLib.CR_fValidaCompetencia(mskCompetIni.Text) <> 0) Then
10030:          CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
10035:          mskCompetIni.SetFocus()
10040:          Exit Sub
10045:      End If

10050:      If (CR77Lib.oLib.CR_fValidaCompetencia(mskCompetFim.Text) <> 0) Then
10055:          CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
10060:          mskCompetFim.SetFocus()
10065:          Exit Sub
10070:      End If


10075:      Me.MousePointer = 11

10080:      With grCot
10085:          .Rows = 1
10090:          .Rows = grCot.Height / 235
10095:      End With


        'Folhas / Data Pagto
10100:      With oParamCalc
10105:          CR77LibLogin.SetaConexao(.BD)
10110:          .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
10115:          .CompetInicial = CRLib80.CRBiblioteca.GetTextBoxValue(Me.mskCompetIni)
10120:          .CompetFinal = CRLib80.CRBiblioteca.GetTextBoxValue(Me.mskCompetFim)
10125:          .IntervCompet = 1
10130:          .ValidFolha = 0
10135:          .MontaSet()

10140:          h = 1
10145:          While .Retorno = 0
                '
                ' Verifica as folhas a que ele tem acesso
                '
10150:              If F_REM.F_Opcoes.VincEspFolhaUsr Then
10155:                  If Not CR77Lib.oModObj.CR_f76VerifPerfilFolha(.CodFolha) Then
10160:                      GoTo lbContinuarLeitura
10165:                  End If
10170:              End If
                '
                ' Faz o load da grid
                '
10175:              grCot.Row = h
10180:              grCot.Col = 0
10185:              grCot.ColAlignment(0) = 4
10190:              grCot.Text = VBLibrary.VB6Methods.Format6(.CodFolha, "0#\.0#", 0, 0)
10195:              grCot.Col = 1
10200:              grCot.Text = CR77Lib.oModObj.CR_fGetNomeFolha(CR77Lib.P_EmpTpFolha, .CodFolha)
                '
                ' Faz o acumulado
                '
10205:              j = CR77Lib.oModObj.CR_fGetTipoFolha(CR77Lib.P_EmpTpFolha, .CodFolha)
10210:              grCot.Col = 2
10215:              grCot.ColAlignment(2) = 4
10220:              grCot.Text = ""
10225:              grCot.Col = 3
10230:              grCot.ColAlignment(3) = 4
10235:              grCot.Text = VBLibrary.VB6Methods.Format6(.DataCompetencia, "000#\/0#", 0, 0)
10240:              grCot.Col = 4
10245:              grCot.ColAlignment(4) = 4
10250:              grCot.Text = VBLibrary.VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy", 0, 0)
10255:              grCot.Col = 5
10260:              grCot.ColAlignment(5) = 4
10265:              grCot.Text = VBLibrary.VB6Methods.Format6(.DtFimVigencia, "dd/mm/yyyy", 0, 0)
10270:              grCot.Col = 6
10275:              grCot.ColAlignment(6) = 4
10280:              grCot.Text = CR77Lib.CR_fCaracFolhaLit(.CaracFolha, j)
                '
                ' Incrementa o número da linha no Grid
                '
10285:              h = h + 1
10290:              If h > grCot.Rows - 1 Then
10295:                  grCot.Rows = h + 1
10300:              End If
10305:
' A folha rejected by the profile check jumps here without writing a row or incrementing h.
' LeProximo therefore runs once per record, and rejected folhas leave no gaps. If nothing is
' written, h stays 1 and row 1 shows the empty-table text.
lbContinuarLeitura:
10310:              .LeProximo()
10315:          End While
10320:      End With

10325:      If h = 1 Then
10330:          grCot.Row = 1
10335:          grCot.Col = 1
10340:          grCot.Text = "<tabela vazia>"
10345:      End If
10350:      grCot.Enabled = True
10355:
' Reached both at normal end and from the error handler. It releases the cursor, parks the grid on
' row 1, column 0, and sets the pointer back to 0 from the 11 set before loading.
LbQuit:
10360:      oParamCalc = Nothing
10365:      grCot.Row = 1
10370:      grCot.Col = 0
10375:      Me.MousePointer = 0
10380:      Exit Sub
10385:
' CR_TrataErros gets the error number, the message and the numbered statement from Erl. A return
' of 5 continues at the statement after the failing one. Any other value ends the load through
' LbQuit.
LbErro:
10390:      i = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "cmdBuscaFolhas_Click - Linha: " & Erl())
10395:      If i = 5 Then
            Resume Next
        End If
10400:      Resume LbQuit

    End Sub

    Private Sub cmdCotacao_Click() Handles cmdCotacao.Click

        F_REM.F_ratCodIndic = txCodIndic.Text
        F_REM.F_ratNomeIndic = txNomeIndic.Text

        Me.MousePointer = 11

        ' Show with 1 is modal, so the checks below run only after f76Cotacao closes.
        f76Cotacao.Show(1, Nothing)

        VBLibrary.VB6Methods.DoEvents6()

        'Preenchimento dos campos de data, valor, divisor e multiplicador
        If F_REM.F_DataCotacao <> "" Then
            ' A non-empty F_DataCotacao is treated as a chosen quote. The three amounts use
            ' thousand separators and two decimals, so 1234.5 becomes 1,234.50.
            mskDataCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_DataCotacao, "dd/mm/yyyy", 0, 0)
            txValorCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_ValorCotacao, "#,###,##0.00", 0, 0)
            txMultiplCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_MultCotacao, "#,###,##0.00", 0, 0)
            txDivisCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_DivCotacao, "#,###,##0.00", 0, 0)
        Else
            ' With no date returned, all four fields are cleared together, so no values from an
            ' earlier quote remain.
            mskDataCotac.Text = ""
            txValorCotac.Text = ""
            txMultiplCotac.Text = ""
            txDivisCotac.Text = ""
        End If

        Me.MousePointer = 0
    End Sub

    ''' <summary>
    ''' Unselects indices 0 through ListCount - 1. On an empty list the range is 0 to -1 and the
    ''' loop body never runs.
    ''' </summary>
    Private Sub cmdDesTodos_Click() Handles cmdDesTodos.Click

        Dim i As Short

        For i = 0 To (lstTipoPessoa.ListCount - 1)
            lstTipoPessoa.Selected(i) = False
        Next

    End Sub
End Class
