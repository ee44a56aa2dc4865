' Maintains the links between the current payroll type and four code groups: person type, receipt
' code, salary type and situation. sMostraVinculos rebuilds the TWVinc tree from oFolVinc, with
' one group node per index 0 to 3, and each save or delete that returns Retorno = 0 rebuilds it
' again. Adding goes through the combo choice, then picklist PL1, whose result fills txValor and
' enables the add button, then the SALVA toolbar action. Deleting needs a leaf clicked first,
' which stores its group index and code in liIndex and lsCdVinc. A group index must mean the same
' thing in the combo order, the picklist cases, MontaSet/Salva/Exclui and the group node tags.
Option Strict Off
Option Explicit On
Friend Class f76FolhasVinculos
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Shared by tree loading, save and delete; CodEmpresa and CodFolha are set again before each
	''' use.
	''' </summary>
	Private oFolVinc As New oFolhaVinculos
	Private lfAlterado As Short
	''' <summary>
	''' Group index (0 to 3) of the clicked leaf, passed to Exclui; set to -1 when the root is
	''' clicked.
	''' </summary>
	Private liIndex As Short
	''' <summary>
	''' Code of the clicked leaf, passed to Exclui; empty when no leaf is selected, which keeps the
	''' delete button off in cbVinculos_Click.
	''' </summary>
	Private lsCdVinc As String = ""
	
	''' <summary>
	''' Group chosen in the combo; it decides both the picklist contents and the group Salva writes
	''' to.
	''' </summary>
	Private liIndInc As Short
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		ObjectIsInitializing = True
		InitializeComponent()
		ObjectIsInitializing = False
	End Sub
	
	Private Sub sMostraVinculos()
		
        Dim lNd As VBLibrary.VB6Node
        Dim lsRoot As String = ""
        Dim lsKey As String = ""
		
		On Error GoTo Err_Exibicao
		
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		With TWVinc
			.Nodes.Clear()
			.Style = VBLibrary.MSComctlLib.TreeStyleConstants.tvwTreelinesPlusMinusPictureText
			.LabelEdit = 1 'Não permite o uso do F2 para editar nome de nó.
			.ImageList = MDILantalia.ImageList1
			.Indentation = 2
		End With
		
		lsRoot = "Root"
		' The root is the only node without a parent, which is how TWVinc_NodeClick recognises it.
		lNd = TWVinc.Nodes.Add(, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwNext, lsRoot, "Vínculos", 0, 0)
		lNd.Image = 22
		lNd.Expanded = True
		
		With oFolVinc
			
			.CodEmpresa = P_EmpTpFolha
			.CodFolha = F_sTpFolha
			
			lsKey = "TPP"
            lNd = TWVinc.Nodes.Add(lsRoot, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, lsKey, "Tipo de Pessoa", 0, 0)
			
			lNd.Image = 20
			' The group Tag is the same index given to MontaSet, so TWVinc_NodeClick can read a
			' leaf's group from Node.Parent.Tag.
			lNd.Tag = 0
			lNd.Expanded = True
			
			' Retorno = 0 means a current row is available; an empty set leaves the group node
			' with no children.
			.MontaSet(0)
			lsRoot = lsKey
			Do While .Retorno = 0
				
				' The group prefix keeps node keys distinct when codes repeat across groups, e.g.
				' code 01 becomes TPP01 here and SIT01 under Situação.
				lsKey = "TPP" & .VCodigo
				
				lNd = TWVinc.Nodes.Add(lsRoot, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, lsKey, .VCodigo & " - " & .VDenominacao, 0, 0)
				
				lNd.Image = 23
				lNd.Tag = .VCodigo
				lNd.Expanded = True
				
				.LeProximo(0)
				
			Loop 
			
			
			lsRoot = "Root"
			
			lsKey = "RCB"
			lNd = TWVinc.Nodes.Add(lsRoot, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, lsKey, "Código de Recebimento", 0, 0)
			
			lNd.Image = 20
			lNd.Tag = 1
			lNd.Expanded = True
			
			.MontaSet(1)
			
			lsRoot = lsKey
			Do While .Retorno = 0
				
				lsKey = "RCB" & .VCodigo
				
				lNd = TWVinc.Nodes.Add(lsRoot, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, lsKey, .VCodigo & " - " & .VDenominacao, 0, 0)
				
				lNd.Image = 23
				lNd.Tag = .VCodigo
				lNd.Expanded = True
				
				.LeProximo(1)
				
			Loop 
			
			lsRoot = "Root"
			
            lsKey = "TPS"
            lNd = TWVinc.Nodes.Add(lsRoot, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, lsKey, "Tipo de Salário", 0, 0)
			
			lNd.Image = 20
			lNd.Tag = 2
			lNd.Expanded = True
			
			.MontaSet(2)
			lsRoot = lsKey
			Do While .Retorno = 0
				
				lsKey = "TPS" & .VCodigo
				
				lNd = TWVinc.Nodes.Add(lsRoot, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, lsKey, .VCodigo & " - " & .VDenominacao, 0, 0)
				
				lNd.Image = 23
				lNd.Tag = .VCodigo
				lNd.Expanded = True
				
				.LeProximo(2)
				
			Loop 
			
			
			lsRoot = "Root"
			
			lsKey = "SIT"
			lNd = TWVinc.Nodes.Add(lsRoot, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, lsKey, "Situação", 0, 0)
			lNd.Image = 20
			lNd.Tag = 3
			lNd.Expanded = True
			
			.MontaSet(3)
			lsRoot = lsKey
			Do While .Retorno = 0
				
				lsKey = "SIT" & .VCodigo
				
				lNd = TWVinc.Nodes.Add(lsRoot, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, lsKey, .VCodigo & " - " & .VDenominacao, 0, 0)
				
				lNd.Image = 23
				lNd.Tag = .VCodigo
				lNd.Expanded = True
				
				.LeProximo(3)
				
			Loop 
			
		End With		
		
' Reached both after a normal load and after the error handler gives up, so txValor is cleared and
' the pointer restored either way.
Exit_Exibicao: 
		
		txValor.Text = ""
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
Err_Exibicao: 
		
        ' A result of 5 resumes at the statement after the failing one, letting the load go on;
        ' any other result abandons the rest of the tree.
        If oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela") = 5 Then Resume Next
        Resume Exit_Exibicao
		
	End Sub
	
	
	Private Sub cbVinculos_Click() Handles cbVinculos.Click
		
		liIndInc = cbVinculos.ListIndex
		
		With Me
			.cmdPlst.Enabled = True
			.txValor.Text = ""
		End With 
		
        ' A leaf may still be selected from the tree, so deleting stays available after changing
        ' the combo.
        If lsCdVinc <> "" Then CRTBAR1.CR_SetBotao(CRTBTNDEL, crStatusENABLED)
		
	End Sub
	
	Private Sub cmdPLst_Click() Handles cmdPlst.Click
		
		' The pointer is restored in PL1_Change or PL1_TrapError, not here.
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)
		
		With PL1
            ' Fixed type is the default; only index 0 switches to a table picklist with explicit
            ' fields and ordering.
            .Tipo = CRPLst80.crEnumTipoPickList.CR_PL_FIXO
			.Indice = liIndInc
			
			Select Case liIndInc
				Case 0
                    .Tipo = CRPLst80.crEnumTipoPickList.CR_PL_TABELAS
                    .Titulo = "Tipos de Pessoa"
                    .Campo1 = "tppCodTipoPessoa"
                    .Campo2 = "tppDenominacao"
					
                    .Sql = "TIPO_PESSOA"
                    .SqlOrdCod = "ORDER BY tppCodTipoPessoa ASC"
				Case 1 : .Titulo = "Cód. de Recebimento" : .Sql = "CODRECEB"
				Case 2 : .Titulo = "Tipo de Salário" : .Sql = "TIPOSAL"
				' The Situação picklist excludes rows whose cadCodDetAssunto is '03'.
				Case 3 : .Titulo = "Situação" : .Sql = "SITUACAO WHERE cadCodDetAssunto <> '03'"
			End Select
			.Ativa()
		End With 
		
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		
		On Error GoTo Err_Rotina
		
		Select Case Button.Key
			
			Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
			Case "SALVA"
				If Not CR_f76ChecaUsrPriv(F_folUsrPriv, CRSegMgr80.crEnumPrivilegios.CR_PRIV_ADICIONAR, 0) Then Exit Sub
				
				If Trim(txValor.Text) = "" Then
					oErr.CR_Msg(172, 16, "Crítica")
                    Me.cmdPlst.SetFocus()
					Exit Sub
				End If
				
				MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
				
				With oFolVinc
					
					.CodEmpresa = P_EmpTpFolha
					.CodFolha = F_sTpFolha
					' The code is saved as picked into txValor, under the group in liIndInc.
					.VCodigo = txValor.Text
					
					.Salva(liIndInc)
					
					If .Retorno = 0 Then
                        oAudit.CR_Registra("Cad. Folhas e Proc./Vínculos da Folha/Manutenção/Folha: " & F_sTpFolha)
						sMostraVinculos()
					End If
					
				End With 
				
				' Runs whether or not the save succeeded, so the user must pick a group again in
				' the combo to re-enable the picklist button.
				txValor.Text = ""
                CRTBAR1.CR_SetBotao(CRTBTNADD, crStatusDISABLED)
				
				cmdPlst.Enabled = False
				
			Case "EDITA"
				
			Case "EXCLUI"
				
				If Not CR_f76ChecaUsrPriv(F_folUsrPriv, 3, 0) Then Exit Sub
				
				If oErr.CR_Msg(12, 292, "Exclusão") = 6 Then
					
					MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
					
					With oFolVinc
						
						.CodEmpresa = P_EmpTpFolha
						.CodFolha = F_sTpFolha
                        ' Uses the group and code captured at the last leaf click, not the combo
                        ' selection.
                        .Exclui(liIndex, lsCdVinc)
						
						If .Retorno = 0 Then
							lsCdVinc = ""
							sMostraVinculos()
						End If
					End With 
					
				End If
				
                CRTBAR1.CR_SetBotao(CRTBTNADD, crStatusDISABLED)
                CRTBAR1.CR_SetBotao(CRTBTNEDT, crStatusDISABLED)
                CRTBAR1.CR_SetBotao(CRTBTNDEL, crStatusDISABLED)
				
			Case "CANCELA"
				txValor.Text = ""
				cmdPlst.Enabled = False
                CRTBAR1.CR_SetBotao(CRTBTNADD, crStatusDISABLED)
                CRTBAR1.CR_SetBotao(CRTBTNEDT, crStatusDISABLED)
                CRTBAR1.CR_SetBotao(CRTBTNDEL, crStatusDISABLED)
				
		End Select
		
Exit_Rotina: 
		
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
Err_Rotina: 
		
        ' Any error in a toolbar action is shown and the routine exits through Exit_Rotina,
        ' restoring the pointer.
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
		Resume Exit_Rotina
		
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		
        setaHelpContextID(Me)
		
        Top = 360
        ' Centres the form horizontally on the screen.
        Left = (VisualBasic6_Support.Screen6.Width - Width) / 2
		stBar_Control.Width = Width / 15 - 1
		' A four-digit code such as 0101 is shown as 01.01.
		stBar_Panel1.Text = VBLibrary.VB6Methods.Format6(F_sTpFolha, "0#\.0#", 0, 0)
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("2222200")
		
        With F_Main.oREMObj
            .REM_CodEmpTabela = P_EmpTpFolha
            stBar_Panel2.Text = .REM_fGetNomeTpFolha(F_sTpFolha)
        End With
		
		' The item order must match indices 0 to 3 used by the picklist cases, MontaSet and the
		' group node tags.
		cbVinculos.AddItem("Tipo de Pessoa", -1)
		cbVinculos.AddItem("Código de Recebimento", -1)
		cbVinculos.AddItem("Tipo de Salário", -1)
		cbVinculos.AddItem("Situação", -1)
		cbVinculos.ListIndex = 0
		
		SetaConexao(oFolVinc.BD)
		
		cmdPlst.Enabled = False
        CRTBAR1.CR_SetBotao(CRTBTNDEL, crStatusDISABLED)
		
		lfAlterado = False
		' The form is shown before the tree is filled, so the hourglass is visible during loading;
		' DoEvents6 then lets pending screen updates run.
		Me.Show(0, Nothing)
		
		sMostraVinculos()
		
        VBLibrary.VB6Methods.DoEvents6()

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next

    End Sub
	
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
		If Status Then
			' Retorno1 is the first field of the picked row, the code that SALVA will save.
			Me.txValor.Text = PL1.Retorno1
		Else 
			Me.txValor.Text = ""
		End If
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		
	End Sub
	
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		
	End Sub
	
	Private Sub TWVinc_NodeClick(ByVal Node As VBLibrary.VB6Node) Handles TWVinc.NodeClick
		
		' Clicking the root clears the selection state and disables the combo and all edit
		' buttons.
		If Node.Parent Is Nothing Then
			cbVinculos.Enabled = False
			liIndex = -1
			cmdPlst.Enabled = False
			txValor.Text = ""
            CRTBAR1.CR_SetBotao(CRTBTNDEL, crStatusDISABLED)
            CRTBAR1.CR_SetBotao(CRTBTNEDT, crStatusDISABLED)
            CRTBAR1.CR_SetBotao(CRTBTNADD, crStatusDISABLED)
			Exit Sub
		Else 
			cbVinculos.Enabled = True
			
			' Only leaves, whose parent is a group, set the delete target. Clicking a group node
			' clears the target.
			If Node.Parent.Text <> "Vínculos" Then
				liIndex = Node.Parent.Tag
				lsCdVinc = Node.Tag
                CRTBAR1.CR_SetBotao(CRTBTNEDT, crStatusENABLED)
                CRTBAR1.CR_SetBotao(CRTBTNDEL, crStatusENABLED)
			Else
				lsCdVinc = ""
                CRTBAR1.CR_SetBotao(CRTBTNEDT, crStatusDISABLED)
                CRTBAR1.CR_SetBotao(CRTBTNDEL, crStatusDISABLED)
			End If
		End If
		
	End Sub
	
	Private Sub txValor_Change() Handles txValor.Change
		
		' Text made only of spaces counts as empty, matching the Trim check in SALVA.
		If Trim(txValor.Text) = "" Then
            CRTBAR1.CR_SetBotao(CRTBTNADD, crStatusDISABLED)
		Else 
            CRTBAR1.CR_SetBotao(CRTBTNADD, crStatusENABLED)
		End If
		
	End Sub
End Class
