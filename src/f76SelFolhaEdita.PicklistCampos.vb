' Handles picklist results and field edits on a sheet (folha) edit form. The picklist control PL1
' raises Change with an index naming the target field. Index 0 fills the sheet type and adjusts
' the period and payment date fields to suit that type, indices 1–3 fill three consolidated-sheet
' slots kept in oSelFol, and indices 4–6 fill three union code/name pairs. Each Change handler
' here calls CRTBAR1.CR_SetBarra only while the shared flag lfLoading is False, so code that fills
' fields itself must raise lfLoading first to leave the toolbar as it is. Leaving the competence
' field derives the start and end of the period from it.
Option Explicit On
Imports VBLibrary
Imports VBLibrary.Extensions
Imports CRLib80

Partial Friend Class f76SelFolhaEdita
    Inherits VBLibrary.VB6Form

#Region "Métodos de Formulário Genérados pelo Visual Basic"

    ''' <summary>
    ''' Construction runs InitializeComponents, which creates the designer controls before grouping
    ''' them into the cmdPlist, optEncerra and optFerias control arrays; the arrays need those
    ''' controls to exist, so that order must stay, and ObjectIsInitializing is held True for the
    ''' whole wiring.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPList_001, cmdPlist_000})
        optEncerra = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optEncerra_000, optEncerra_001})
        optFerias = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optFerias_000, optFerias_001})
        MyBase.ObjectIsInitializing = False
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' The component container is released only on an explicit Dispose (disposing True),
            ' not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer

#End Region

#Region "Inicialização de Componentes"

#End Region

    ''Declaração das componentes VB6

    Private lsTpFolApr As String = ""
    ''' <summary>
    ''' Raw competence text as typed, stored next to llCompetencia by txeCompet_LostFocus and reset
    ''' to empty when that field is blank.
    ''' </summary>
    Private lsDtCompet As String = ""
    ''' <summary>
    ''' Holds the three consolidated-sheet selections (base, 1 and 2) that PL1_Change fills from the
    ''' picklist or resets.
    ''' </summary>
    Private oSelFol As New oSelecFolhas
    Private oParFer As New oParamFerias
    Private oEmlCtrAvs As New o77EmlControleAviso
    Private sCodUsrCtrAvs As String = ""
    ''' <summary>
    ''' Status False means the picklist returned nothing: the matching text box and label and, for
    ''' indices 1–3, the matching oSelFol slot are reset to empty text and zeros. Index 0 has no
    ''' clearing case, so the sheet type keeps its value. Clearing leaves lfLoading as it is, so the
    ''' Change events raised here can set the toolbar.
    ''' </summary>
    Private Sub PL1_Change(Indice As Short, Status As Boolean) Handles PL1.Change
        Me.Refresh()
        If Status = False Then
            Select Case Indice
                Case 1
                    txFolConsolidFolCompl.Text = ""
                    lblFolConsolidFolCompl.Caption = ""
                    oSelFol.ESCodFolhaCons = ""
                    oSelFol.ESDataCompetenciaCons = 0
                    oSelFol.ESInicVigenciaCons = ""
                    oSelFol.ESCaracFolhaCons = 0
                    oSelFol.ESValidFolhaCons = 0
                Case 2
                    txFolConsolidFolCompl1.Text = ""
                    lblFolConsolidFolCompl1.Caption = ""
                    oSelFol.ESCodFolhaCons1 = ""
                    oSelFol.ESDataCompetenciaCons1 = 0
                    oSelFol.ESInicVigenciaCons1 = ""
                    oSelFol.ESCaracFolhaCons1 = 0
                    oSelFol.ESValidFolhaCons1 = 0
                Case 3
                    txFolConsolidFolCompl2.Text = ""
                    lblFolConsolidFolCompl2.Caption = ""
                    oSelFol.ESCodFolhaCons2 = ""
                    oSelFol.ESDataCompetenciaCons2 = 0
                    oSelFol.ESInicVigenciaCons2 = ""
                    oSelFol.ESCaracFolhaCons2 = 0
                    oSelFol.ESValidFolhaCons2 = 0
                Case 4
                    txCodSind.Text = ""
                    lblNomeSind.Caption = ""
                Case 5
                    txCodSind1.Text = ""
                    lblNomeSind1.Caption = ""
                Case 6
                    txCodSind2.Text = ""
                    lblNomeSind2.Caption = ""
            End Select
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        End If
        ' On a selection, Retorno1 is the code written to the text box and Retorno2 the caption;
        ' for indices 1–3 Retorno3 is shown after two spaces and also stored as the slot's start
        ' of validity.
        Select Case Indice
            Case 0
                txeTpFolha.Text = PL1.Retorno1
                oREMObj.REM_CodEmpTabela = P_EmpRubrica
                txNomeFol.Text = oREMObj.REM_fGetNomeTpFolha(txeTpFolha.GetTextBoxValue)
                ' The internal sheet type decides which date fields stay editable below and is
                ' also copied into F_REM.F_pclTipoFolha.
                liTpIntFl = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, txeTpFolha.GetTextBoxValue)
                F_REM.F_pclTipoFolha = liTpIntFl
                Dim liBtnIndice As Short = 0
                ' lfLoading stays True through all of index 0's field updates, so filling the
                ' dates does not set the toolbar; it is cleared only at the end of the method.
                lfLoading = True
                ' For type 2 the period is the whole competence month. The start comes from
                ' CR_fExtendCompetencia, the end adds (last day − 1) days to it, and payment
                ' equals the end. For example, a start of 01/03 in a 31-day month adds 30 days and
                ' reaches 31/03. Only this type passes button index 3; every other type passes 0.
                If liTpIntFl = 2 Then
                    txeDtIniVig.Text = oLib.CR_fExtendCompetencia(llCompetencia) & ""
                    txeDtFimVig.Text = VB6VariantMethods.DateAdd6("d", oLib.CR_fUltimoDiaMes(Month(txeDtIniVig.FormattedText), Microsoft.VisualBasic.Year(txeDtIniVig.FormattedText)) - 1, txeDtIniVig.FormattedText)
                    txeDtPag.Text = txeDtFimVig.FormattedText
                    liBtnIndice = 3
                End If
                ' Type 3 blanks and locks all three dates, type 4 blanks and locks only the period
                ' and leaves payment editable, and any other type, type 2 included, unlocks all
                ' three.
                If liTpIntFl = 3 Then
                    txeDtIniVig.Text = ""
                    txeDtFimVig.Text = ""
                    txeDtPag.Text = ""
                    txeDtIniVig.Enabled = False
                    txeDtFimVig.Enabled = False
                    txeDtPag.Enabled = False
                ElseIf liTpIntFl = 4 Then
                    txeDtIniVig.Text = ""
                    txeDtFimVig.Text = ""
                    txeDtIniVig.Enabled = False
                    txeDtFimVig.Enabled = False
                    txeDtPag.Enabled = True
                Else
                    txeDtIniVig.Enabled = True
                    txeDtFimVig.Enabled = True
                    txeDtPag.Enabled = True
                End If
                lfLoading = True
                ' The toolbar buttons are set from the sheet type and the button index chosen
                ' above.
                sSetaBotoes(liTpIntFl, liBtnIndice, 1)
            Case 1
                ' Indices 1–3 never set lfLoading, so writing the text box raises its Change
                ' handler with whatever lfLoading holds. The slot's competence is taken from
                ' llCompetencia, and its two numeric flags always restart at 0.
                txFolConsolidFolCompl.Text = PL1.Retorno1
                lblFolConsolidFolCompl.Caption = PL1.Retorno2 & "  " & PL1.Retorno3
                oSelFol.ESCodFolhaCons = PL1.Retorno1
                oSelFol.ESDataCompetenciaCons = llCompetencia
                oSelFol.ESInicVigenciaCons = PL1.Retorno3
                oSelFol.ESCaracFolhaCons = 0
                oSelFol.ESValidFolhaCons = 0
            Case 2
                txFolConsolidFolCompl1.Text = PL1.Retorno1
                lblFolConsolidFolCompl1.Caption = PL1.Retorno2 & "  " & PL1.Retorno3
                oSelFol.ESCodFolhaCons1 = PL1.Retorno1
                oSelFol.ESDataCompetenciaCons1 = llCompetencia
                oSelFol.ESInicVigenciaCons1 = PL1.Retorno3
                oSelFol.ESCaracFolhaCons1 = 0
                oSelFol.ESValidFolhaCons1 = 0
            Case 3
                txFolConsolidFolCompl2.Text = PL1.Retorno1
                lblFolConsolidFolCompl2.Caption = PL1.Retorno2 & "  " & PL1.Retorno3
                oSelFol.ESCodFolhaCons2 = PL1.Retorno1
                oSelFol.ESDataCompetenciaCons2 = llCompetencia
                oSelFol.ESInicVigenciaCons2 = PL1.Retorno3
                oSelFol.ESCaracFolhaCons2 = 0
                oSelFol.ESValidFolhaCons2 = 0
            Case 4
                txCodSind.Text = PL1.Retorno1
                lblNomeSind.Caption = PL1.Retorno2
            Case 5
                txCodSind1.Text = PL1.Retorno1
                lblNomeSind1.Caption = PL1.Retorno2
            Case 6
                txCodSind2.Text = PL1.Retorno1
                lblNomeSind2.Caption = PL1.Retorno2
        End Select
        ' Clearing lfLoading here re-enables the edit handlers for later user typing; the pointer
        ' is then restored to the default.
        lfLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub
    ''' <summary>
    ''' Picklist errors are shown through oErr.CR_ExibeErros under the label "Picklist"; the
    ''' returned value is not used, and the mouse pointer is restored as in PL1_Change.
    ''' </summary>
    Private Sub PL1_TrapError(Tipo As Short, CodErro As Integer, Descricao As String, OndeOcorreu As String) Handles PL1.TrapError
        Dim liRetFunc As Short = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub
    ''' <summary>
    ''' This handler and the identical Change handlers below mark the form as edited by sending
    ''' CR_SetBarra the same pattern, but only when lfLoading is False, so changes made while a
    ''' selection is being loaded leave the toolbar alone.
    ''' </summary>
    Private Sub txCodSind_Change() Handles txCodSind.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txCodSind1_Change() Handles txCodSind1.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txCodSind2_Change() Handles txCodSind2.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txDescrSitGeradora_Change() Handles txDescrSitGeradora.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txDescrSitGeradora1_Change() Handles txDescrSitGeradora1.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txDescrSitGeradora2_Change() Handles txDescrSitGeradora2.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    ''' <summary>
    ''' llCompetencia takes the text before any validation, so invalid text is still stored; only
    ''' valid text rewrites the period dates.
    ''' </summary>
    Private Sub txeCompet_LostFocus() Handles txeCompet.LostFocus
        'Se campo Competencia estiver vazio, tratar com valores nulos
        If txeCompet.Text <> "" Then
            llCompetencia = txeCompet.Text
            lsDtCompet = txeCompet.Text
            If (oLib.CR_fValidaCompetencia(txeCompet.FormattedText) = crEnumValCompetencia.crOK) Then
                ' The text is split into a year from its first four characters and a month from
                ' its last two. For example, "202403" gives a start of 01/03/2024 and an end on
                ' the day that CR_fUltimoDiaMes returns for month 3 of 2024. Both writes raise the
                ' date Change handlers, which set the toolbar when lfLoading is False.
                Dim llAno As Short = Strings.Left(lsDtCompet, 4)
                Dim llMes As Short = Strings.Right(lsDtCompet, 2)
                txeDtIniVig.Text = VB6Methods.Format6("01/" & VB6Methods.Format6(llMes, "0#", 0, 0) & "/" & llAno, "dd/mm/yyyy", 0, 0)
                Dim llUltimoDiaMes As Short
                llUltimoDiaMes = oLib.CR_fUltimoDiaMes(llMes, llAno)
                txeDtFimVig.Text = VB6Methods.Format6(llUltimoDiaMes & "/" & VB6Methods.Format6(llMes, "0#", 0, 0) & "/" & llAno, "dd/mm/yyyy", 0, 0)
            End If
        Else
            ' A blank field resets the competence to zero and empty text, and the period dates are
            ' left as they are.
            llCompetencia = 0
            lsDtCompet = ""
        End If
    End Sub
    Private Sub txeDtAcordo_Change() Handles txeDtAcordo.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txeDtAcordo1_Change() Handles txeDtAcordo1.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txeDtAcordo2_Change() Handles txeDtAcordo2.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txeDtFimVig_Change() Handles txeDtFimVig.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txeDtIniVig_Change() Handles txeDtIniVig.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txeDtIniVigOrig_Change() Handles txeDtIniVigOrig.Change
        If lfLoading = False Then
            'Muda o status da Barra de Ferramentas para ATIVADO
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txeDtPag_Change() Handles txeDtPag.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txeEScompAcConv_Change() Handles txeEScompAcConv.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txeEScompAcConv1_Change() Handles txeEScompAcConv1.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txeEScompAcConv2_Change() Handles txeEScompAcConv2.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txeESDtEfAcConv_Change() Handles txeESDtEfAcConv.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txeESDtEfAcConv1_Change() Handles txeESDtEfAcConv1.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txeESDtEfAcConv2_Change() Handles txeESDtEfAcConv2.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txeESDtEfLei_Change() Handles txeESDtEfLei.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txeESDtEfLei1_Change() Handles txeESDtEfLei1.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txeESDtEfLei2_Change() Handles txeESDtEfLei2.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txeESDtLei_Change() Handles txeESDtLei.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txeESDtLei1_Change() Handles txeESDtLei1.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txeESDtLei2_Change() Handles txeESDtLei2.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txESNrLei_Change() Handles txESNrLei.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txESNrLei1_Change() Handles txESNrLei1.Change
        If lfLoading = False Then
            'Muda o status da Barra de Ferramentas para ATIVADO
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txESNrLei2_Change() Handles txESNrLei2.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txFolConsolidFolCompl_Change() Handles txFolConsolidFolCompl.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    Private Sub txFolConsolidFolCompl1_Change() Handles txFolConsolidFolCompl1.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub
    ''' <summary>
    ''' The three consolidated-sheet text boxes are also written by PL1_Change, so they mark the
    ''' form edited both when the user types and when a picklist selection arrives while lfLoading
    ''' is False.
    ''' </summary>
    Private Sub txFolConsolidFolCompl2_Change() Handles txFolConsolidFolCompl2.Change
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra(sBarra:="00011")
        End If
    End Sub

End Class
