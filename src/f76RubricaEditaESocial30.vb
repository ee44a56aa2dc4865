' Declares the designer-generated part of a form built on VBLibrary.VB6Form: the control arrays
' that group its command buttons, option buttons and check boxes, and the private fields that hold
' its working state. Each control array lets one public field stand for a set of related controls,
' which code reaches by index.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f76RubricaEditaESocial30
    Inherits VBLibrary.VB6Form

#Region "Código gerado pelo Windows Form Designer "
    ''' <summary>
    ''' Standard Windows Forms designer container for the form's non-visual components.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Public cmdPlst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    ''' <summary>
    ''' The option-button arrays below are Public, so other code in the project can read or set the
    ''' chosen option through the form instance.
    ''' </summary>
    Public opTetoLantalia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESInformativa As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opESindApurIR As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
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
    ''' The INSS series is declared out of numeric order. Code reaches each array by its name, so
    ''' the order here carries no meaning.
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
    ''' Like the option arrays, the check-box arrays are addressed by index within their group.
    ''' </summary>
    Public chkAss As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
    Public chkImp As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
#End Region

    ''' <summary>
    ''' Fields declared with Dim at class level are Private to the form.
    ''' </summary>
    Dim oRub As o76Rubricas30
    ''' <summary>
    ''' Short fields hold values from -32768 to 32767 and are 0 until assigned.
    ''' </summary>
    Dim lfCancela As Short
    Dim lfModoEdicao As Short
    ''' <summary>
    ''' Is False until code sets it.
    ''' </summary>
    Dim lfLoading As Boolean
    Dim hSet As Short
    Dim lfLoadErro As Short
    Dim liOpcImp As Short, liVolta As Short
    Dim iFilialResp As Short
End Class
