' Reads the codes picked in the form's checked list boxes for person type, placement, position and
' branch into the form-level arrays, and fills the person-type list from the TIPO_PESSOA table.
' Each list item reads "code - name", and every reader keeps only the text before the first
' hyphen. So the lists must be loaded in that shape before the readers run. The arrays start empty
' on each call, and their filled slots begin at index 1.
Option Strict Off
Option Explicit On

Imports CR77Glo
Imports CR77Lib
Imports CR77LibLogin
Imports VB = Microsoft.VisualBasic
Imports ADODB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class f76ExpFichaFinancNew
	Inherits VBLibrary.VB6Form

	Dim dset As ADODB.Recordset
	Dim dsetaux As ADODB.Recordset
	Dim vrCodGrupo As Short
	Dim vtCodFolha() As String
	Dim vtCompet() As String
	Dim SubGrupo() As Object
	Dim Compet() As Object
	Dim NroFilial As Short
	Dim Matricula As Integer
	Dim vEmpresa() As String
	''' <summary>
	''' vFilial, vCargo, vLotacao and vTpPess are filled from index 1 upward and index 0 stays
	''' unused, so UBound gives the number of codes chosen.
	''' </summary>
	Dim vFilial() As Short
	Dim vCargo() As String
	Dim vLotacao() As String
	Dim vTpPess() As String
	Dim vSituacao() As String
	Dim vMaoObra() As String
	Dim vTime() As String
	Dim vCodReceb() As String
	Dim i
	Dim lCodPessoa As Integer
	Dim iSelEmpresa As Short

	Private components As System.ComponentModel.IContainer
	Public cmdGerar As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	Public cmdPlst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	Public OptMod As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public WithEvents lstFilial As VBLibrary.VB6CheckedListBox
	Public WithEvents lstCargo As VBLibrary.VB6CheckedListBox
	Public WithEvents lstLotac As VBLibrary.VB6CheckedListBox
	Public WithEvents lstTpPess As VBLibrary.VB6CheckedListBox

	Private Function fSelTpPess() As Object

		Dim j As Short
		Dim iConta As Short

		iConta = 0

		' Shrinking to index 0 drops what an earlier call stored, so nothing selected leaves
		' UBound at 0.
		ReDim Preserve vTpPess(iConta)
		If lstTpPess.SelCount > 0 Then

			For j = 0 To lstTpPess.ListCount - 1
				If lstTpPess.Selected(j) Then
					iConta = iConta + 1
					ReDim Preserve vTpPess(iConta)
					' For the item "12 - Gerente", InStr finds the hyphen at 4, Mid takes 3
					' characters, "12 ", and Trim gives "12".
					vTpPess(iConta) = Trim(Mid(lstTpPess.List(j), 1, InStr(lstTpPess.List(j), "-") - 1))
				End If
			Next
		End If
	End Function

	Private Function fSelLotacao() As Object

		Dim j As Short
		Dim iConta As Short

		iConta = 0

		ReDim Preserve vLotacao(iConta)
		If lstLotac.SelCount > 0 Then

			For j = 0 To lstLotac.ListCount - 1
				If lstLotac.Selected(j) Then
					iConta = iConta + 1
					ReDim Preserve vLotacao(iConta)
					vLotacao(iConta) = Trim(Mid(lstLotac.List(j), 1, InStr(lstLotac.List(j), "-") - 1))
				End If
			Next
		End If
	End Function

	Private Function fSelCargo() As Object

		Dim j As Short
		Dim iConta As Short

		iConta = 0

		ReDim Preserve vCargo(iConta)

		If lstCargo.SelCount > 0 Then

			For j = 0 To lstCargo.ListCount - 1
				If lstCargo.Selected(j) Then
					iConta = iConta + 1
					ReDim Preserve vCargo(iConta)
					vCargo(iConta) = Trim(Mid(lstCargo.List(j), 1, InStr(lstCargo.List(j), "-") - 1))

				End If
			Next
		End If

	End Function

	Private Function fSelFilial() As Object
		Dim j As Short
		Dim iConta As Short

		iConta = 0

		ReDim Preserve vFilial(iConta)

		If lstFilial.SelCount > 0 Then

			For j = 0 To lstFilial.ListCount - 1
				If lstFilial.Selected(j) Then
					iConta = iConta + 1
					ReDim Preserve vFilial(iConta)
					' Unlike the text codes, the branch code is turned into a Short, so the text
					' before the hyphen must be numeric.
					vFilial(iConta) = CShort(Mid(lstFilial.List(j), 1, InStr(lstFilial.List(j), "-") - 1))
				End If
			Next

		Else

			' With no branch ticked, a restriction level of 2 or more puts every listed branch in
			' the array, while a lower level leaves it empty.
			If oModObj.CR_TipoRestricao >= 2 Then

				For j = 0 To lstFilial.ListCount - 1
					iConta = iConta + 1
					ReDim Preserve vFilial(iConta)
					vFilial(iConta) = CShort(Mid(lstFilial.List(j), 1, InStr(lstFilial.List(j), "-") - 1))
				Next

			End If

		End If

	End Function

	Private Sub sListaTpPess()

		On Error GoTo Erro_

		lstTpPess.Clear()

		Sql = "Select * from TIPO_PESSOA Order by tppCodTipoPessoa ASC"
		dsetaux = HSIS.BDConexao.Execute(Sql)

		Do While Not dsetaux.EOF

			' This "code - name" shape is what the hyphen split in fSelTpPess depends on.
			lstTpPess.AddItem(CStr(dsetaux.Fields("tppCodTipoPessoa").Value) & " - " & dsetaux.Fields("tppDenominacao").Value)
			dsetaux.MoveNext()
		Loop

Sai_:
		If Not dsetaux Is Nothing Then dsetaux.Close()
		dsetaux = Nothing
		Exit Sub

Erro_:
		i = oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Carrega Tipos de Pessoas")
		' A handler result of 5 skips the failing line and goes on; any other result goes to Sai_,
		' which closes the recordset.
		If i = 5 Then Resume Next
		Resume Sai_

	End Sub

End Class
