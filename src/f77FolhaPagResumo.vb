' Payroll summary form code that fills its selection controls and lists the payrolls of the chosen
' companies for a competence. The search handler validates the competence text and gathers company
' codes from the checked list. It then walks each company's payrolls through an
' o77ParametroCalculo cursor (MontaSet, then LeProximo until Retorno is nonzero) and writes one
' grid row per payroll. The quotation handler exchanges data with the modal f76Cotacao form
' through the shared F_REM fields. Each routine sends errors to oErr.CR_TrataErros, whose answer
' decides between retrying, skipping the line or leaving through the cleanup label.
Option Strict Off
Option Explicit On

Imports VBLibrary
Imports VB = Microsoft.VisualBasic
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f77FolhaPagResumo
	Inherits VBLibrary.VB6Form
	Dim dsethd As ADODB.Recordset
	Dim dsetdt As ADODB.Recordset
	''' <summary>
	''' Scratch recordset shared by routines; sCarregaTime closes it and sets it to Nothing on exit.
	''' </summary>
	Dim dsetaux As ADODB.Recordset
	Dim nroPrm As Short
	
	'Totalização
	Dim iNroFilialAtu As Short
	Dim iNroFilialAnt As Short
	Dim vtProv() As TD_Proventos
	Dim vtDesc() As TD_Proventos
	Dim vtAxBs() As TD_Proventos
	Dim ttColLot As Integer
	Dim ttColFil As Integer
	Dim ttColEmp As Integer
	Dim NroSeql As Integer
	
	'Filtros
	Dim vEmpresa() As String
	Dim vFilial() As Short
	Dim vCargo() As String
	Dim vLotacao() As String
	Dim vTpPess() As String
	Dim vGPS() As String
	Dim vTime() As String
	Dim iSelEmpresa As Short
	Dim llCompetencia As Integer
	Private vtCodFolha() As String
	Private vtDtInicVigencia() As Object
	Private vtDtFimVigencia() As Object
	Private vtTpFol() As Short
	Private vtCaracFolha() As Short

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Public opEstrLot As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public ChkHabilitado As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
    Public opRes As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opOrdEm As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	
    Private Sub sCarregaTime(ByRef pCboTime As VB6CheckedListBox)
        On Error GoTo TrataErro

        ' Clearing first keeps repeated loads from duplicating entries; items are listed in
        ' codTime order as "code - name".
        pCboTime.Clear()

        Sql = "Select * From PROJETO_TIME WHERE (Habilitado = 0 OR Habilitado Is Null)"
        Sql = Sql & " Order by codTime ASC"
        dsetaux = HSIS.BDConexao.Execute(Sql)
        Do While Not dsetaux.EOF
            pCboTime.AddItem(dsetaux.Fields("CodTime").Value & " - " & dsetaux.Fields("Denominacao").Value)
            dsetaux.MoveNext()
        Loop

Exit_Sub:
        ' Reached on normal end and after error handling, so the recordset is closed either way.
        If dsetaux IsNot Nothing Then dsetaux.Close()
        dsetaux = Nothing
        Exit Sub

TrataErro:
        ' The handler's answer picks the path: vbResume retries the failing line, vbResumeNext
        ' skips it, anything else leaves through Exit_Sub.
        Select Case oErr.CR_TrataErros(Err.Number, Err.Description, Erl, "Carrega Time")
            Case vbResume
                Resume
            Case vbResumeNext
                Resume Next
        End Select
        Resume Exit_Sub

    End Sub

    Private Sub cmdBuscaFolhas_Click() Handles cmdBuscaFolhas.Click

        On Error GoTo TrataErro

        Dim oParm As New o77ParametroCalculo()

        With oParm
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With

        If oLib.CR_fValidaCompetencia(txeCompet2.FormattedText) = CRLib80.crEnumValCompetencia.COMP_INVALIDA Then
            oErr.CR_Msg(535, vbCritical, "Crítica")
            ' Switches to the tab holding the competence field before focusing it.
            SSTab1.Tab = 6
            txeCompet2.SetFocus()
            Exit Sub
        End If

        'Seleciona Empresa
        Dim iCount As Short
        Dim cont As Short
        Dim lNroFols As Short
        Dim IA As Short
        Dim iFampa As Short

        iCount = 0
        ' Shrinks the array to slot 0 and drops any earlier selection; slot 0 stays unused and
        ' codes start at index 1, which is why the loop below starts at 1.
        ReDim Preserve vEmpresa(iCount)
        For cont = 0 To lstEmpresa.ListCount - 1
            If lstEmpresa.Selected(cont) Then
                iCount = iCount + 1
                ReDim Preserve vEmpresa(iCount)
                ' Takes the trimmed text before the first hyphen, so "12 - Matriz" yields "12". An
                ' item without a hyphen makes Mid get a negative length, which raises an error
                ' handled by TrataErro.
                vEmpresa(iCount) = Trim(Mid(lstEmpresa.List(cont), 1, InStr(lstEmpresa.List(cont), "-") - 1))
            End If
        Next

        If iCount = 0 Then
            VB6Methods.MsgBox6("Selecione pelo menos uma empresa!", MsgBoxStyle.Information, "Crítica")
            SSTab1.Tab = 0
            Exit Sub
        End If

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        grCot.Rows = 1
        ' Setting Rows to 1 first discards old rows; the new count is the grid height divided by
        ' 235, so a height of 2350 gives 10 rows.
        grCot.Rows = grCot.Height / 235

        lNroFols = 0
        For IA = 1 To VB6ArrayMethods.UBound6(vEmpresa, 1)

            With oParm
                .CodEmpresa = vEmpresa(IA)
                ' The competence passed is the llCompetencia field, not the text just validated.
                .DataCompetencia = llCompetencia
                .ValidFolha = 0
                .MontaSet()
                Do Until .Retorno <> 0
                    ' Row 0 is the one kept by Rows = 1, so the first payroll goes to row 1.
                    If lNroFols = 0 Then
                        lNroFols = 1
                    End If
                    grCot.Row = lNroFols
                    grCot.Col = 0
                    grCot.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                    grCot.Text = .CodEmpresa
                    grCot.Col = 1
                    grCot.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                    grCot.Text = VB6Methods.Format6(.CodFolha, "0#\.0#", 0, 0)
                    grCot.Col = 2
                    grCot.Text = oModObj.CR_fGetNomeFolha(P_EmpTpFolha, .CodFolha)
                    ' The payroll type is kept so the characteristic in column 6 is rendered for
                    ' that type.
                    iFampa = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, .CodFolha)
                    grCot.Col = 3
                    grCot.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                    grCot.Text = ""
                    grCot.Col = 4
                    grCot.ColAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                    grCot.Text = VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy", 0, 0)
                    grCot.Col = 5
                    grCot.ColAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                    grCot.Text = VB6Methods.Format6(.DtFimVigencia, "dd/mm/yyyy", 0, 0)

                    grCot.Col = 6
                    grCot.ColAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                    grCot.Text = CR_fCaracFolhaLit(.CaracFolha, iFampa)

                    lNroFols = lNroFols + 1
                    ' Adds a row only when the next index passes the last one, so lists longer
                    ' than the visible rows still fit.
                    If lNroFols > grCot.Rows - 1 Then
                        grCot.Rows = lNroFols + 1
                    End If

                    .LeProximo()
                Loop
            End With

        Next
        ' No payroll for any selected company leaves a placeholder in row 1.
        If lNroFols = 0 Then
            grCot.Row = 1
            grCot.Col = 1
            grCot.Text = "<tabela vazia>"
        End If

        grCot.Enabled = True

Exit_Sub:
        ' Also reached from the error path, so the cursor and mouse pointer are always reset;
        ' earlier exits return before the hourglass is set.
        grCot.Row = 1
        grCot.Col = 0
        oParm = Nothing
        MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub

TrataErro:

        Select Case oErr.CR_TrataErros(Err.Number, Err.Description, Erl, "Busca Folhas")
            Case vbResume
                Resume
            Case vbResumeNext
                Resume Next
        End Select
        Resume Exit_Sub

    End Sub

    Private Sub cmdCotacao_Click() Handles cmdCotacao.Click

        ' Indicator code and name are handed to f76Cotacao through F_REM.
        F_REM.F_ratCodIndic = txCodIndic.Text
        F_REM.F_ratNomeIndic = txNomeIndic.Text

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        'Exibe a referência do valor em outra moeda
        f76Cotacao.Show(1, Nothing)
        VB6Methods.DoEvents6()

        ' An empty date means no quotation was returned, so the four fields are cleared instead of
        ' formatted.
        If F_REM.F_DataCotacao <> "" Then

            txeDataCotac.Text = VB6Methods.Format6(F_REM.F_DataCotacao, "dd/mm/yyyy", 0, 0)
            txValorCotac.Text = VB6Methods.Format6(F_REM.F_ValorCotacao, "#,###,##0.00", 0, 0)
            txMultiplCotac.Text = VB6Methods.Format6(F_REM.F_MultCotacao, "#,###,##0.00", 0, 0)
            txDivisCotac.Text = VB6Methods.Format6(F_REM.F_DivCotacao, "#,###,##0.00", 0, 0)

        Else

            txeDataCotac.Text = ""
            txValorCotac.Text = ""
            txMultiplCotac.Text = ""
            txDivisCotac.Text = ""

        End If


        MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub
End Class
