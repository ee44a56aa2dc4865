' Drives the options screen for a financial summary report. On load it fills the filial combo and
' the payroll-type list, creates the report manager and starts the registration selector. As the
' user clicks, the option handlers enable, disable and force dependent choices, so the last click
' decides the final state. The lookup buttons set up the shared PL1 picker before showing it. The
' toolbar either closes the form or calls sImprime. lCodPessoa holds the person returned by
' CRMATR1.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f76ResumoFinanceiroNvImp2
	Inherits VBLibrary.VB6Form
    Dim vtTpFol() As Object
    Dim wgCodGrupo As Short
    ''' <summary>
    ''' Set by CRMATR1_Resposta. It holds -1 whenever that response reports a false status.
    ''' </summary>
    Private lCodPessoa As Integer
    Private iCodGPRS As Short
    Private components As System.ComponentModel.IContainer

    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public txDataPgto As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
    Public opCriQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public OptAb As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opCritImpr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opResBase As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opGrupo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opRes As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opSelPeriodo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public txeCompet As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
    Public opFolPg As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click

        Dim I As Short

        ' With an empty list the loop does not run.
        For I = 0 To lstTpFol.ListCount - 1
            lstTpFol.Selected(I) = False
        Next I
    End Sub

    Private Sub cmdPLst_Click(ByRef Index As Short)

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' The class and connection are assigned before the Select, so every lookup index uses the
        ' same connection.
        PL1.DBClasse = HSIS.BDClasse
        Call SetaConexao(PL1.DBConexao)

        ' Tipo is reset on every call. Cases 1 and 4 assign the same value again.
        PL1.Tipo = 0

        PL1.Indice = Index

        ' Indexes other than 0, 1, 4 and 5 match no case. PL1 then shows whatever title, fields
        ' and SQL it held from its previous setup.
        Select Case Index

            Case 0

                PL1.Titulo = "Lotação"
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                ' Sql carries only the table and filter. Code and alphabetical ordering are passed
                ' separately so the picker can switch between them. Only lots with lotHabilitado =
                ' 0 are listed.
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & P_EmpLotac & "' AND " & "lotHabilitado=0"
                PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"

            Case 1

                PL1.Tipo = 0

                PL1.Titulo = "Grps"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                ' A null grpHabilitado is treated as enabled, the same as 0.
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & HSIS.CodEmpresa & "' AND " & "(grpHabilitado = 0 OR grpHabilitado Is Null)"

                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
            Case 4

                PL1.Tipo = 0

                PL1.Titulo = "Grupos de Rubricas"
                PL1.Campo1 = "grpCodGrupo"
                PL1.Campo2 = "grpDenominacao"
                PL1.Sql = "GRUPO WHERE grpCodEmpresa='" & P_EmpRubrica & "'"
                ' No SqlOrdAlfa is set here, so alphabetical order keeps the value left by an
                ' earlier lookup.
                PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"
            Case 5

                PL1.Titulo = "Unidade de Negócio"
                PL1.Campo1 = "CodUnidade"
                PL1.Campo2 = "Denominacao"
                PL1.Sql = "UNIDADE_NEGOCIO " & "WHERE CodEmpresaLotacao = '" & P_EmpLotac & "'"
                PL1.SqlOrdCod = "ORDER BY CodUnidade ASC"
                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
        End Select
        Call PL1.Ativa()
    End Sub
    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click

        Dim I As Short

        For I = 0 To lstTpFol.ListCount - 1
            lstTpFol.Selected(I) = True
        Next I
    End Sub
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro

        Dim ErrosExibe As Short
        ' The value returned by CR_ExibeErros is stored but never read.
        ErrosExibe = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
    End Sub

    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

        ' Pending UI messages are processed before the selector's result is read.
        Call VB6Methods.DoEvents6()

        If Status Then

            Me.lCodPessoa = CRMATR1.CR_oCodPessoa

        Else

            ' -1 marks that no valid person was returned.
            Me.lCodPessoa = -1
        End If
    End Sub
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        ' Errors raised while closing are ignored. sImprime shows its own errors.
        On Error Resume Next

        Select Case Button.Key
            Case "SAI"

                Call VB6Methods.Unload6(Me)

            Case "IMPRIME"

                Call sImprime()
        End Select
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)

        Me.Icon = FMDI.Icon
        Me.Top = 0
        Me.Left = 50

        Call Me.CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar())
        Call Me.CRTBAR1.CR_SetBarra("0000001")

        Call oModObj.CR_sCarregaFiliais(Me.cbFilial, 2)

        Call sCarregaTpFol(lstTpFol)

        ' The report manager must exist before CR_s77SetRPreviewDim receives it further down.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios

        With MATRIC

            ' These MATRIC settings are assigned before CR_fStartMATRIC is called with CRMATR1.
            ' bOk is not read afterwards.
            .Cadastro = 0
            .Pessoa = 0
            .Situacao = 2
            .PermiteSelecao = True
            .TituloQuadro = "Emissão Individual para Opção Relatório Analítico (Conforme Opção de Emissão)"

        End With

        Dim bOk As Boolean = CR_fStartMATRIC(Me.CRMATR1)

        ' Option 3 can be used only when the security manager reports restriction 0.
        If oSegMgr.CR_Restricao = 0 Then
            Me.optOpc(3).Enabled = True
        Else
            Me.optOpc(3).Enabled = False
        End If

        Call CR_s77SetRPreviewDim(Report1, Me.Caption)

        ' The second period option is the default selection when the form opens.
        opSelPeriodo(1).Value = True

    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload

        ' Clearing the default instance makes the next access to My.Forms build a new form.
        My.Forms.f76ResumoFinanceiroNvImp2 = Nothing

    End Sub
    Private Sub opCriQbr_Click(ByRef Index As Short)

        ' Index 0 labels the grouping captions for lotação and index 1 for GPS. Any other index
        ' leaves the captions unchanged.
        Select Case Index

            Case 0

                optOpc(2).Caption = "Lotação Específica"
                opRes(2).Caption = "Lotação"
                chkPaginaNova.Caption = "Quebra Página por Lotação"

            Case 1

                optOpc(2).Caption = "GPS Específica"
                opRes(2).Caption = "GPS"
                chkPaginaNova.Caption = "Quebra Página por GPS"

        End Select
    End Sub
    Private Sub opRes_Click(ByRef Index As Short)

        ' A page break per group applies only to result 2. Every other result clears and disables
        ' the checkbox.
        If Index = 2 Then
            Me.chkPaginaNova.Enabled = True
            Me.chkPaginaNova.Value = 1
        Else
            Me.chkPaginaNova.Value = 0
            Me.chkPaginaNova.Enabled = False
        End If
    End Sub
    Private Sub opResBase_Click(ByRef Index As Short)

        ' Result base 0 forces print criterion 2 and locks its frame. Any other base unlocks the
        ' frame without changing the choice.
        If Index = 0 Then

            Me.opCritImpr.Item(2).Value = True
            Me.frCritImpr.Enabled = False
        Else
            Me.frCritImpr.Enabled = True
        End If
    End Sub
    Private Sub opSelPeriodo_Click(ByRef Index As Short)
        On Error Resume Next

        ' For period 0, the first payment option is enabled, layout 0 and result base 0 are
        ' forced, and both dependent frames are locked.
        If Index = 0 Then

            Me.opFolPg(0).Enabled = True
            Me.OptAb.Item(1).Enabled = False
            Me.OptAb.Item(0).Value = True
            Me.opResBase.Item(0).Value = True
            Me.frResBase.Enabled = False

            Me.opCritImpr.Item(2).Value = True
            Me.frCritImpr.Enabled = False

        Else

            ' For any other period, the first payment option is disabled after the second one is
            ' selected, and layout 1 becomes available.
            Me.opFolPg(1).Value = True
            Me.opFolPg(0).Enabled = False
            Me.OptAb.Item(1).Enabled = True
            Me.frResBase.Enabled = True
            Me.opResBase.Item(0).Value = True

            Me.opCritImpr.Item(0).Value = True
            Me.frCritImpr.Enabled = False

            ' Result base 0 was set above and is then overridden here. The branch ends with base 1
            ' and criterion 0, and the criterion frame stays disabled.
            Me.opResBase.Item(1).Value = True
        End If
    End Sub
    Private Sub OptAb_Click(ByRef Index As Short)

        ' The handler reads the current state of OptAb(0) rather than Index. Layout 0 clears and
        ' disables both order options and the column page break. Any other layout enables them,
        ' selects order 0 and ticks the page break.
        If OptAb.Item(0).Value = True Then

            Me.opOrdem.Item(0).Value = False
            Me.opOrdem.Item(1).Value = False
            Me.opOrdem.Item(0).Enabled = False
            Me.opOrdem.Item(1).Enabled = False
            Me.chkPaginaNovaCol.Value = 0
            Me.chkPaginaNovaCol.Enabled = False

        Else

            Me.opOrdem.Item(0).Enabled = True
            Me.opOrdem.Item(1).Enabled = True
            Me.opOrdem.Item(0).Value = True
            Me.chkPaginaNovaCol.Enabled = True
            Me.chkPaginaNovaCol.Value = 1
        End If
    End Sub
    Private Sub optOpc_Click(ByRef Index As Short)

        ' Option 0 or 3 enables all four result types without changing the selection.
        If Index = 0 Or Index = 3 Then

            Me.opRes.Item(0).Enabled = True
            Me.opRes.Item(1).Enabled = True
            Me.opRes.Item(2).Enabled = True
            Me.opRes.Item(3).Enabled = True
        End If

        ' Option 1 disables result 0. If result 0 was selected, result 1 becomes selected instead.
        If Index = 1 Then

            Me.opRes.Item(0).Enabled = False
            Me.opRes.Item(1).Enabled = True
            Me.opRes.Item(2).Enabled = True
            If Me.opRes.Item(0).Value = True Then
                Me.opRes.Item(1).Value = True
            End If
            Me.opRes.Item(3).Enabled = True
        End If

        ' Option 2 allows only result 2 and selects it.
        If Index = 2 Then

            Me.opRes.Item(0).Enabled = False
            Me.opRes.Item(1).Enabled = False
            Me.opRes.Item(2).Enabled = True
            Me.opRes.Item(2).Value = True
            Me.opRes.Item(3).Enabled = False
        End If

        ' Option 4 allows results 2 and 3 and selects 3.
        If Index = 4 Then

            Me.opRes.Item(0).Enabled = False
            Me.opRes.Item(1).Enabled = False
            Me.opRes.Item(2).Enabled = True
            Me.opRes.Item(3).Enabled = True
            Me.opRes.Item(3).Value = True
        End If

        ' Option 5 enables all result types and selects 3. Any index not tested above leaves the
        ' result types unchanged.
        If Index = 5 Then

            Me.opRes.Item(0).Enabled = True
            Me.opRes.Item(1).Enabled = True
            Me.opRes.Item(2).Enabled = True
            Me.opRes.Item(3).Enabled = True
            Me.opRes.Item(3).Value = True
        End If
    End Sub

End Class
