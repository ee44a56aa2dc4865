' Event handlers for a report form. On load it fills default dates from shared validity dates,
' loads a type list, limits one scope option by a security restriction and prepares the report
' preview. Picklist returns from PL1 store ids and codes in form fields and update the matching
' text boxes and option buttons. The option handlers and the picklist handler together decide
' whether the penalty and interest fields are enabled. Those two fields are money inputs that get
' checked and formatted. Toolbar buttons either close the form or call sImprime.
Imports VBLibrary
Imports VBLibrary.VB6Methods

Partial Friend Class f76RetencaoIRRFImp
	Inherits VBLibrary.VB6Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' Report1 is created before the components so it is never Nothing after construction.
		' Form_Load later replaces it with a new instance.
		Report1 = New CRRelMgr80.CRGerenciadorRelatorios
		InitializeComponents()
	End Sub
	
	'Form reemplaza a Dispose para limpiar la lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' The Finally block makes the base Dispose run even if disposing the components throws.
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	
	'Requerido por el Diseñador de Windows Forms
	
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		optAbrangencia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optAbrangencia_000, optAbrangencia_001})
		cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_004, cmdPLst_000, cmdPLst_006, cmdPLst_005, cmdPLst_001, cmdPLst_003, cmdPLst_002})
		opGrupo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opGrupo_001, opGrupo_000})
		opEmissao = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opEmissao_000, opEmissao_001})
		opTpRel = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpRel_000, opTpRel_001})
		opRegCaixaCompet = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRegCaixaCompet_001, opRegCaixaCompet_000})
		opGrupoDarf = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opGrupoDarf_000, opGrupoDarf_001})
		opEmissaoDARF = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opEmissaoDARF_000, opEmissaoDARF_001, opEmissaoDARF_002})
		opTpCNPJ = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpCNPJ_000, opTpCNPJ_001})
		Me.ObjectIsInitializing = False
	End Sub
	
#End Region 
	
	Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
		Dim vrContador As Short
		
		' With an empty list the loop does not run. The Short counter limits the list to 32767
		' items.
		For vrContador = 0 To lstTpFol.ListCount - 1
			lstTpFol.Selected(vrContador) = True
		Next 
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado ' 12.11.03 - P_I00615486 - Emissao do relatorio - Fim
		' Errors raised while unloading or printing are swallowed here, so the user sees no
		' failure report from this handler.
		On Error Resume Next
		' Only "SAI" and "IMPRIME" do anything. Any other key is ignored.
		Select Case Button.Key
			Case "SAI"
				Unload6(Me)
				
				Exit Sub
			Case "IMPRIME"
				Call sImprime()
				Exit Sub
			Case Else
				Exit Sub
		End Select
		
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		
		Call CR77Lib.setaHelpContextID(Me)
		
		Me.Icon = CR77LibView.FMDI.Icon
		Me.Top = 50
		Me.Left = 50
		
		CRTBAR1.CR_MostraTitulo((CR77LibLogin.HSIS.MostraTituloTBar))
		CRTBAR1.CR_SetBarra(("0000001"))
		
		' Each date is copied only when it is valid. Otherwise the field keeps its design-time
		' text.
		If IsDate6(CR77Lib.PC_dDtIniVig) Then
			txeDataInicio.Text = CR77Lib.PC_dDtIniVig
		End If
		If IsDate6(CR77Lib.PC_dDtFimVig) Then
			txeDataFinal.Text = CR77Lib.PC_dDtFimVig
		End If
		
		Call CR77Lib.oModObj.CR_sCarregaTpFolPerfil(lstTpFol, F_REM.F_Opcoes.VincEspFolhaUsr)
		
		' Any nonzero restriction disables the first scope option. Only zero enables it.
		If CR77Lib.oSegMgr.CR_Restricao = 0 Then
			
			optAbrangencia(0).Enabled = True
			
		Else
			
			optAbrangencia(0).Enabled = False
			
		End If
		
		' This replaces the instance made in the constructor, then sets up the preview using the
		' form caption.
		Report1 = New CRRelMgr80.CRGerenciadorRelatorios
		Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
		
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
	End Sub
	
	''' <summary>
	''' Index is not used. Option 1 needs a selected branch and option 2 needs a selected GPS entry.
	''' For example, choosing option 1 while txNomeFilialSelec is blank clears and disables both fee
	''' fields. Option 0 always enables them.
	''' </summary>
	Private Sub opEmissaoDARF_Click(ByRef Index As Short)
		
		If opEmissaoDARF(1).Value Then
			If Trim(txNomeFilialSelec.Text) = "" Then
				txValorMulta.Text = ""
				txValorMulta.Enabled = False
				txJurosEncargos.Text = ""
				txJurosEncargos.Enabled = False
			Else
				txValorMulta.Enabled = True
				txJurosEncargos.Enabled = True
			End If
		ElseIf opEmissaoDARF(2).Value Then 
			' 12.11.03 - P_I00615486 - Emissao do relatorio - Inicio
			If Trim(txNomeGpsSelec.Text) = "" Then
				txValorMulta.Text = ""
				txValorMulta.Enabled = False
				txJurosEncargos.Text = ""
				txJurosEncargos.Enabled = False
			Else
				txValorMulta.Enabled = True
				txJurosEncargos.Enabled = True
			End If
			' 12.11.03 - P_I00615486 - Emissao do relatorio - Fim
		Else
			txValorMulta.Enabled = True
			txJurosEncargos.Enabled = True
		End If
		
		
		' Option 0 forces the first CNPJ type and locks out the second. Any other option only
		' unlocks the second.
		If opEmissaoDARF(0).Value = True Then
			opTpCNPJ(0).Value = True
			opTpCNPJ(1).Value = False
			opTpCNPJ(1).Enabled = False
		Else
			opTpCNPJ(1).Enabled = True
		End If
		
	End Sub
	
	Private Sub opGrupoDarf_Click(ByRef Index As Short)
		
		' Index 0 selects the first regime option. Any other index clears both, leaving no regime
		' chosen.
		If Index = 0 Then
			opRegCaixaCompet(0).Value = True
		Else
			opRegCaixaCompet(0).Value = False
			opRegCaixaCompet(1).Value = False
		End If
		
	End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        ' Status False means the pick was cleared. Each case resets its id and field.
        If Not Status Then
            Select Case Indice
                Case 0
                    vrNroFilial = 0
                    txNomeFilial.Text = ""
                Case 1 ' filial selec
                    vrNroFilialSelec = 0
                    txNomeFilialSelec.Text = ""
                    txValorMulta.Text = ""
                    txValorMulta.Enabled = False
                    txJurosEncargos.Text = ""
                    txJurosEncargos.Enabled = False
                Case 2
                    txCdRetIR.Text = ""
                Case 3
                    vrNroFilialCentr = 0
                    txNomeFilialCentr.Text = ""
                Case 4
                    wgCodGrupo = 0
                    txDenomGrupo.Text = ""
                Case 5 ' gps selec - 12.11.03 - P_I00615486 - Emissao do relatorio
                    vrNroGPSSelec = 0
                    txNomeGpsSelec.Text = ""
                    txValorMulta.Text = ""
                    txValorMulta.Enabled = False
                    txJurosEncargos.Text = ""
                    txJurosEncargos.Enabled = False
                Case 6
                    wgCodGrupoDarf = 0
                    txDenomGrupoDarf.Text = ""
            End Select
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

            Exit Sub
        End If
        ' A confirmed pick stores Retorno1 as the id and shows "Retorno1-Retorno2". For example,
        ' 12 and "Centro" display as "12-Centro". Most cases also check the option button that
        ' goes with that pick.
        Select Case Indice
            Case 0
                vrNroFilial = PL1.Retorno1
                txNomeFilial.Text = PL1.Retorno1 & "-" & PL1.Retorno2
                opEmissao(1).Value = True
            Case 1
                vrNroFilialSelec = PL1.Retorno1
                txNomeFilialSelec.Text = PL1.Retorno1 & "-" & PL1.Retorno2
                ' Selecting a branch or a GPS entry enables the fee fields and blanks them, so
                ' amounts from an earlier pick are not carried over.
                opEmissaoDARF(1).Value = True
                txValorMulta.Enabled = True
                txJurosEncargos.Enabled = True
                txValorMulta.Text = ""
                txJurosEncargos.Text = ""
            Case 2
                txCdRetIR.Text = PL1.Retorno1

            Case 3
                vrNroFilialCentr = PL1.Retorno1
                txNomeFilialCentr.Text = PL1.Retorno1 & "-" & PL1.Retorno2
            Case 4
                ' Val reads a leading number and yields 0 when none is found, so a non-numeric
                ' code becomes 0, the same value as a cleared pick.
                wgCodGrupo = Val(PL1.Retorno1)
                txDenomGrupo.Text = PL1.Retorno2
                opGrupo(1).Value = True
            Case 5 ' gps  selec - 12.11.03 - P_I00615486 - Emissao do relatorio
                vrNroGPSSelec = PL1.Retorno1
                txNomeGpsSelec.Text = PL1.Retorno1 & "-" & PL1.Retorno2
                opEmissaoDARF(2).Value = True
                txValorMulta.Enabled = True
                txJurosEncargos.Enabled = True
                txValorMulta.Text = ""
                txJurosEncargos.Text = ""
            Case 6
                wgCodGrupoDarf = Val(PL1.Retorno1)
                txDenomGrupoDarf.Text = PL1.Retorno2
                opGrupoDarf(1).Value = True
        End Select
        ' The pointer is reset on both the clear path and the pick path.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub
	
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		' 12.11.03 - P_I00615486 - Emissao do relatorio - Inicio
		Call CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		' Picklist errors go through the shared error handler, and the pointer is reset so it is
		' not left in a busy state.
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		' 12.11.03 - P_I00615486 - Emissao do relatorio - Fim
	End Sub
	
	Private Sub txeDataFinal_GotFocus() Handles txeDataFinal.GotFocus
		
		' The date mask is applied only when the field gains focus.
		txeDataFinal.Mask = "##/##/####"
		
	End Sub
	
	Private Sub txeDataInicio_GotFocus() Handles txeDataInicio.GotFocus
		
		txeDataInicio.Mask = "##/##/####"
		
	End Sub
	
	Private Sub txJurosEncargos_KeyPress(ByRef KeyAscii As Short) Handles txJurosEncargos.KeyPress

        ' Enter validates the field. Non-numeric text shows message 24 and keeps focus here.
        ' Numeric text is reformatted, so "1234.5" becomes "1,234.50" under comma grouping and
        ' point decimals.
        If KeyAscii = Keys.Enter Then
			If Not IsNumeric6(txJurosEncargos.Text) Then
				Call CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
				txJurosEncargos.SetFocus()
			Else
				txJurosEncargos.Text = Format6(txJurosEncargos.Text, "#,##0.00")
			End If
		End If
		
	End Sub
	
	Private Sub txJurosEncargos_LostFocus() Handles txJurosEncargos.LostFocus
		
		' Leaving the field only formats numeric text. Invalid text stays as typed and no message
		' is shown.
		If IsNumeric6(txJurosEncargos.Text) Then
			txJurosEncargos.Text = Format6(txJurosEncargos.Text, "#,##0.00")
		End If
		
	End Sub
	
	Private Sub txValorMulta_KeyPress(ByRef KeyAscii As Short) Handles txValorMulta.KeyPress

        ' This works the same way as the interest field: Enter shows message 24 and refocuses on
        ' invalid text, or formats valid text to two decimals.
        If KeyAscii = Keys.Enter Then
			If Not IsNumeric6(txValorMulta.Text) Then
				Call CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
				txValorMulta.SetFocus()
			Else
				txValorMulta.Text = Format6(txValorMulta.Text, "#,##0.00")
			End If
		End If
		
	End Sub
	
	Private Sub txValorMulta_LostFocus() Handles txValorMulta.LostFocus
		
		' This mirrors the interest field's LostFocus: only a numeric value is reformatted.
		If IsNumeric6(txValorMulta.Text) Then
            txValorMulta.Text = Format6(txValorMulta.Text, "#,##0.00")
        End If
	End Sub
End Class
