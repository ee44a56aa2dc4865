' Fills the form's branch and bank list boxes from database queries and clears list selections
' when the matching buttons are clicked. sListaFilial builds a FILIAL query whose filter depends
' on the general-issue checkbox. Unchecked limits rows to the logged-in company; checked spans all
' companies and prefixes each item with its company code. sCarregaDifBancos adds one line per bank
' code, for the bank type chosen by the opTpBanco option pair, into the list passed in. Both
' loaders close their recordset at fim and send errors through CR_TrataErros.
Partial Friend Class f76RelBancImpNew
	Inherits VBLibrary.VB6Form
	
	Private Sub sListaFilial()
		On Error GoTo menos1
		
		lstFilial.Clear()
		
		Sql = "SELECT filCodEmpresa, filNroFilial, filNomeFilial FROM FILIAL"
		If chkEmissaoGeral.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
			Sql = Sql & " WHERE filCodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
		End If
		
		' The earlier block writes WHERE only when the box is unchecked, so this branch must add
		' AND in that case and start the WHERE itself otherwise; change both blocks together.
		If chkEmissaoGeral.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
			Sql = Sql & " AND (filHabilitado = 0 OR filHabilitado Is Null) "
		Else
			Sql = Sql & " WHERE (filHabilitado = 0 OR filHabilitado Is Null) "
		End If
		
		
		Sql = Sql & " ORDER BY filCodEmpresa, filNroFilial ASC"
		
		dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql, , 0)
		Do While Not dsetaux.EOF
			If chkEmissaoGeral.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then 
                ' The branch number is left-padded to four digits, so 7 shows as '0007 - name'.
                lstFilial.AddItem(Strings.Right("0000" & dsetaux.Fields("FilNroFilial").Value, 4) & " - " & dsetaux.Fields("filNomeFilial").Value, -1)
            Else
                ' The company code is padded or cut to three characters so items line up, e.g.
                ' '01' gives '(01 )  0007 - name'.
                lstFilial.AddItem("(" & Strings.Left(dsetaux.Fields("filCodEmpresa").Value & Space(3), 3) & ")  " & Strings.Right("0000" & dsetaux.Fields("FilNroFilial").Value, 4) & " - " & dsetaux.Fields("filNomeFilial").Value, -1)
			End If
			dsetaux.MoveNext()
		Loop 
		
' Reached both normally and from the error handler, so the recordset is closed and released either
' way.
fim:
		If Not dsetaux Is Nothing Then
			dsetaux.Close()
		End If
		dsetaux = Nothing
		
		Exit Sub
menos1: 
        Dim dErro As Short = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Filiais")
        ' Code 5 from the handler resumes at the statement after the failure; any other code jumps
        ' to cleanup.
        If dErro = 5 Then Resume Next
        Resume fim
        
	End Sub
	
	
	Private Sub sCarregaDifBancos(ByRef pLstBancos As VBLibrary.VB6ListBox)
		Dim dSql As String = ""
		Dim dBancoAnterior As String = ""
		Dim bTem As Short
		
		On Error GoTo menos1
		
		
		lstDifBancos.Clear()
		
		dSql = "SELECT DISTINCT bcoCodBanco, bcoNomeBanco FROM BANCO_AGENCIA "
		
		If opTpBanco.Item(0).Value = True Then
			dSql = dSql & " WHERE bcoTipoBancoAgencia = 1 AND (bcoHabilitado = 0 OR bcoHabilitado Is Null)"
		Else
			dSql = dSql & " WHERE bcoTipoBancoAgencia = 2 AND (bcoHabilitado = 0 OR bcoHabilitado Is Null)"
		End If
		dSql = dSql & " ORDER BY bcoCodBanco ASC"
		
		Dim adsAux As ADODB.Recordset
        adsAux = CR77LibLogin.HSIS.BDConexao.Execute(dSql, , 0)
		
		dBancoAnterior = ""
		bTem = False
		
		
		
		If adsAux.EOF = False Then
			Do While Not adsAux.EOF
				
				' The first row is always added because there is no previous code to compare with
				' yet.
				If bTem = False Then 
					' Space(6 - Len6(code)) pads the code with spaces before ' - name'.
					pLstBancos.AddItem("" & adsAux.Fields("bcoCodBanco").Value & Space(6 - VBLibrary.VB6Methods.Len6("" & adsAux.Fields("bcoCodBanco").Value)) & " - " & adsAux.Fields("bcoNomeBanco").Value, -1)
					bTem = 1
					dBancoAnterior = Trim("" & adsAux.Fields("bcoCodBanco").Value)
					
					
				Else
					
					' DISTINCT applies to code and name together, so one code with two names
					' returns two rows. Rows are ordered by code, so comparing with the previous
					' trimmed code keeps one entry per code.
					If dBancoAnterior <> Trim("" & adsAux.Fields("bcoCodBanco").Value) Then 
						pLstBancos.AddItem("" & adsAux.Fields("bcoCodBanco").Value & Space(6 - VBLibrary.VB6Methods.Len6("" & adsAux.Fields("bcoCodBanco").Value)) & " - " & adsAux.Fields("bcoNomeBanco").Value, -1)
						dBancoAnterior = Trim("" & adsAux.Fields("bcoCodBanco").Value)
					End If
					
				End If
				
				adsAux.MoveNext()
			Loop 
		End If
		
fim:
		If Not adsAux Is Nothing Then
			adsAux.Close()
		End If
		adsAux = Nothing
		
		
		
		dSql = ""
		
		Exit Sub
menos1: 
        Dim dErro As Short = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carga Bancos")
        If dErro = 5 Then Resume Next
        Resume fim
        
	End Sub
	
	Private Sub chkEmissaoGeral_Click() Handles chkEmissaoGeral.Click
        On Error Resume Next
        ' Both lists depend on the checkbox, so both are rebuilt; errors are ignored here.
        sListaFilial()
        sListaLotacao()
    End Sub
	
	
	Private Sub cmdDesmDifTodos_Click() Handles cmdDesmDifTodos.Click
		Dim ii As Short
		
		' Deselects every item; the other clear-all handlers below do the same for their own
		' lists.
		For ii = 0 To lstDifBancos.ListCount - 1
			lstDifBancos.Selected(ii) = False
		Next 
	End Sub
	
	
	Private Sub cmdDesmFilTodos_Click() Handles cmdDesmFilTodos.Click
		Dim ii As Short
		
		For ii = 0 To lstFilial.ListCount - 1
			lstFilial.Selected(ii) = False
		Next 
		
	End Sub
	
	
	Private Sub cmdDesmLotacTodos_Click() Handles cmdDesmLotacTodos.Click
		Dim ii As Short
		
		For ii = 0 To lstLotac.ListCount - 1
			lstLotac.Selected(ii) = False
		Next 
		
	End Sub
	
	
	Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click
		Dim ii As Short
		
		For ii = 0 To lstBancos.ListCount - 1
			lstBancos.Selected(ii) = False
		Next 
		
	End Sub
	
	
	Private Sub cmdDesmTpPess_Click() Handles cmdDesmTpPess.Click
		Dim ii As Short
		
		For ii = 0 To lstTpPess.ListCount - 1
			lstTpPess.Selected(ii) = False
		Next 
		
	End Sub
End Class
