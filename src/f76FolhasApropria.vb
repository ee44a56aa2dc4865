' The form lists the folhas apropriadoras linked to the current sheet (F_REM.F_sTpFolha of company
' P_EmpTpFolha), adds links chosen from a picklist and removes the selected link. Every operation
' reuses the single oFlApr object: it sets CodEmpresa and CodFolha, plus CodFolhaAprop where
' needed, before calling MontaSet, Salva or Exclui, and treats Retorno = 0 as success. Load fills
' the list, Vincula opens PL1, and PL1_Change saves the choice. Both PL1_Change and Desvincula
' rebuild the list through sMontaLista after a successful change.
Imports VB = Microsoft.VisualBasic
Friend Class f76FolhasApropria
	Inherits VBLibrary.VB6Form
    '----------------------------------------------------------------------------------
    'Objetivo: Vincular as folhas processadoras com a folha apropriadora selecionada
    '----------------------------------------------------------------------------------

    Private oFlApr As New oFolhasAprop

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub

    Private Sub cmdDesvincula_Click() Handles cmdDesvincula.Click
        'verifica se o usuario tem privilegio de exclusao
        If Not CR_f76ChecaUsrPriv(F_REM.F_folUsrPriv, crEnumPrivilegios.crPrivDel, 0) Then Exit Sub

        On Error GoTo Erro_cmdDesvincula
        ' ListIndex is -1 when no item is selected, so the sub leaves before the busy pointer is
        ' set.
        If List1.ListIndex < 0 Then Exit Sub
        Me.MousePointer = 11

        With oFlApr
            .CodEmpresa = CR77Lib.P_EmpTpFolha
            .CodFolha = F_REM.F_sTpFolha
            ' sMontaLista builds items as code & " - " & name, so the first four characters are
            ' taken as the code. This assumes the code is exactly four characters long.
            .CodFolhaAprop = VB.Left(List1.List(List1.ListIndex), 4)
            .Exclui()
            If .Retorno = 0 Then
                Call sMontaLista()
            End If
        End With
        ' The button is disabled even when Exclui fails, so the user must click an item again to
        ' retry.
        cmdDesvincula.Enabled = False
        Me.MousePointer = 0
        Exit Sub

Erro_cmdDesvincula:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), vbOKOnly, "Desvinculação")
        Me.MousePointer = 0
    End Sub
    Private Sub cmdVincula_Click() Handles cmdVincula.Click
        'exibe pickList de Folha de Tipo 0 )
        If Not CR_f76ChecaUsrPriv(F_REM.F_folUsrPriv, crEnumPrivilegios.crPrivInclui, 0) Then Exit Sub

        ' The busy pointer stays on until PL1_Change or PL1_TrapError resets it.
        Me.MousePointer = 11
        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)
        PL1.Tipo = 0
        PL1.Titulo = "Tipos de Folha"
        PL1.Campo1 = "tflCodFolha"
        PL1.Campo2 = "tflDenominRotina"
        ' Doubling single quotes keeps the company code inside the SQL literal. Only sheets with
        ' tflTipoFolha = 0 are offered.
        PL1.Sql = "TIPOFOLHA WHERE tflCodEmpresa='" & Replace(CR77Lib.P_EmpTpFolha, "'", "''") & "' AND tflTipoFolha=0 "
        PL1.SqlOrdCod = "ORDER BY tflCodFolha ASC"
        PL1.Ativa()
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo Errotbar1_itclick
        Select Case Button.Key

            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
        End Select
        Exit Sub

Errotbar1_itclick:
        Dim lResult As Short : lResult = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical + vbOKOnly, "Operação", 0)

    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        CR_s76CenterForm(Me)
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000000")

        With oFlApr
            SetaConexao(.BD)
        End With

        stBar_Control.Width = Me.Width / 15 - 1

        ' The backslash makes the dot a literal separator in the mask.
        stBar_Panel1.Text = VBLibrary.VB6Methods.Format6(F_REM.F_sTpFolha, "0#\.0#", 0, 0)
        ' The description is read from the txDenom box on the f76FolhasCadastro form.
        stBar_Panel2.Text = f76FolhasCadastro.txDenom.Text

        'rotina que carrega a lista das folhas incorporadas
        Call sMontaLista()
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next

        Me.MousePointer = 11

        Me.MousePointer = 0
    End Sub

    Private Sub List1_Click() Handles List1.Click
        cmdDesvincula.Enabled = True
    End Sub

    Private Sub sMontaLista()
        ' Pending UI events run before the list is cleared and rebuilt.
        VBLibrary.VB6Methods.DoEvents6()
        On Error GoTo Err_sMontaLista
        Dim lResult As Short

        Me.MousePointer = 11
        List1.Clear()
        With oFlApr
            .CodEmpresa = CR77Lib.P_EmpTpFolha
            .CodFolha = F_REM.F_sTpFolha
            .MontaSet()
            ' Any nonzero Retorno after MontaSet means there are no rows to show, and the list
            ' stays empty.
            If .Retorno Then Me.MousePointer = 0 : Exit Sub

            Do While .Retorno = 0
                ' The name lookup uses the rubric company, not P_EmpTpFolha.
                F_Main.oREMObj.REM_CodEmpTabela = CR77Lib.P_EmpRubrica
                List1.AddItem(.CodFolhaAprop & " - " & F_Main.oREMObj.REM_fGetNomeTpFolha(VBLibrary.VB6SpecialMethods.ByVal6(Of String)(.CodFolhaAprop)), -1)
                .LeProximo()
            Loop
        End With
        Me.MousePointer = 0
        Exit Sub

Err_sMontaLista:
        lResult = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), vbOKOnly, "Exibição da tela")
        ' When the handler returns 5, execution resumes at the statement after the failure, so one
        ' bad row does not stop the rest of the list.
        If lResult = 5 Then Resume Next    'Resume para continuar a exibição das demais Funções
        Me.MousePointer = 0
    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        On Error GoTo Errop1_change
        ' Status False means the picklist closed without a choice, so nothing is saved.
        If Status Then
            With oFlApr
                .CodEmpresa = CR77Lib.P_EmpTpFolha
                .CodFolha = F_REM.F_sTpFolha
                .CodFolhaAprop = PL1.Retorno1
                .Salva()
                If .Retorno = 0 Then
                    ' An audit entry is written only after a successful save.
                    CR77Lib.oAudit.CR_Registra("Cad. Folhas e Proc./Folhas Apropr./Manutenção/Folha Apropr.: " & F_REM.F_sTpFolha)
                    Call sMontaLista()
                End If
            End With
        End If

Fim_PL1_Change: Me.MousePointer = 0
        Exit Sub
Errop1_change:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), vbOKOnly, "Vinculação")
        ' Resuming at the label makes sure the pointer is reset after an error.
        Resume Fim_PL1_Change
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        oErr.CR_TrataErros(CodErro, Descricao, vbOKOnly + vbCritical, "Picklist")
        Me.MousePointer = 0
    End Sub
End Class
