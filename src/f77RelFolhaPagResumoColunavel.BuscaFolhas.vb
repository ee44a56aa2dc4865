' Reacts to picklist selections by filling or clearing the lotação and indicator/quotation fields.
' It also checks the competence typed in mskCompet and, once it is valid, lists that competence's
' payroll sheets in grid grCot. sBuscaFolhas walks an o77ParametroCalculo cursor: MontaSet opens
' it, Retorno = 0 marks a current record, and LeProximo advances it. sCarregaTime loads
' PROJETO_TIME rows into a checked list. In both routines, errors go to CR_TrataErros before
' reaching a shared exit that releases objects and restores the mouse pointer.
#Region "Option do início do código"
Option Strict Off
Option Explicit On
#End Region

Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.CompilerServices
Imports VBLibrary
Imports CRLib80
Imports CRErro80
Imports VBLibrary.VB6Form
Imports CRPLst80.PL
Imports CRHstSal80.HstSal
Imports CRAudit80.Audit
Imports CRDater80.Dater

Partial Class f77RelFolhaPagResumoColunavel
    Inherits VBLibrary.VB6Form

''' <summary>
''' Indice picks the field group: 1 is the lotação parameter and text, 2 is the indicator code and
''' name. A False Status clears the group, while True copies Retorno1 and Retorno2 from the
''' picklist.
''' </summary>
Private Sub PL1_Change(Indice As Short, Status As Boolean) Handles PL1.Change
    If Not Status Then
        Select Case Indice
            Case 1
                iParametroLotacao = 0
                txSubDvLot.Text = ""
            Case 2
                txCodIndic.Text = ""
                txNomeIndic.Text = ""
                ' Clearing the indicator also clears every quotation field and disables
                ' cmdCotacao, so no quotation values are left without an indicator.
                cmdCotacao.Enabled = False
                mskDataCotac.Text = ""
                txValorCotac.Text = ""
                txMultiplCotac.Text = ""
                txDivisCotac.Text = ""
        End Select
    Else
        Select Case Indice
            Case 1
                iParametroLotacao = PL1.Retorno1
                txSubDvLot.Text = PL1.Retorno2
            Case 2
                txCodIndic.Text = PL1.Retorno1
                txNomeIndic.Text = PL1.Retorno2
                cmdCotacao.Enabled = True
        End Select
    End If
    ' Runs for every Indice, including values other than 1 or 2.
    MousePointer = VBRUN.MousePointerConstants.vbDefault
End Sub

Private Sub PL1_TrapError(Tipo As Short, CodErro As Integer, Descricao As String, OndeOcorreu As String) Handles PL1.TrapError
    CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
    MousePointer = VBRUN.MousePointerConstants.vbDefault
End Sub

Private Sub mskCompet_Change() Handles mskCompet.Change
    If CRBiblioteca.GetTextBoxValue(mskCompet) = "" Then
        ' Setting Rows to 1 drops every data row, then blank rows are refilled to match the grid
        ' height, e.g. Height 2300 gives 10 rows.
        With grCot
            .Rows = 1
            .Rows = .Height / 230
        End With
    End If
    ' The search only starts at exactly six characters and only when the result is CompetMMAAAAok.
    ' Otherwise message 535 is shown, tab 6 is selected and focus returns to the field.
    If VB6Methods.Len6(CRBiblioteca.GetTextBoxValue(mskCompet)) = 6 Then
        If CR77Lib.oLib.CR_fValidaCompetencia(CRBiblioteca.GetTextBoxValue(mskCompet)) <> CRLib80.crEnumValCompetencia.CompetMMAAAAok Then
            CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
            SSTab1.Tab = 6
            mskCompet.SetFocus()
        Else
            sBuscaFolhas()
        End If
    End If
End Sub

''' <summary>
''' Row 0 is the header, so records start at row 1. After each record, if iLinha passes the last row
''' the grid grows by one, e.g. with Rows 10 the ninth record makes iLinha 10 and Rows 11. Column 3
''' is left blank. Only CompetInconsistente is rejected here. At least one lstEmpresa item must be
''' selected, although the cursor takes its company from HSIS.CodEmpresa. An empty result writes
''' "&lt;tabela vazia&gt;" at row 1, column 1.
''' </summary>
Private Sub sBuscaFolhas()
    Dim iLinha As Short
    Dim oParFolha As o77ParametroCalculo
    ' Holds the sheet type, which CR_fCaracFolhaLit needs to turn CaracFolha into text.
    Dim iTipoFolha As Short
10000: On Error GoTo trata_erro
10005: oParFolha = New o77ParametroCalculo
10010:
10015:
10020:
10025:
10030: If CR77Lib.oLib.CR_fValidaCompetencia(mskCompet.FormattedText) = CRLib80.crEnumValCompetencia.CompetInconsistente Then
10035:     CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
10040:     SSTab1.Tab = 6
10045:     mskCompet.SetFocus()
10050:     Exit Sub
10055: End If

10060: If lstEmpresa.SelCount < 1 Then
10065:     VB6Methods.MsgBox6("Selecione pelo menos uma Empresa", MsgBoxStyle.Critical, "Crítica")
10070:     SSTab1.Tab = 0
10075:     Exit Sub
10080: End If

10085: MousePointer = VBRUN.MousePointerConstants.vbHourglass

10090: grCot.Rows = 1
10095: grCot.Rows = grCot.Height / 235

10100: iLinha = 1

10105: With oParFolha
10110:     CR77LibLogin.SetaConexao(.BD)
10115:     .TipoBanco = CR77LibLogin.HSIS.BDClasse
10120:     .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
10125:     .DataCompetencia = CRBiblioteca.GetTextBoxValue(mskCompet)
10130:     .ValidFolha = 0
10135:     .MontaSet()

10140:     Do While .Retorno = 0
10145:         grCot.Row = iLinha

10150:         grCot.Col = 0
10155:         grCot.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
10160:         grCot.Text = .CodEmpresa

10165:         grCot.Col = 1
10170:         grCot.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
10175:         grCot.Text = VB6Methods.Format6(.CodFolha, "0#\.0#", 0, 0)

10180:         grCot.Col = 2
10185:         grCot.Text = CR77Lib.oModObj.CR_fGetNomeFolha(CR77Lib.P_EmpTpFolha, .CodFolha)

10190:         iTipoFolha = CR77Lib.oModObj.CR_fGetTipoFolha(CR77Lib.P_EmpTpFolha, .CodFolha)

10195:         grCot.Col = 3
10200:         grCot.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
10205:         grCot.Text = ""

10210:         grCot.Col = 4
10215:         grCot.ColAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
10220:         grCot.Text = VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy", 0, 0)

10225:         grCot.Col = 5
10230:         grCot.ColAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
10235:         grCot.Text = VB6Methods.Format6(.DtFimVigencia, "dd/mm/yyyy", 0, 0)

10240:         grCot.Col = 6
10245:         grCot.ColAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
10250:         grCot.Text = CR77Lib.CR_fCaracFolhaLit(.CaracFolha, iTipoFolha)

10255:         iLinha = iLinha + 1
10260:         If iLinha > grCot.Rows - 1 Then
10265:             grCot.Rows = iLinha + 1
10270:         End If
10275:         .LeProximo()
10280:     Loop
10285: End With

10290: If iLinha = 1 Then
        'Nehum Registro Encontrado.
10295:     grCot.Row = 1
10300:     grCot.Col = 1
10305:     grCot.Text = "<tabela vazia>"
10310: End If

10315: grCot.Enabled = True

10320:
' Reached both after a normal run and from the error handler, so cleanup always happens.
Encerra_Rotina:
10325: grCot.Row = 1
10330: grCot.Col = 0
10335: oParFolha = Nothing
10340: MousePointer = VBRUN.MousePointerConstants.vbDefault
10345: Exit Sub
10350:
' Erl() reports the numeric label of the failing statement, which is why the body lines are
' numbered.
trata_erro:
10355: CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "sBuscaFolhas - Linha: " & Erl())
10360: Resume Encerra_Rotina
End Sub

Private Sub sCarregaTime(ByRef pCboTime As VBLibrary.VB6CheckedListBox)
    'OBJETIVO.....: Carrega o controle de times disponíveis
    On Error GoTo trata_erro
    ' Clearing first stops repeated calls from adding duplicate items.
    pCboTime.Clear()

    Dim SQL As String
    Dim cr_rst As ADODB.Recordset

    SQL = "Select * From PROJETO_TIME WHERE (Habilitado = 0 OR Habilitado Is Null)"

    SQL = SQL & " Order by codTime ASC"
    cr_rst = CR77LibLogin.HSIS.BDConexao.Execute(SQL, , 0)

    Do While Not cr_rst.EOF
        ' Items read "CodTime - Denominacao", ordered by codTime.
        pCboTime.AddItem(cr_rst.Fields("CodTime").Value & " - " & cr_rst.Fields("Denominacao").Value, -1)
        cr_rst.MoveNext()
    Loop

Encerra:
    ' cr_rst is still Nothing if Execute failed, hence the check.
    If Not cr_rst Is Nothing Then cr_rst.Close()
    cr_rst = Nothing
    Exit Sub

trata_erro:
    ' A return of 5 continues after the failing statement, and any other value goes to Encerra.
    Select Case CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Carrega Time")
        Case 5 'enter
            Resume Next
    End Select
    Resume Encerra
End Sub
End Class
