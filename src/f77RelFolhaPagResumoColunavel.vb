' A VB6-style form that gathers the filters for a payroll summary report: companies, branches,
' lotação, cargo, GPS, person types, an optional time list and a currency quotation. Form_Load
' fills the list boxes through helper routines, hides or loads the time tab depending on a module
' option, and lays out the grCot grid. The select-all and deselect-all buttons act on every item
' of one list, and cmdPLst sets up the shared PL1 lookup before activating it. The quotation
' button passes values to and from the modal f76Cotacao dialog through F_REM fields, and the
' toolbar either unloads the form or calls sImprime.
Option Strict Off
Option Explicit On

#Region "Upgrade Support "
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f77RelFolhaPagResumoColunavel
    Inherits VBLibrary.VB6Form
	
	Private vFolha() As TFolha
	Private iParametroLotacao As Short ' Lotação utilizada para a seleção dos funcionários
	Private iParametroCentroCusto As Short ' Centro de Custo utilizada para a seleção dos funcionários
	
	''' <summary>
	''' Form_Load sets this to False after the company list is loaded, and any click on lstEmpresa
	''' sets it to True, so it records whether the user has touched the company list since the form
	''' opened.
	''' </summary>
	Private bSelecionaEmpresa As Boolean
	
    Private components As System.ComponentModel.IContainer
    Public opEstrLot As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public ChkHabilitado As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
    Public optQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	
	''' <summary>
	''' Show(1) opens f76Cotacao modally, so the lines after it run only once the dialog closes; the
	''' indicator code and name go into F_REM first so the dialog can read them.
	''' </summary>
	Private Sub cmdCotacao_Click() Handles cmdCotacao.Click
		
		F_REM.F_ratCodIndic = txCodIndic.Text
		F_REM.F_ratNomeIndic = txNomeIndic.Text
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		f76Cotacao.Show(1, Nothing)
		
		VBLibrary.VB6Methods.DoEvents6()
		
		' An empty F_DataCotacao means no quotation came back, so all four quotation fields are
		' cleared instead of keeping stale values.
		If F_REM.F_DataCotacao <> "" Then
			mskDataCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_DataCotacao, "dd/mm/yyyy", 0, 0)
			' The pattern groups thousands and keeps two decimals; with a dot-decimal locale,
			' 1234.5 shows as 1,234.50.
			txValorCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_ValorCotacao, "#,###,##0.00", 0, 0)
			txMultiplCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_MultCotacao, "#,###,##0.00", 0, 0)
			txDivisCotac.Text = VBLibrary.VB6Methods.Format6(F_REM.F_DivCotacao, "#,###,##0.00", 0, 0)
		Else
			mskDataCotac.Text = ""
			txValorCotac.Text = ""
			txMultiplCotac.Text = ""
			txDivisCotac.Text = ""
		End If
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	''' <summary>
	''' Every item from index 0 to ListCount-1 is deselected; an empty list makes the loop run zero
	''' times.
	''' </summary>
	Private Sub cmdDesmCrgTodos_Click() Handles cmdDesmCrgTodos.Click
		Dim i As Short
		
		With lstCargo
			For i = 0 To lstCargo.ListCount - 1
				lstCargo.set_Selected(i, False)
			Next i
		End With
	End Sub
	
	Private Sub cmdDesmEmpTodos_Click() Handles cmdDesmEmpTodos.Click
		Dim i As Short
		
		With lstEmpresa
			For i = 0 To lstEmpresa.ListCount - 1
				lstEmpresa.set_Selected(i, False)
			Next i
		End With
	End Sub
	
	Private Sub cmdDesmFilTodos_Click() Handles cmdDesmFilTodos.Click
		Dim i As Short
		
		With lstFilial
			For i = 0 To lstFilial.ListCount - 1
				lstFilial.set_Selected(i, False)
			Next i
		End With
	End Sub
	
	Private Sub cmdDesmGPSTodos_Click() Handles cmdDesmGPSTodos.Click
		Dim i As Short
		
		With lstGPS
			For i = 0 To lstGPS.ListCount - 1
				lstGPS.set_Selected(i, False)
			Next i
		End With
	End Sub
	
	Private Sub cmdDesmLotacTodos_Click() Handles cmdDesmLotacTodos.Click
		Dim i As Short
		
		With lstLotac
			For i = 0 To lstLotac.ListCount - 1
				lstLotac.set_Selected(i, False)
			Next i
		End With
	End Sub
	
	Private Sub cmdDesmTpPess_Click() Handles cmdDesmTpPess.Click
		Dim i As Short
		
		With lstTpPess
			For i = 0 To lstTpPess.ListCount - 1
				lstTpPess.set_Selected(i, False)
			Next i
		End With
	End Sub
	
	''' <summary>
	''' Index picks the table PL1 will browse. The class and connection are set first so the lookup
	''' queries the current database, and the index is stored on PL1.
	''' </summary>
	Private Sub cmdPLst_Click(ByRef Index As Short)
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
		CR77LibLogin.SetaConexao(PL1.DBConexao)
		
		PL1.Indice = Index
		
		Select Case Index
			Case 1
				PL1.Tipo = 0 'Lista geral da tabela
				PL1.Titulo = "Estrutura Lotação"
				
				
				PL1.Campo1 = "eslLotacaoNroSeql"
				PL1.Campo2 = "eslLotacaoDenominacao"
				PL1.Sql = "ESTRUTURA_LOTACAO"
				PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
				PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"
			' Only code ordering is set here, so SqlOrdAlfa keeps whatever an earlier call left.
			' An index other than 1 or 2 changes none of the fields before Ativa runs.
			Case 2
				PL1.Tipo = 0 'Lista geral da tabela
				PL1.Titulo = "Indic. Econômicos"
				PL1.Campo1 = "iecCodIndicEconomico"
				PL1.Campo2 = "iecDenominacao"
				PL1.Sql = "INDIC_ECONOMICO"
				PL1.SqlOrdCod = "ORDER BY iecCodIndicEconomico ASC"
		End Select
		PL1.Ativa()
	End Sub
	
	Private Sub cmdSelCrgTodos_Click() Handles cmdSelCrgTodos.Click
		Dim i As Short
		
		With lstCargo
			' The list is hidden while each item is selected and shown again afterwards, so it
			' repaints once rather than on every selection.
			.Visible = False
			For i = 0 To lstCargo.ListCount - 1
				lstCargo.set_Selected(i, True)
			Next i
			.Visible = True
		End With
	End Sub
	
	Private Sub cmdSelEmpTodos_Click() Handles cmdSelEmpTodos.Click
		Dim i As Short
		
		With lstEmpresa
			.Visible = False
			For i = 0 To lstEmpresa.ListCount - 1
				lstEmpresa.set_Selected(i, True)
			Next i
			.Visible = True
		End With
	End Sub
	
	Private Sub cmdSelFilTodos_Click() Handles cmdSelFilTodos.Click
		Dim i As Short
		
		With lstFilial
			.Visible = False
			For i = 0 To lstFilial.ListCount - 1
				lstFilial.set_Selected(i, True)
			Next i
			.Visible = True
		End With
	End Sub
	
	Private Sub cmdSelGPSTodos_Click() Handles cmdSelGPSTodos.Click
		Dim i As Short
		
		With lstGPS
			.Visible = False
			For i = 0 To lstGPS.ListCount - 1
				lstGPS.set_Selected(i, True)
			Next i
			.Visible = True
		End With
	End Sub
	
	Private Sub cmdSelLotacTodos_Click() Handles cmdSelLotacTodos.Click
		Dim i As Short
		
		With lstLotac
			.Visible = False
			For i = 0 To lstLotac.ListCount - 1
				lstLotac.set_Selected(i, True)
			Next i
			.Visible = True
		End With
	End Sub
	
	Private Sub cmdSelTpPess_Click() Handles cmdSelTpPess.Click
		Dim i As Short
		
		With lstTpPess
			.Visible = False
			For i = 0 To lstTpPess.ListCount - 1
				lstTpPess.set_Selected(i, True)
			Next i
			.Visible = True
		End With
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		
		' Because of Resume Next, an error raised inside sImprime or Unload6 returns here and is
		' passed over without a message. Keys other than SAI and IMPRIME do nothing.
		On Error Resume Next
		
		Select Case Button.Key
			Case "SAI"
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub
			Case "IMPRIME"
				sImprime()
		End Select
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		Dim sOpcao As String
		Dim iOpcaoTelaSerie As Short
		
		CR77Lib.setaHelpContextID(Me)
		
		Me.Icon = FMDI.Icon
		Me.Top = 200
		Me.Left = 200
		
		CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("0000001")
		
		SSTab1.Tab = 0
		
		lstEmpresa.Clear()
		CRObsoletas.CR_sCarregaEmpresasLstBox(lstEmpresa, CR77LibLogin.HSIS.UsrNome, CR77LibLogin.HSIS.UsrNivel, CR77LibLogin.HSIS.CodEmpresa)
		
		bSelecionaEmpresa = False
		
		sListaFilial()
		
		sListaLotacao(0)
		sListaCargo(0)
		sListaGPS(0)
		sListaTpPess()
		
		' The module option read into sOpcao maps "1" to 1 and "2" to 2 after trimming; blank or
		' any other text gives 0.
		CR77Lib.oFAD.CR_fGetOpcaoModulo(6, 13, sOpcao)
		If Trim(sOpcao) = "1" Then
			iOpcaoTelaSerie = 1
		ElseIf Trim(sOpcao) = "2" Then 
			iOpcaoTelaSerie = 2
		Else 
			iOpcaoTelaSerie = 0
		End If
		
		' The time tab (7) and break option 6 stay visible only when I_PacRelTime is nonzero and
		' the option is 1 or 2; only in that case is lstTime filled.
		If CR77Lib.I_PacRelTime = 0 Or iOpcaoTelaSerie = 0 Then
			SSTab1.set_TabVisible(7, False)
			optQbr(6).Visible = False
		Else
			sCarregaTime(lstTime)
		End If
		
		' The row count comes from the grid height; a height of 2400 gives 2400/235 ≈ 10.2, stored
		' as 10 rows.
		grCot.Rows = Me.grCot.Height / 235
		grCot.Cols = 7
		' Column 0 has zero width, so the company value is hidden but still held; grCot_Click
		' checks it to tell filled rows from blank ones.
		grCot.set_ColWidth(0, 0)
		grCot.set_ColWidth(1, 700)
		grCot.set_ColWidth(2, 3960)
		grCot.set_ColWidth(3, 375)
		grCot.set_ColWidth(4, 1100)
		grCot.set_ColWidth(5, 1100)
		grCot.set_ColWidth(6, 895)
		grCot.set_FixedAlignment(0, 4)
		grCot.set_FixedAlignment(1, 4)
		grCot.set_FixedAlignment(2, 4)
		grCot.set_FixedAlignment(3, 4)
		grCot.set_FixedAlignment(4, 4)
		grCot.set_FixedAlignment(5, 4)
		grCot.set_FixedAlignment(6, 4)
		
		' Header texts are written one cell at a time by moving the grid's Row/Col cursor across
		' row 0.
		grCot.Row = 0
		grCot.Col = 0
		grCot.Text = "Empresa"
		grCot.Col = 1
		grCot.Text = "Folha"
		grCot.Col = 2
		grCot.Text = "Denominação"
		grCot.Col = 3
		grCot.Text = "?"
		grCot.Col = 4
		grCot.Text = "Inic. Vig."
		grCot.Col = 5
		grCot.Text = "Fim Vig."
		grCot.Col = 6
		grCot.Text = "Carac."
		
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
		
		On Error Resume Next
		
	End Sub
	
	''' <summary>
	''' The clicked row is already current. Rows with an empty column 0 are ignored; otherwise the
	''' check picture in column 3 is toggled, compared by reference to picOk.Picture.
	''' </summary>
	Private Sub grCot_Click() Handles grCot.Click
		Dim i As Short
		Dim iCount As Short
		
		grCot.Col = 0
		If grCot.Text <> "" Then
			grCot.Col = 3
			If grCot.CellPicture Is picOk.Picture Then
				grCot.CellPicture = VBLibrary.VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
			Else
				grCot.CellPicture = picOk.Picture
			End If
			
			' Counting starts at row 1 to skip the header and leaves Row on the last row. If more
			' than one row is marked, message 272 is shown, but the toggle just made stays in
			' place.
			For i = 1 To grCot.Rows - 1
				grCot.Row = i
				grCot.Col = 3
				If grCot.CellPicture Is picOk.Picture Then
					iCount = iCount + 1
				End If
			Next i
			
			If iCount > 1 Then
				oErr.CR_Msg(272, 16, "Crítica")
				Exit Sub
			End If
		End If
	End Sub
	
	Private Sub lstEmpresa_Click() Handles lstEmpresa.Click
		bSelecionaEmpresa = True
	End Sub
	
End Class
#End Region
