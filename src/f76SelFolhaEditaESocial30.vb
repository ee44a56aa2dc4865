' Holds the form's per-instance state (Int16 flags, a Boolean, an Integer) and three typed control
' arrays; nothing here runs any logic.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary

Imports CRCnxMgr80.Cnx
Imports CRPDR80.Pdr
Imports CRAudit80
Imports LibZalsaRio
Imports CRProg80.ProgMgr


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f76SelFolhaEditaESocial30
    Inherits VBLibrary.VB6Form

#Region "Fields"
    ' Cancelou a tela
    Dim lfCancela As Int16

    ' Modo de edição
    Dim lfModoEdicao As Int16
    ''' <summary>
    ''' As a Boolean field, it starts as False until code assigns it.
    ''' </summary>
    Dim lfLoading As Boolean

    Dim lfCaracFl As Int16

    ''' <summary>
    ''' Declared as a 32-bit Integer, unlike the Int16 fields around it, so it can hold values above
    ''' 32767.
    ''' </summary>
    Dim llCompetencia As Integer

    Dim liTpIntFl As Int16
    Dim liApropriada As Int16

    Dim liDiasAntes As Int16


    Dim iTipoRegPrev As Int16
#End Region ' Fields

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' The generic type argument limits each array to one control kind, either command buttons or
    ''' option buttons.
    ''' </summary>
    Public cmdPlist As VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public optEncerra As VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optFerias As VB6ControlArray(Of VBLibrary.VB6OptionButton)
End Class
