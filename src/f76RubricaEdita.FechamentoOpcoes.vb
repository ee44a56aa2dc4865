' Handles closing of the pay-item edit form, the option-button groups that mark the record as
' edited, and two helpers that delete a pay item's links through the shared connection
' HSIS.BDConexao. Closing is two-step: QueryUnload may cancel it to offer a save or to wait for
' the group registration screen, and only after that does Unload close the child forms and clear
' the F_REM flag saying this screen is open. Every Click and DblClick handler checks lfLoading, so
' values written while the form is being filled do not switch the toolbar to its edited state. The
' delete helpers build their SQL by concatenating the company fields P_EmpRubrica or P_EmpTpFolha
' with the given pay item code.
Option Strict Off
Option Explicit On


Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports ADODB
Imports VBLibrary
Imports VBLibrary.VB6Methods
Partial Friend Class f76RubricaEdita
	Inherits VBLibrary.VB6Form

#Region "Código gerado pelo Windows Form Designer "
#End Region

	' declaração de Variáveis
	
	Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload
		
		' An enabled Save button means the form holds pending changes. Answering Yes clicks Save
		' and cancels the close, so the user has to close again after saving. Answering No lets
		' the close go on.
		If CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.tbSalvar) Then
			If MsgBox6("Salva os dados?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Aviso") = MsgBoxResult.Yes Then
				CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbSalvar)
				Cancel = True
			End If
		End If
		
		' This check is separate from the save prompt. Even after Save is declined, an open group
		' registration screen still blocks the close, and the message tells the user to close that
		' screen first.
		If F_REM.F_CadGrupoRubrAberto = True Then
			Call MsgBox6("Encerre antes a tela do Cadastro de Grupos de Rubricas!", MsgBoxStyle.Critical, "Aviso")
			Cancel = True
		End If
		
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
		' Any error while unloading the child forms is ignored, so the window state, the mouse
		' pointer and the F_REM flag below are still reset.
		On Error Resume Next
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		' The child forms are closed before the open flag is cleared, so no dependent screen stays
		' up after this form reports itself closed.
		Unload6(f76RubricaIncidentes)
		Unload6(f76RubricaVincFolha)
		Unload6(f76RubricaAjustaPrioridade)
		
		' The window is restored to Normal before unload, so a minimized or maximized state is not
		' kept for the next time the form is shown.
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		
		' Cleared last. Other code reads this flag to know whether the pay-item edit screen is
		' still open, in the same way this form reads F_CadGrupoRubrAberto above.
		F_REM.F_EdicaoCadRubrAberto = False
		
	End Sub
	
	
	''' <summary>
	''' While lfLoading is set, the form is writing the saved values into the controls, and those
	''' writes can raise Click too. Without the guard, simply loading a record would switch the
	''' toolbar to its edited state.
	''' </summary>
	Private Sub opCompEvento_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	''' <summary>
	''' Option buttons cannot be unchecked by a single click, so a double click clears the choice.
	''' Clearing the choice is treated as an edit, just like picking one.
	''' </summary>
	Private Sub opCompEvento_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opCompEvento.Item(Index).Value = False
		End If
	End Sub
	
	''' <summary>
	''' Follows the same double-click rule as opCompEvento: the toolbar is marked as edited first,
	''' then the chosen button is cleared.
	''' </summary>
	Private Sub opESInformativa_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESInformativa.Item(Index).Value = False
		End If
	End Sub
	
	' ------------------ INSS ----------------
	
	Private Sub opESProc10INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	''' <summary>
	''' Each INSS and RPPS group below repeats this same pair: Click marks the record as edited, and
	''' DblClick also clears the clicked button. A change to how edits are flagged has to be made in
	''' every pair, because none of them share a routine.
	''' </summary>
	Private Sub opESProc10INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc10INSSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc11INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc11INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc11INSSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc12INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc12INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc12INSSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc13INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc13INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc13INSSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc14INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc14INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc14INSSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc15INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc15INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc15INSSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc1INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc1INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc1INSSContr.Item(Index).Value = False
		End If
	End Sub
	
	''' <summary>
	''' The RPPS groups use the same toolbar string and the same lfLoading guard as the INSS groups,
	''' so both kinds of group behave the same to the save logic.
	''' </summary>
	Private Sub opESProc1RPPSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc1RPPSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc1RPPSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc2INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc2INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc2INSSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc2RPPSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc2RPPSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc2RPPSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc3INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc3INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc3INSSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc3RPPSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc3RPPSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc3RPPSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc4INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc4INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc4INSSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc4RPPSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc4RPPSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc4RPPSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc5INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc5INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc5INSSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc5RPPSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc5RPPSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc5RPPSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc6INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc6INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc6INSSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc6RPPSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub opESProc6RPPSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc6RPPSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc7INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc7INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc7INSSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc7RPPSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc7RPPSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc7RPPSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc8INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc8INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc8INSSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProc9INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc9INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProc9INSSContr.Item(Index).Value = False
		End If
	End Sub
	
	''' <summary>
	''' The unnumbered INSS and RPPS groups follow the same Click/DblClick pattern as the numbered
	''' ones.
	''' </summary>
	Private Sub opESProcINSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProcINSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProcINSSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opESProcRPPSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub opESProcRPPSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
			opESProcRPPSContr.Item(Index).Value = False
		End If
	End Sub
	
	Private Sub opRateio_Click(ByRef Index As Short)
		
		' This part runs even during loading, so the enabled state of cmdPlst(4) matches the
		' loaded choice. Only opRateio(1) enables the picker. Choosing any other button disables
		' it and empties txRubrBase, so no base code is left over from an earlier choice.
		If opRateio.Item(1).Value Then
			cmdPlst.Item(4).Enabled = True
		Else
			cmdPlst.Item(4).Enabled = False
			txRubrBase.Text = ""
		End If
		
		' Only the toolbar update is skipped during loading. The enable and clear step above
		' always runs.
		If Not lfLoading Then
			Call CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	''' <summary>
	''' Deletes the base links of pay item pCodRub within company P_EmpRubrica. pTipo
	''' "B" matches on the base code; any other value matches on the incidence code.
	''' </summary>
	Private Sub sLimpaVincBases(ByVal pCodRub As Object, ByVal pTipo As Object)
		
		Dim lsSql As String
		
		lsSql = ""
		' Errors from building or running the DELETE are ignored, so the caller cannot tell
		' whether any rows were removed.
		On Error Resume Next
		
		lsSql = "DELETE FROM BASE WHERE basCodEmpresa ='" & P_EmpRubrica & "'"
		
		' Under Option Strict Off, pTipo is compared as text. For example, pCodRub 12 with pTipo
		' "B" adds " AND basCodigoRubricaBase=12", while pTipo "I" adds " AND
		' basCodigoRubricaIncid=12". pCodRub is not quoted, so it must be numeric.
		If pTipo = "B" Then
			lsSql = lsSql & " AND basCodigoRubricaBase=" & pCodRub
		Else
			lsSql = lsSql & " AND basCodigoRubricaIncid=" & pCodRub
		End If
		
		' The statement runs directly on the shared connection. The only filter is the company
		' field plus one code column, so every matching link row is removed.
		HSIS.BDConexao.Execute(lsSql)
		
	End Sub
	
	''' <summary>
	''' Deletes the payroll-type links of pay item pCodRub within company
	''' P_EmpTpFolha. The company code is quoted, but the pay item code is not, so it must be
	''' numeric.
	''' </summary>
	Private Sub sLimpaVincFolha(ByVal pCodRub As Object)
		
		Dim lsSql As String
		lsSql = ""
		' As in sLimpaVincBases, errors are ignored, and a failed delete leaves the links in place
		' without any message.
		On Error Resume Next
		
		lsSql = "DELETE FROM TIPOFOLHA_RUBRICA WHERE ttrCodEmpresa ='" & P_EmpTpFolha & "'"
		' For a company value X and pCodRub 7, the statement becomes "DELETE FROM
		' TIPOFOLHA_RUBRICA WHERE ttrCodEmpresa ='X' AND ttrCodigoRubrica=7". This removes the pay
		' item's links to every payroll type of that company.
		lsSql = lsSql & " AND ttrCodigoRubrica=" & pCodRub
		
		HSIS.BDConexao.Execute(lsSql)
		
	End Sub
End Class
