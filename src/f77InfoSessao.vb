Option Strict Off
Option Explicit On

''' <summary>
''' Ajuda › Sobre: shown modal by the main window with the session's user, company, branch,
''' station, data source and the program's version.
''' </summary>
Friend Class f77InfoSessao
    Inherits VBLibrary.VB6Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

    Private Sub cmdOK_Click() Handles cmdOK.Click
        VBLibrary.VB6Methods.Unload6(Me)
    End Sub

    ''' <summary>
    ''' Toolbar keys other than "SAI" are ignored.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
        End Select
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        ' Any failing statement below is skipped and the next one still runs, so one lookup that
        ' fails leaves its label unchanged while the other labels are filled.
        On Error Resume Next

        setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        CR_s76CenterForm(Me)
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000000")

        ' The level name is added in parentheses only when it is not blank after Trim; the station
        ' and version lines follow the same rule for their suffixes.
        lblUsuario.Caption = HSIS.UsrNome & If(Trim(HSIS.UsrNomeNivel) <> "", " (" & HSIS.UsrNomeNivel & ")", "")
        lblEmpresa.Caption = HSIS.CodEmpresa & " - " & HSIS.NomeEmpresa
        ' The branch number is padded to four digits, so 7 shows as "0007" before its name.
        lblFilial.Caption = VBLibrary.VB6Methods.Format6(I_iNroFilial, "0000", 0, 0) & " - " & oModObj.CR_f77GetNomeFilial(HSIS.CodEmpresa, I_iNroFilial)
        lblEstacao.Caption = CStr(HConexLoginAtivo.NroEstacao) & If(Trim(HSIS.NomeEstacao) <> "", " - " & HSIS.NomeEstacao, "")
        lblFonteDados.Caption = HConexLoginAtivo.FonteDados
        ' The assembly version comes first, then HSIS.VERSAO in parentheses when set.
        lblVersao.Caption = My.Application.Info.Version.ToString() & If(Trim(HSIS.VERSAO) <> "", " (" & HSIS.VERSAO & ")", "")
    End Sub

End Class
