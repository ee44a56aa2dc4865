' Handles the form's selection events: it loads branch parameters, marks grid rows, takes picklist
' returns, reacts to tab changes and the competence field, and fills the area list. fPesqPrRmgFil
' reads PARAMETRO_FILIAL for the company in sCodEmp and leaves five values in form fields, so
' sCodEmp must be set before it is called. Clicking the grid or the area list sets IdInicio to 0,
' which makes the next visit to tab 4 reload collaborators. The iAltGlobal flag makes tab 3 reload
' areas once. The competence text is kept in both llCompetencia and lsDtCompet.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class f77Grrf
	Inherits VBLibrary.VB6Form

	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Private oEstCUs As New o76EstrutExtCadastro
	Dim lsDtCompet As String = ""
	Dim CategTrab As String = ""
    Dim vrOcorrencia As String = ""

	Dim tipo_inscr As String = ""
	Dim filial_resp As String = ""
	Dim inscr_empr_resp As String = ""
	Dim telefone As String = ""
	Dim contato As String = ""
	Dim endEMail As String = ""
	Dim simples As String = ""
    Dim inscr_empr As String = ""
	Dim cod_empcef As String = ""
	Dim cod_central As String = ""
	Dim cod_ativ As String = ""
	Dim alt_ender As String = ""
	Dim alt_CNAE As String = ""

	Dim NomeFilial As String = ""
    Dim tipoFilial As String = ""
	Dim rua As String = ""
	Dim numero As String = ""
	Dim complem As String = ""
	Dim bairro As String = ""
	Dim cidade As String = ""
	Dim estado As String = ""
	Dim cep As String = ""

	Dim Reg00Tx As String = ""
	Dim Reg10Tx As String = ""
	Dim Reg40Tx As String = ""
	Dim Reg41Tx As String = ""
	Dim Reg42Tx As String = ""
	Dim Reg90Tx As String = ""

	Dim sListaEmp As String = ""
    Dim sCodEmp As String = ""
	Dim SGrupo69N As String = ""
	Dim SGrupo70N As String = ""
	Dim SGrupo71N As String = ""
	Dim SGrupo72N As String = ""
	Dim SGrupo73N As String = ""
	Dim SGrupo74N As String = ""
	Dim SGrupo75N As String = ""

    ''' <summary>
    ''' Returns 0 only when all five needed parameters are found and -1 otherwise. The values are
    ''' left in cod_empcef, cod_central, cod_ativ, alt_ender and alt_CNAE rather than returned.
    ''' </summary>
    Private Function fPesqPrRmgFil(ByVal PNroFilial As Short) As Short
        'Pesquisa os parametros da filial selecionada
        'Saida = 0 achou os parametros, -1 com erros

		On Error GoTo L1

		Dim rPesqPrmFil As ADODB.Recordset
        Dim sSQLPpmFil As String = ""
		Dim i As Short
		Dim sEmpLiberada As String = ""
		Dim cmdPrmFil As ADODB.Command

		' Cleared first so that values left from a previously searched branch cannot pass the
		' completeness check below.
		cod_empcef = ""
		cod_central = ""
		cod_ativ = ""
		alt_ender = ""
		alt_CNAE = ""

		sEmpLiberada = sCodEmp

		sSQLPpmFil = "SELECT * FROM PARAMETRO_FILIAL WHERE parFilCodEmpresa = ?"
		sSQLPpmFil = sSQLPpmFil & " AND parFilNroFilial = " & PNroFilial
		' Sequences 1 to 8 are fetched, but only 1, 2, 3, 7 and 8 are stored; rows 4 to 6 fall
		' through the Select Case.
		sSQLPpmFil = sSQLPpmFil & " AND parFilNroSequencial > 0 AND parFilNroSequencial < 9"

		cmdPrmFil = New ADODB.Command
		cmdPrmFil.ActiveConnection = HSIS.BDConexao
		cmdPrmFil.CommandText = sSQLPpmFil
		' Math.Max keeps the declared parameter size at 1 or more even when sCodEmp is empty.
		cmdPrmFil.Parameters.Append(cmdPrmFil.CreateParameter("parFilCodEmpresa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(sEmpLiberada), 1), sEmpLiberada))
		rPesqPrmFil = cmdPrmFil.Execute()
		Do While Not rPesqPrmFil.EOF
			'Verifica primeiraa de usar "SELECT CASE" para evitar problemade syntaxe com numeros
			Select Case rPesqPrmFil.Fields("ParFilNroSequencial").Value
				Case 1
					cod_empcef = VB.Trim(rPesqPrmFil.Fields("parFilConteudoParam").Value)
				Case 2
					cod_central = VB.Trim(rPesqPrmFil.Fields("parFilConteudoParam").Value)
				Case 3
					cod_ativ = VB.Trim(rPesqPrmFil.Fields("parFilConteudoParam").Value)
				Case 7
					alt_ender = VB.Trim(rPesqPrmFil.Fields("parFilConteudoParam").Value)
				Case 8
					alt_CNAE = VB.Trim(rPesqPrmFil.Fields("parFilConteudoParam").Value)
			End Select
			rPesqPrmFil.MoveNext()
		Loop 
        ' A missing row and a row that is blank after Trim both fail here. The recordset is closed
        ' in this branch because Exit Function skips the cleanup at L0.
        If cod_empcef = "" Or cod_central = "" Or cod_ativ = "" Or alt_ender = "" Or alt_CNAE = "" Then
			i = CR77Lib.oErr.CR_Msg(261, 16, "grrf")
			fPesqPrRmgFil = - 1

            If Not rPesqPrmFil Is Nothing Then
                rPesqPrmFil.Close()
            End If
            rPesqPrmFil = Nothing

            sSQLPpmFil = ""

			Exit Function
		End If

		fPesqPrRmgFil = 0
' Shared cleanup reached by normal completion and by the error handler's Resume L0.
L0: 

		If Not rPesqPrmFil Is Nothing Then
            rPesqPrmFil.Close()
        End If
        rPesqPrmFil = Nothing

		sSQLPpmFil = ""

		Exit Function
L1: 
		' A return of 4 retries the failing statement and 5 skips it. Any other value returns -1
		' through the L0 cleanup.
		i = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "grrf - PesquisaParFilial  " & sEmpLiberada & "-" & PNroFilial)
		Select Case i
			Case 4
				Resume
			Case 5
				Resume Next
		End Select
		fPesqPrRmgFil = - 1
		Resume L0

	End Function

	''' <summary>
	''' A row whose column 0 is blank is ignored. Otherwise column 2 toggles a bold red "X" mark.
	''' Clearing lstColab and IdInicio forces sCarregaColab to rebuild the list on the next visit to
	''' tab 4.
	''' </summary>
	Private Sub grCot_Click() Handles grCot.Click
		grCot.Col = 0
		If Trim(grCot.Text) = "" Then Exit Sub
		grCot.Col = 2
		If Trim(grCot.Text) <> "" Then
			grCot.Text = ""
		Else
			grCot.CellFontBold = True
			grCot.CellForeColor = VBLibrary.VB6Support.FromOleColor6(VB.QBColor(12))
			grCot.Text = "X"
		End If
		IdInicio = 0
		lstColab.Clear()
	End Sub

	Private Sub lstArea_Click() Handles lstArea.Click
		' Changing the area selection also forces the collaborator list to reload on tab 4.
		IdInicio = 0
	End Sub

	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		' Status False means nothing was chosen, so only the mouse pointer is restored.
		If Status = False Then
			Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
			Exit Sub
		End If
		Select Case Indice
			Case 1 'Processo
				txIdProc.Text = CStr(PL1.Retorno1)
			Case 4 'Grupo
				' VB.Val returns 0 for non-numeric text, so a bad return gives group code 0.
				' opGrupo(1) is opGrupo_000, because of the array order built in
				' InitializeComponents.
				wgCodGrupo = CShort(VB.Val(PL1.Retorno1))
				txDenomGrupo.Text = CStr(PL1.Retorno2)
				opGrupo(1).Value = True
		End Select
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub

	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub

	Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
		' Collaborators are loaded only while IdInicio is 0. Areas reload only when iAltGlobal is
		' 1, and the flag is then cleared so later visits do not query again.
		If SSTab1.Tab = 4 Then
			If IdInicio = 0 Then
				Call sCarregaColab(lstColab)
			End If
		ElseIf SSTab1.Tab = 3 Then
			'1) Alterar Selecao Global de areas ...
            '_______________________________________

			If iAltGlobal = 1 Then
				Call sCarregaArea(lstArea)
				iAltGlobal = 0
			End If
		End If
	End Sub

	Private Sub txeCompet_GotFocus() Handles txeCompet.GotFocus
		' The mask takes four digits, a literal slash and two digits.
		txeCompet.Mask = "####\/##"
	End Sub


    Private Sub txeCompet_KeyPress(ByRef KeyAscii As Short) Handles txeCompet.KeyPress
		' Enter stores the competence and then runs the payroll search. An empty field sets
		' llCompetencia to 0 and lsDtCompet to "". With Option Strict Off, the text assignment to
		' llCompetencia is an implicit conversion.
		If KeyAscii = 13 Then
			If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet) <> "" Then
				llCompetencia = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
				lsDtCompet = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
			Else
				llCompetencia = 0
				lsDtCompet = ""
			End If
			Call cmdBuscaFolhas_Click()
		End If
	End Sub


    ''' <summary>
    ''' Same storage as the Enter path but without a search, so leaving the field still keeps both
    ''' variables in step.
    ''' </summary>
    Private Sub txeCompet_LostFocus() Handles txeCompet.LostFocus
		If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet) <> "" Then
			llCompetencia = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
			lsDtCompet = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
		Else
			llCompetencia = 0
			lsDtCompet = ""
		End If
	End Sub

    ''' <summary>
    ''' Makes two passes over the same command. The first finds the longest trimmed CodArea and
    ''' stores it in iMLen. The second pads or cuts each code to that width so the denominations
    ''' line up; codes "7" and "123" give width 3 and the item "7   - name". iMLen is only ever
    ''' raised here, so a wider width from an earlier load stays in effect.
    ''' </summary>
    Private Sub sCarregaArea(ByRef pLstArea As VBLibrary.VB6CheckedListBox)
        Dim sSQL As String
        sSQL = "Select * from CAD_AREA "

        Dim oRecordset As ADODB.Recordset
        Dim oCommand As New ADODB.Command

        pLstArea.Clear()
        oCommand.ActiveConnection = HSIS.BDConexao
        ' Unchecked restricts the list to the areas of company P_EmpLotac; checked lists the areas
        ' of all companies.
        If (Me.chkGlobal.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked) Then
            sSQL = sSQL & " WHERE CodEmpresa=? "
            oCommand.Parameters.Append(oCommand.CreateParameter("CodEmpresa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(CR77Lib.P_EmpLotac), 1), CR77Lib.P_EmpLotac))
        End If
        sSQL = sSQL & " ORDER BY Denominacao ASC "
        oCommand.CommandText = sSQL


        oRecordset = oCommand.Execute()
        Do While Not oRecordset.EOF
            If iMLen < VBLibrary.VB6Methods.Len6(VB.Trim(oRecordset.Fields("CodArea").Value)) Then
                iMLen = VBLibrary.VB6Methods.Len6(VB.Trim(oRecordset.Fields("CodArea").Value))
            End If

            oRecordset.MoveNext()
        Loop

        oRecordset.Close()
        ' Re-executing the command reuses the parameter already appended.
        oRecordset = oCommand.Execute()
        Do While Not oRecordset.EOF
            ' Unless P_EmpLotac is "000", each item is prefixed with its company code.
            If CR77Lib.P_EmpLotac <> "000" Then
                pLstArea.AddItem(oRecordset.Fields("CodEmpresa").Value & " - " & Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Trim(oRecordset.Fields("CodArea").Value) & Microsoft.VisualBasic.Space(iMLen), iMLen) & " - " & oRecordset.Fields("Denominacao").Value)
            Else
                pLstArea.AddItem(Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Trim(oRecordset.Fields("CodArea").Value) & Microsoft.VisualBasic.Space(iMLen), iMLen) & " - " & oRecordset.Fields("Denominacao").Value)
            End If
            oRecordset.MoveNext()
        Loop
        oRecordset.Close()
        oRecordset = Nothing

    End Sub


#Region "Objetos e Variaveis do Form"

	Private Sub Me_Shown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Shown
		' After the form is shown, it sizes itself to fit its contents, growing or shrinking.
		DirectCast(Me, System.Windows.Forms.Form).AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
	End Sub


#End Region

	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		opTpProc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpProc_000, opTpProc_001})
		cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_001, cmdPLst_004})
		opGrupo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opGrupo_001, opGrupo_000})
		Me.ObjectIsInitializing = False
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' The base Dispose runs in Finally, so it is still called if disposing components throws.
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
End Class
