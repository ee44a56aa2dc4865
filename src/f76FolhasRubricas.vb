' Lists the rubrics returned by oCadFol for the current payroll type in Grid1 and lets the user
' mark or unmark each one's link through a picture in column 2. Form_Load fills the grid,
' Grid1_Click and cmdMrcDesmrc change marks and set lfModificou, and Form_QueryUnload decides
' whether changes are kept. Form_Unload then rewrites the links by clearing them all with LimpaTfr
' and calling GravaTfr once per marked row. The marked state lives only in the grid, as a
' reference to picOK.Picture.
Option Strict Off
Option Explicit On

Imports ADODB
Friend Class f76FolhasRubricas
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' True when leaving through a cancel path, so Form_QueryUnload drops pending changes and
	''' Form_Unload saves nothing.
	''' </summary>
	Dim lfCancela As Boolean
	''' <summary>
	''' Short used as a flag; any nonzero value makes Form_Unload write the grid back.
	''' </summary>
	Dim lfModificou As Short
	
	Dim oCadFol As New o76CadFolhas
	
	''' <summary>
	''' Only changes the button caption; cmdMrcDesmrc reads the checkbox value itself, not this
	''' caption.
	''' </summary>
	Private Sub chkMarcaDesmarca_Click() Handles chkMarcaDesmarca.Click
        If chkMarcaDesmarca.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            cmdMrcDesmrc.Caption = "Marca"
        Else
            cmdMrcDesmrc.Caption = "Desmarca"
        End If
    End Sub
	
    Private Sub cmdCancela_Click()
        lfCancela = True
        VBLibrary.VB6Methods.Unload6(Me)
    End Sub
	
    Private Sub cmdMrcDesmrc_Click() Handles cmdMrcDesmrc.Click
        Dim wI As Short
        Dim wNumItens As Short

        ' Needs the include privilege, like Grid1_Click.
        If Not CR77Lib.CR_f76ChecaUsrPriv(F_REM.F_folUsrPriv, CRSegMgr80.crEnumPrivilegios.crIncluir, 0) Then Exit Sub

        wNumItens = Grid1.Rows - 1
        lfModificou = True
        For wI = 1 To wNumItens
            Grid1.Row = wI
            Grid1.Col = 0
            ' Rows with an empty rubric code are always cleared, even when marking, so blank rows
            ' never get saved.
            If chkMarcaDesmarca.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked AndAlso Grid1.Text <> "" Then
                Grid1.Col = 2
                Grid1.CellPicture = picOK.Picture
            Else
                Grid1.Col = 2
                Grid1.CellPicture = VBLibrary.VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
            End If
        Next wI
    End Sub
	
    Private Sub cmdOK_Click()
        VBLibrary.VB6Methods.Unload6(Me)
    End Sub
	
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo CRTBAR1_Clicado_Error

        With Button
            Select Case .Key
                Case "SAI"
                    lfCancela = True
                    VBLibrary.VB6Methods.Unload6(Me)
                    Exit Sub
                Case "INCLUI", "EDITA", "EXCLUI"
                ' Unloads without setting lfCancela, so Form_QueryUnload still asks before saving.
                Case "SALVA"
                    VBLibrary.VB6Methods.Unload6(Me)
                    Exit Sub
                Case "CANCELA"
                    lfCancela = True
                    VBLibrary.VB6Methods.Unload6(Me)
                    Exit Sub
            End Select
        End With

CRTBAR1_Clicado_Fim:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

CRTBAR1_Clicado_Error:

        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume CRTBAR1_Clicado_Fim
    End Sub
	
    Private Sub Form_Load() Handles MyBase.Load
		Call CR77Lib.setaHelpContextID(Me)

        On Error GoTo Form_Load_Error

		Me.Top = 45
		Me.Left = (VisualBasic6_Support.Screen6.Width - Me.Width) / 2
		
        Me.stBar_Control.Width = CInt(Me.Width / 15 - 1)
			
		Call CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
		Call CRTBAR1.CR_SetBarra("0001100")
			
        Call CR77LibLogin.SetaConexao(oCadFol.BDConexao)
        oCadFol.BDClasse = HSIS.BDClasse

        stBar_Panel1.Text = VBLibrary.VB6Methods.Format6(F_REM.F_sTpFolha, "0#\.0#", 0, 0)
			
		F_Main.oREMObj.REM_CodEmpTabela = P_EmpRubrica
		stBar_Panel2.Text = F_Main.oREMObj.REM_fGetNomeTpFolha(F_REM.F_sTpFolha)
				
		lfCancela = False ' A principio, nao cancela
		lfModificou = False ' A principio, nao modificou
				
		' Starting row count follows the grid height; the loop below adds rows as needed.
		Grid1.Rows = CInt(Grid1.Height / 235)
		Grid1.Cols = 3
		Grid1.set_ColWidth(0, 1045)
		Grid1.set_ColWidth(1, 3800)
		Grid1.set_ColWidth(2, 800)
		Grid1.set_FixedAlignment(0, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
		Grid1.set_FixedAlignment(1, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
		Grid1.set_FixedAlignment(2, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
			
		Grid1.Row = 0
		Grid1.Col = 0
		Grid1.Text = "Rubrica"
		Grid1.Col = 1
		Grid1.Text = "Descrição"
		Grid1.Col = 2
		Grid1.Text = "Vínculo"
			
		With oCadFol
            .CodEmpresa = CR77Lib.P_EmpRubrica
            .CodFolha = F_REM.F_sTpFolha
			' MontaSetTfr opens the read, and Retorno stays 0 while a current rubric exists;
			' LeProximoRub advances it.
			.MontaSetTfr()
				
			Dim wI As Short
			wI = 1
			Do While .Retorno = 0
				Grid1.Row = wI
				Grid1.Col = 0
				Grid1.Text = CStr(.RCodRubrica)
				Grid1.Col = 1
				Grid1.Text = .RDenominacao
				Grid1.Col = 2
                ' The picture is set when the object's CodFolha equals the current payroll type.
                If .CodFolha = F_REM.F_sTpFolha Then
                    Grid1.CellPicture = picOK.Picture
                Else
                    Grid1.CellPicture = VBLibrary.VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
                End If
				wI = wI + 1
				' Keeps one spare row past the filled one. With 10 rows (data rows 1 to 9),
				' filling row 9 makes wI 10, so Rows becomes 11.
				If wI > Grid1.Rows - 1 Then
					Grid1.Rows = wI + 1
				End If
				.LeProximoRub()
				VBLibrary.VB6Methods.DoEvents6()
			Loop 
		End With
Form_Load_Fim: 
		Grid1.Row = 1
		Grid1.Col = 0
			
        Call CR77Lib.oErr.CR_HideStaticMsg("")
		Exit Sub
		
Form_Load_Error: 
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)

        Resume Form_Load_Fim
    End Sub
	
	Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
		If lfCancela Then
			lfModificou = False
		Else
			If lfModificou Then
				' Any answer other than 6 clears lfModificou, so Form_Unload skips saving and the
				' edits are lost.
				If CR77Lib.oErr.CR_Msg(192, 36, "Vinculação de Rubricas") <> 6 Then
					lfModificou = False
				End If
			End If
		End If
	End Sub
	
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error GoTo Fail

        If lfModificou = False Then Exit Sub

        Dim wI As Short
        Dim wRub As Short
        Dim wNumItens As Short
        Dim wPercent As Single

        'Remontando vinculos de rubricas
        wNumItens = Grid1.Rows - 1
        ' Progress step per row; with 20 rows each row adds 5, so row 4 reports 20. Only reached
        ' when something was modified.
        wPercent = 100 / wNumItens

        CR_fSetProgresso("Efetivando...", 2, "Folha: " & stBar_Panel2.Text, "Removendo vínculos anteriores...", 0)

        With oCadFol
            ' Writes use P_EmpTpFolha, while Form_Load read with P_EmpRubrica.
            .CodEmpresa = P_EmpTpFolha
            .CodFolha = F_REM.F_sTpFolha
            ' All existing links for this company and payroll type are removed first, so only rows
            ' still marked are rewritten below.
            .LimpaTfr()

            CR_fSetProgresso("Efetivando...", 1, "Folha: " & stBar_Panel2.Text, "Removendo vínculos anteriores...", 0)
            For wI = 1 To wNumItens
                Grid1.Row = wI
                Grid1.Col = 2
                ' Marked means the cell holds the same picture object as picOK, compared by
                ' reference.
                If Grid1.CellPicture Is picOK.Picture Then
                    Grid1.Col = 0
                    wRub = Val(Grid1.Text)
                    .CodEmpresa = P_EmpTpFolha
                    .CodFolha = F_REM.F_sTpFolha
                    .RCodRubrica = wRub
                    .GravaTfr()
                    If .Retorno <> 0 Then
                        ' A nonzero Retorno skips the error display but still resets progress and
                        ' cancels the unload.
                        GoTo FailReset
                    End If
                End If
                CR_fSetProgresso("Efetivando...", 1, "Folha: " & stBar_Panel2.Text, "Regerando...", wI * wPercent)

                VBLibrary.VB6Methods.DoEvents6()
            Next wI

            Call CR77Lib.CR_sResetProgresso()

            Call CR77Lib.oAudit.CR_Registra("Vinculação de Rubricas para Folha: " & stBar_Panel1.Text)
        End With
        Exit Sub

Fail:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Efetivação", 0)
FailReset:
        Call CR77Lib.CR_sResetProgresso()
        ' Cancelling the unload keeps the form open with the grid unchanged.
        Cancel = True
    End Sub
	
    Private Sub Grid1_Click() Handles Grid1.Click
        Grid1.Col = 0
        If Grid1.Text = "" Then Exit Sub
        If Not CR77Lib.CR_f76ChecaUsrPriv(F_REM.F_folUsrPriv, CRSegMgr80.crEnumPrivilegios.crIncluir, 0) Then Exit Sub
        ' altera o estado do bitmap na coluna de vinculo
        Grid1.Col = 2
        ' Toggles this row's mark; empty rows were already skipped above.
        If Grid1.CellPicture Is picOK.Picture Then
            Grid1.CellPicture = VBLibrary.VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
        Else
            Grid1.CellPicture = picOK.Picture
        End If
        lfModificou = True
        Grid1.Col = 0
    End Sub
End Class
