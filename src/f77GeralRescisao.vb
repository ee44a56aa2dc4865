' Holds the state of a form derived from VBLibrary.VB6Form: numeric working fields, unsized arrays
' of the TD_ record types, and public control arrays of frames and option buttons.
#Region "Imports"

Imports ADODB
Imports Lantalia.MensagemPadrao
Imports VB = Microsoft.VisualBasic
Imports CR.ConnectionInfo
Imports CR.ReportDocument


#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77GeralRescisao
    Inherits VBLibrary.VB6Form

    
    '-------------------------------------------------------------
    '-----------------Seguro Desemprego---------------------
    '-------------------------------------------------------------
    ''' <summary>
    ''' Short range applies here too: a code above 32767 fails on conversion instead of truncating.
    ''' </summary>
    Private rubRemCaged As Short
    ''' <summary>
    ''' In VB.NET every name in this list takes the trailing As type, so both fields are Double.
    ''' </summary>
    Private SalarAp, SalarPe As Double
    Private SalarUl, SalarGn As Double
    Private Arquivo As Short


    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until a ReDim sizes it, and indexing it
    ''' before then throws.
    ''' </summary>
    Private vtSubGrupo() As TD_SubGrupo
    ''' <summary>
    ''' This is a rectangular two-dimensional array, and it is also Nothing until a ReDim sizes it.
    ''' </summary>
    Private vtSubGrupoRubr(,) As TD_SubGrupoRubr
    Private vtRubGrv() As TD_RubGrava

    Private vtRubricaSubGrupo() As Short

    Private compet_ant As Integer

    Private RemMesAnt As Double
    
    'Required by the VB6 Form Designer
    Private components As System.ComponentModel.IContainer
    Public Frame1 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Frame)
    Public opImpTrctTermo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTermoQH As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opAprRem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
End Class
