' Declares the state and the indexed control groups of a form built on VBLibrary.VB6Form; this
' code holds fields only and runs no logic of its own.
Imports System.Windows.Forms
Imports ADODB


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f76RubricaEdita
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Class-level Dim fields are private to the class, so oRub and the flags below are reachable
    ''' only from inside f76RubricaEdita.
    ''' </summary>
    Dim oRub As o76Rubricas
    ''' <summary>
    ''' Declared Short rather than Boolean, unlike lfLoading, so it can hold values other than True
    ''' and False; a Short set from True holds -1.
    ''' </summary>
    Dim lfCancela As Short
    Dim lfModoEdicao As Short
    ''' <summary>
    ''' The only Boolean among these fields.
    ''' </summary>
    Dim lfLoading As Boolean
    Dim hSet As Short
    Dim lfLoadErro As Short
    Dim liOpcImp As Short
    Dim liVolta As Short
    Dim iFilialResp As Short

#Region "Código gerado pelo Windows Form Designer "
    'O Windows Form Designer requer o código a seguir
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each control array groups same-typed controls under one name, with each control reached by
    ''' its index.
    ''' </summary>
    Public cmdPlst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    ''' <summary>
    ''' Each option-button array below is its own named group, read and set by index.
    ''' </summary>
    Public opTetoLantalia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESInformativa As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opCompEvento As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc7RPPSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc6RPPSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc5RPPSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc4RPPSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc3RPPSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc2RPPSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc1RPPSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProcRPPSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    ''' <summary>
    ''' The declaration order of the INSS groups has no effect on how the form behaves.
    ''' </summary>
    Public opESProc15INSSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc14INSSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc13INSSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc12INSSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc11INSSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc10INSSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc9INSSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc8INSSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProcINSSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc1INSSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc2INSSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc3INSSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc4INSSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc5INSSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc6INSSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESProc7INSSContr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opVigRFx As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opRateio As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    ''' <summary>
    ''' Check boxes in an array keep independent states, unlike the option groups above.
    ''' </summary>
    Public chkAss As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
    Public chkImp As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
#End Region

End Class
