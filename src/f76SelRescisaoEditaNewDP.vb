' Holds the private state fields and public control arrays of a form, declared as one part of a
' designer-generated partial class that derives from VBLibrary.VB6Form.
Imports CRToolBar80.Toolbar_Constants

Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76SelRescisaoEditaNewDP
    Inherits VBLibrary.VB6Form

    'Opções de operação dos toolbar
    Private lfCancela As Short
    Private lfModoEdicao As Short
    Private lfVerif As Short
    Private lfLoading As Boolean

    Private llCompetResc As Integer

    Private DT As TD_ParamPessoa 'Class
    ''' <summary>
    ''' Declared As Object, so this field and the next are late bound, hold Nothing until assigned,
    ''' and accept any value.
    ''' </summary>
    Private ldInIAqs As Object
    Private ldFimAqs As Object

    Private RubFalta As Short
    Private RubDedFalta As Short
    Private DeduzFaltas As Boolean
    Private UsaDiaFalta As Short
    Private liJRLimFaltas As Short
    Private lnJRPercRed As Single

    'Jornada Contratual / Carga Horaria
    Private oQH As o76CargaHoraria
    Private Descarrega As Boolean
    Private SetaNome As Boolean

    'Líder Superior da Pessoa Resicindida
    Private lCodPessoaSup As Integer = -1

    ''' <summary>
    ''' Dim at class level makes these fields private; each starts at the default Date value until
    ''' code sets it.
    ''' </summary>
    Dim dtEstabDissidio As Date
    Dim dtEstabFerias As Date

    Dim IdSuspContrato As Short

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control array groups controls of one type under a single public name.
    ''' </summary>
    Public cmdPlist As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public opForApurBase13 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opForCalcMed13 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opForCalcMedFer As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opForApurBaseFer As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opForCalcMedAvPrv As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

End Class
