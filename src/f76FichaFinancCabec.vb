' Declares the designer-generated part of a form built on VBLibrary.VB6Form, holding three private
' state fields, a component container and a public array of command buttons.
#Region "Imports"
Imports VB = Microsoft.VisualBasic

Imports VBLibrary
Imports VBLibrary.ConstantesBDPes
Imports CRCfgMgr80.Configuracoes
#End Region

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f76FichaFinancCabec
    Inherits VBLibrary.VB6Form

#Region "Objects"
#End Region

#Region "Global Variables"
    Private dDataVigencia As Object
    Private iNroNivel As Short
    Private lfLoading As Boolean
#End Region

#Region "Código gerado pelo Windows Form Designer"

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Public, so code outside the form can reach this button array.
    ''' </summary>
    Public cmdPlist As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)

#End Region

End Class
