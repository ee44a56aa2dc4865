Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary.Support.LateBoundObject
Imports CR_URLCheck

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class f76SelFolhaEdita
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Declared with Dim at class level, these fields are private to this form and last as long as
	''' the form instance. Their values are not shared between two open copies of the screen.
	''' </summary>
	Dim lfCancela As Short 'Indica se o processo de remuneração foi cancelado
	Dim lfModoEdicao As Short 'Variável que indica o modo de edição
	''' <summary>
	''' lfLoading is Boolean while the neighbouring flags are Short, so compare each one using its
	''' own type rather than assuming they all hold True or False.
	''' </summary>
	Dim lfLoading As Boolean 'Indica se o programa está sendo carregado
	Dim lfCaracFl As Short 'Variável que recebe o tipo de funcionalismo
	Dim llCompetencia As Integer
	Dim liTpIntFl As Short
	Dim liApropriada As Short
	Dim liDiasAntes As Short
	Dim iTipoRegPrev As Short

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'UPGRADE_NOTE: cmdPlist is an array that requires individual initialization. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E1FF3F3-E23E-40AF-8A95-85D1D4D75BF1"'
	Public cmdPlist As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	'UPGRADE_NOTE: optEncerra is an array that requires individual initialization. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E1FF3F3-E23E-40AF-8A95-85D1D4D75BF1"'
	Public optEncerra As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	'UPGRADE_NOTE: optFerias is an array that requires individual initialization. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="8E1FF3F3-E23E-40AF-8A95-85D1D4D75BF1"'
	Public optFerias As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
End Class
