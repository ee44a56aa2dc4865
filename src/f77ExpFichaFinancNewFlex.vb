' Declares the per-instance state of a VB6Form-derived form: two ADODB recordsets, unsized string
' and numeric arrays, filter and field-structure arrays, selection flags, and a fixed form-type
' constant of 50.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports ADODB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class f77ExpFichaFinancNewFlex
	Inherits VB6Form
	
	Dim dset As Recordset
	Dim dsetaux As Recordset
	
	
	
	''' <summary>
	''' These array fields start as Nothing, so each must be ReDim'd before it is indexed.
	''' </summary>
	Dim vtCodFolha() As String
	Dim vtCompet() As String
	Dim SubGrupo() As Integer
	Dim Compet() As Integer
	
	Dim NroFilial As Short
	Dim Matricula As Integer
	Dim vEmpresa() As String
	Dim vFilial() As Short
	Dim vCargo() As String
	Dim vLotacao() As String
	Dim vTpPess() As String
	Dim vSituacao() As String
	Dim vMaoObra() As String
	Dim vTime() As String
	Dim vCodReceb() As String
	''' <summary>
	''' Declared at class level, so its value persists between calls and is shared by every member
	''' of the form instance.
	''' </summary>
	Dim i As Integer
	
	Dim iSelEmpresa As Short
	Dim lfLoading As Boolean
	Dim iRateioProjetoAtividade As Short
	Dim o76InformacaoAlvo As o76InformacaoAlvo
	
	Dim vFiltros() As TEstruturaFiltros
	Dim vEstruturaCampos() As TEstruturaCampos
	
	Const iTipoForm As Short = 50
	Dim iInclusao As Short
	
	'Required by the Windows Form Designer
	
End Class
