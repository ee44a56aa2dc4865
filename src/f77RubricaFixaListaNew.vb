' Shows a pick list of rubricas in a two-column grid of code and name and returns the clicked code
' through F_REM.F_sPLCodTab. On load, the oRubFix search fills the rows, and oModObj looks up each
' name. Clicking a row stores its code and closes the form. Closing it any other way clears the
' code.
#Region "Option"
Option Explicit On 
#End Region

Imports VBLibrary

Partial Friend Class f77RubricaFixaListaNew
	Inherits VBLibrary.VB6Form
	
	Private oRubFix As New o76RubricasFixas
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		MyBase.ObjectIsInitializing = False
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		
		Call setaHelpContextID(Me)
		On Error GoTo Trata_Erro
		Call CR_s76CenterForm(Me)
		
		MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		Call SetaConexao(oRubFix.BD)
		' The starting row count is the grid height divided by 235; a height of 2350 gives 10
		' rows: header row 0 and data rows 1 to 9.
		Grid1.Rows = CInt(Grid1.Height / 235)
		Grid1.Cols = 2
		Grid1.set_ColWidth(0, 800)
		Grid1.set_ColWidth(1, 3850)
		Grid1.Row = 0
		Grid1.Col = 0
		Grid1.set_FixedAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom)
		Grid1.Text = "Cód."
		Grid1.Col = 1
		Grid1.set_FixedAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom)
		Grid1.Text = "Denominação"
		
		With oRubFix
			.CriCodEmpresa = HSIS.CodEmpresa
			.BuscaRFixDifExistentes(P_EmpRubrica)
			
			Dim i As Short
			i = 1
			' Row 0 holds the headers, so records start at row 1. The loop runs until Retorno
			' becomes nonzero after a read.
			Do While .Retorno = 0
				
				Grid1.Row = i
				Grid1.Col = 0
				Grid1.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
				Grid1.Text = CStr(.CodigoRubrica)
				Grid1.Col = 1
				Grid1.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
				
				With oModObj
					.CR_CodEmpTabela = P_EmpRubrica
					Grid1.Text = .CR_fGetNomeRub((oRubFix.CodigoRubrica))
				End With
				
				.LeProximoRFixDif()
				i = i + 1
				' This adds a row only when needed. With Rows at 10, filling row 9 makes i 10, and
				' Rows becomes 11.
				If i > Grid1.Rows - 1 Then
					Grid1.Rows = i + 1
				End If
			Loop 
			
		End With
		Grid1.Row = 1
		Grid1.Col = 0
		
		MousePointer = VBRUN.MousePointerConstants.vbDefault
		
		Exit Sub

' Any load error is reported, then the form closes.
Trata_Erro: 
		
		Call oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Lista de Rubricas Fixas")
		MousePointer = VBRUN.MousePointerConstants.vbDefault
		VB6Methods.Unload6(Me)
		
	End Sub
	
	Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
		' Only an unload started by code, such as from Grid1_Click, keeps the chosen code.
		If UnloadMode <> VBRUN.QueryUnloadConstants.vbFormCode Then
			F_REM.F_sPLCodTab = ""
		End If
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		On Error Resume Next
		
		MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	Private Sub Grid1_Click() Handles Grid1.Click
		' Unfilled cells are ignored. Col 0 makes Text read the clicked row's code even when the
		' name column was clicked.
		If Grid1.Text <> "" Then
			Grid1.Col = 0
			F_REM.F_sPLCodTab = Grid1.Text
			VB6Methods.Unload6(Me)
		End If
	End Sub
End Class
