' Handles closing and editing for this item form. Closing can offer to save through toolbar button
' 6, and is refused while F_REM.F_CadGrupoRubrAberto is set. Unloading then closes three related
' forms and clears the shared F_REM.F_EdicaoCadRubrAberto flag. The option-button handlers call
' CRTBAR1.CR_SetBarra with "00011" only when lfLoading is False, so values set while the form is
' being filled do not change the toolbar. Two helpers delete an item's link rows from BASE and
' TIPOFOLHA_RUBRICA over HSIS.BDConexao, and any database error reaches their caller.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports VBLibrary
Partial Class f76RubricaEditaESocial30
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' The two checks are separate. Answering No to the save prompt lets the close go on, but the
	''' second check can still block it.
	''' </summary>
	Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload
		
		If CRTBAR1.CR_BotaoAtivo(6) Then
			
			If VB6Methods.MsgBox6("Salva os dados?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Aviso") = MsgBoxResult.Yes Then
				
				' The save runs through the toolbar's own button 6 handler, so it follows the same
				' path as a click on that button.
				CRTBAR1.CR_ClicaBotao(6)
				
				' The close is cancelled after the save, so the form stays open and the user must
				' close it again.
				Cancel = True
				
			End If
			
		End If
		
		' This check runs whatever the save answer was, so the form cannot close while that other
		' screen's flag is True.
		If F_REM.F_CadGrupoRubrAberto Then
			
			VB6Methods.MsgBox6("Encerre antes a tela do Cadastro de Grupos de Rubricas!", MsgBoxStyle.Critical, "Aviso")
			
			Cancel = True
			
		End If
		
	End Sub
	
	''' <summary>
	''' Because of On Error Resume Next, a failure in any step below is skipped, so the shared flag
	''' at the end is still cleared.
	''' </summary>
	Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
		On Error Resume Next
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		' The three dependent forms close with this one, so none of them is left open after the
		' editing screen is gone.
		VB6Methods.Unload6(f76RubricaIncidentes)
		VB6Methods.Unload6(f76RubricaVincFolha)
		VB6Methods.Unload6(f76RubricaAjustaPrioridade)
		
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		' The pointer is set to the hourglass above and back to the default here, so the two lines
		' must stay paired.
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		
		' Other code that reads this flag sees the item editing screen as closed from here on.
		F_REM.F_EdicaoCadRubrAberto = False
		
	End Sub
	
	''' <summary>
	''' The lfLoading guard keeps the toolbar unchanged while option values are being set in code
	''' during loading.
	''' </summary>
	Private Sub opCompEvento_Click(ByRef Index As Short)
		If Not lfLoading Then
			
			CRTBAR1.CR_SetBarra("00011")
			
		End If
	End Sub
	
	''' <summary>
	''' Double-clicking an option sets the toolbar state as a click does, then resets that indexed
	''' option to 0, so the user can clear a selection.
	''' </summary>
	Private Sub opCompEvento_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opCompEvento(Index).Value = 0
		End If
	End Sub
	
	''' <summary>
	''' The Click and DblClick pairs from here down all follow the same two patterns, keyed by the
	''' control array Index.
	''' </summary>
	Private Sub opESInformativa_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESInformativa(Index).Value = 0
		End If
	End Sub
	
	''' <summary>
	''' Each Click handler here only updates the toolbar, and only when lfLoading is False.
	''' </summary>
	Private Sub opESProc10INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	''' <summary>
	''' Each DblClick handler updates the toolbar and then resets the option at Index to 0.
	''' </summary>
	Private Sub opESProc10INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc10INSSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc11INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc11INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc11INSSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc12INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc12INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc12INSSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc13INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc13INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc13INSSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc14INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc14INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc14INSSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc15INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc15INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc15INSSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc1INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc1INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc1INSSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc1RPPSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc1RPPSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc1RPPSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc2INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc2INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc2INSSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc2RPPSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc2RPPSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc2RPPSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc3INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc3INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc3INSSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc3RPPSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc3RPPSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc3RPPSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc4INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc4INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc4INSSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc4RPPSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc4RPPSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc4RPPSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc5INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc5INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc5INSSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc5RPPSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc5RPPSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc5RPPSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc6INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc6INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc6INSSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc6RPPSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc6RPPSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc6RPPSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc7INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc7INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc7INSSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc7RPPSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc7RPPSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc7RPPSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc8INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc8INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc8INSSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProc9INSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProc9INSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProc9INSSContr(Index).Value = 0
		End If
	End Sub
	
	''' <summary>
	''' The unnumbered INSS and RPPS option groups use the same handlers as the numbered ones above.
	''' </summary>
	Private Sub opESProcINSSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProcINSSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProcINSSContr(Index).Value = 0
		End If
	End Sub
	
	Private Sub opESProcRPPSContr_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	Private Sub opESProcRPPSContr_DblClick(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			opESProcRPPSContr(Index).Value = 0
		End If
	End Sub
	
	''' <summary>
	''' The enable and clear logic runs even during loading, so cmdPlst(4) matches the loaded value.
	''' Only the toolbar update is guarded. For example, with opRateio(1) selected the button is
	''' enabled; with any other option it is disabled and txRubrBase is emptied.
	''' </summary>
	Private Sub opRateio_Click(ByRef Index As Short)
		If opRateio(1).Value Then
			cmdPlst(4).Enabled = True
		Else
			cmdPlst(4).Enabled = False
			txRubrBase.Text = ""
		End If
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	''' <summary>
	''' Deletes the item's base links for the company and item code on the shared connection. pTipo "B"
	''' matches the base-item column. Any other value matches the incidence column.
	''' </summary>
	Private Sub sLimpaVincBases(ByVal pCodRub As Object, ByVal pTipo As Object)
		
		Dim X$
		' Errors from building or running the command are passed on to the caller.
		On Error GoTo 0
		
		' The company code goes in quoted and pCodRub goes in unquoted, so pCodRub must already
		' read as a number. With P_EmpRubrica "01", pTipo "B" and pCodRub 120 the statement is:
		' DELETE FROM BASE WHERE basCodEmpresa ='01' AND basCodigoRubricaBase=120.
		X$ = "DELETE FROM BASE WHERE basCodEmpresa ='" & P_EmpRubrica & "'"
		If pTipo = "B" Then
			X$ = X$ & " AND basCodigoRubricaBase=" & pCodRub
		Else
			X$ = X$ & " AND basCodigoRubricaIncid=" & pCodRub
		End If
		
		' No affected-row count is read, so a call that matches no rows finishes quietly.
		HSIS.BDConexao.Execute(X$)
		
	End Sub
	
	''' <summary>
	''' Deletes the item's payroll-type links for company P_EmpTpFolha. This is a different company
	''' variable from the one sLimpaVincBases uses. With P_EmpTpFolha "01" and pCodRub 120 the
	''' statement is: DELETE FROM TIPOFOLHA_RUBRICA WHERE ttrCodEmpresa ='01' AND
	''' ttrCodigoRubrica=120.
	''' </summary>
	Private Sub sLimpaVincFolha(ByVal pCodRub As Object)
		
		Dim X$
		
		' Error trapping is off here, so a failed delete raises to the caller instead of being
		' skipped.
		On Error GoTo 0
		
		X$ = "DELETE FROM TIPOFOLHA_RUBRICA WHERE ttrCodEmpresa ='" & P_EmpTpFolha & "'"
		
		' The item code is appended unquoted, as in sLimpaVincBases, so it must be numeric text.
		X$ = X$ & " AND ttrCodigoRubrica=" & pCodRub
		
		HSIS.BDConexao.Execute(X$)
		
	End Sub
	
End Class
