''' <summary>
''' Collects five field flags and a scope choice, and hands them out through RF_sMatriz and
''' RF_sCodEmp. Loading centres the form and picks the scope. Continue builds a six-character flag
''' string, while Cancel leaves it empty.
''' </summary>
Friend Class f76RubFixChave
	Inherits VBLibrary.VB6Form

	Public ckCmp As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
    Public optEscopo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Private Sub cmdCancela_Click() Handles cmdCancela.Click
		' Empty marks a cancel, since Continue always yields six characters.
		RF_sMatriz = ""
		VBLibrary.VB6Methods.Unload6(Me)
	End Sub
	
	Private Sub cmdContinua_Click() Handles cmdContinua.Click
        On Error Resume Next
        Dim i As Short
		
		RF_sMatriz = ""
		
		'Campos
		For i = 0 To 4
			If ckCmp(i).Value Then
				RF_sMatriz = RF_sMatriz & "1"
			Else
				RF_sMatriz = RF_sMatriz & "0"
			End If
		Next 
		
		' Sixth digit is the scope, so "10100" with scope 0 becomes "101000".
		If optEscopo(0).Value = True Then
			RF_sMatriz = RF_sMatriz & "0"
		Else
			RF_sMatriz = RF_sMatriz & "1"
		End If
		
		VBLibrary.VB6Methods.Unload6(Me)
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		
        setaHelpContextID(Me)
		
		Top = (MDILantalia.Height - Height) / 2
		Left = (MDILantalia.Width - Width) / 2
		
		' When the companies match, scope 0 is disabled and scope 1 is forced.
		If P_EmpRubrica = HSIS.CodEmpresa Then
			optEscopo(1).Value = True
			optEscopo(0).Enabled = False
			optEscopo(1).Enabled = True
		Else
			optEscopo(0).Value = True
			optEscopo(0).Enabled = True
			optEscopo(1).Enabled = True
		End If
		
	End Sub
	
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next

    End Sub

    Private Sub optEscopo_Click(ByRef Index As Short)
		If optEscopo(0).Value = True Then
			RF_sCodEmp = "000"
			Frame2.Enabled = False
		Else
			RF_sCodEmp = HSIS.CodEmpresa
			Frame2.Enabled = True
		End If
		
		Dim i As Short
		For i = 0 To 4
			' Every scope change clears all five boxes and gives them Frame2's enabled state.
			ckCmp(i).Enabled = Frame2.Enabled
			ckCmp(i).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
		Next 
		
	End Sub
	
End Class
