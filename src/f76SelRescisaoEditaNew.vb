' Holds the state of a form that inherits VBLibrary.VB6Form: Short, Integer, Single, String and
' Date fields, a TD_ParamPessoa and an o76CargaHoraria reference, and public arrays of command and
' option buttons; it declares no methods of its own.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class f76SelRescisaoEditaNew
    Inherits VBLibrary.VB6Form

    Private lfCancela As Short

    'Campo que terá a função de boleano (Condição, True ou False).
    Private lfModoEdicao As Short
    Private lfVerif As Short

    Private lfLoading As Boolean

    Private llCompetResc As Integer
    Private DT As TD_ParamPessoa
    Private ldInIAqs As String
    Private ldFimAqs As String
    Private RubFalta As Short
    Private RubDedFalta As Short
    Private DeduzFaltas As Boolean
    Private UsaDiaFalta As Short
    Private liJRLimFaltas As Short
    Private lnJRPercRed As Single
    Private oQH As o76CargaHoraria
    Private Descarrega As Boolean
    Private SetaNome As Boolean
    ''' <summary>
    ''' Starts at -1, while every other field keeps its type's default (0, False, Nothing or the
    ''' zero Date) until assigned.
    ''' </summary>
    Private lCodPessoaSup As Integer = -1
    Private dtEstabDissidio As Date
    Private dtEstabFerias As Date
    Private IdSuspContrato As Short

    ''' <summary>
    ''' Container that Windows Forms designer code uses to hold non-visual components.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Public cmdPlist As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public opForApurBase13 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opForCalcMed13 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opForCalcMedFer As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opForApurBaseFer As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opForCalcMedAvPrv As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

End Class
