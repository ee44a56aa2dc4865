' Lists the fixed rubrics of a rubric table in a flex grid and runs their inclusion, editing and
' deletion through a toolbar. A search first copies the filter values from the text boxes and
' check boxes into shared F_ and RF_ variables. fMontaGrid then runs the oRubFix query twice, once
' to count rows and size the grid and once to fill it. Choosing a person in the CRMATR1 selector
' stores that person's filial, lotação, sindicato and cargo, so the query also shows rows reached
' through those wider scopes, marked "H". Clicking a grid row copies its visible and hidden key
' columns into the RF_ variables, and the edit and delete actions read them afterwards.
Imports VBLibrary
Partial Class f77RubricasFixasGuiaNew
    Inherits VBLibrary.VB6Form

#Region " VB6 Migration Code "
    ''' <summary>
    ''' Query object used as a cursor: its properties are set, MontaSetRubFix opens the result,
    ''' Retorno stays 0 while a record is current and LeProximo advances. The same object also
    ''' carries the keys passed to Exclui.
    ''' </summary>
    Dim oRubFix As New o76RubricasFixas
    Dim BuscaExata As Boolean
    ''' <summary>
    ''' Privilege string for this screen, loaded in Form_Load and passed to CR_f76ChecaUsrPriv
    ''' before the include, edit, delete and print actions.
    ''' </summary>
    Dim lsUsrPrivInd As String = ""
    ''' <summary>
    ''' This field and the five below hold the context of the person chosen in CRMATR1. They stay at
    ''' zero or empty while no person is chosen, and fMontaGrid compares each rubric's criteria
    ''' against them to decide which wider-scope rows apply to that person.
    ''' </summary>
    Dim iNroFilial As Short
    Dim sCodLotacao As String = ""
    Dim sCodSindicato As String = ""
    Dim sCodCargo As String = ""
    ''' <summary>
    ''' Matrícula of the chosen person, used here only to extend the audit text on deletion;
    ''' lCodPessoa is the key used for filtering and for the origin column.
    ''' </summary>
    Dim lMatrPessoa As Integer
    Dim lCodPessoa As Integer
    ''' <summary>
    ''' Grid row last clicked, set again as the current row after fMontaGrid rebuilds the grid, if
    ''' it is still within the row count.
    ''' </summary>
    Dim liLinha As Short

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        label2 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {label2_000})
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the current filters and returns True, or False after reporting an
    ''' error. Row 0 is the header and data starts at row 1; columns 21 to 27 are hidden copies of
    ''' the keys that grRubFx_Click reads back. The query is opened twice because the row count must
    ''' be set before any TextMatrix write: the first pass only counts and the second fills.
    ''' </summary>
    Private Function fMontaGrid() As Boolean

        Dim lCodPesq As Integer
        Dim iLin As Short, iTamArrayFil As Short
        Dim cFilTabVig As String = ""
        Dim cFilPes As String = ""
        Dim cCodLotPesq As String = ""
        Dim cFilLot As String = ""
        Dim cCodCrgPesq As String = ""
        Dim cFilCrg As String = ""
        Dim cCodSinPesq As String = ""
        Dim cFilSin As String = ""
        Dim cTpPesPesq As String = ""
        Dim cFilTpPes As String = ""

        ' Any error jumps to Trata_Erro, which reports it and resumes at Libera, so Redraw and the
        ' mouse pointer are restored on failure too.
        On Error GoTo Trata_Erro

        vgTmpIni = GetCurrentTime()
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass 'AMPULHETA

        ' Row count before clearing, compared at the end to decide whether to scroll back to the
        ' top.
        iLin = grRubFx.Rows
        grRubFx.Clear()
        ' Painting is off while rows are written; Libera switches it back on in both the success
        ' and the error path.
        grRubFx.Redraw = False
        ' Clearing the RF_ selection here means that after any rebuild the delete keys no longer
        ' point at the previous row until the user clicks one again.
        sLimpaVar()
        ' Clear wipes the header texts too, so they are written again.
        sMontaCabec()
        VB6Methods.DoEvents6()
        CRTBAR1.CR_SetBarra("2220202")

        ' First query run. The second run below repeats these same settings before reopening the
        ' result.
        With Me.oRubFix
            .CodEmpresa = P_EmpRubrica
            .CodigoRubrica = RF_iCodRubrica
            .CriCodEmpresa = HSIS.CodEmpresa
            .PsqNroOrdem = F_sPLOrdem
            .PsqDtIniVig = F_dPLVigencia
            .PsqDtFimVig = F_dPLVigenciaFim
            .PsqHabilitada = F_iHabilitada
            .PsqNaoHabilitada = F_iNaoHabilitada
            .PsqCodPessoa = lCodPessoa
            .MontaSetRubFix(P_EmpRubrica)
        End With

        iTamArrayFil = 0

        With Me.oRubFix
            ' Counting pass: nothing is written to the grid, iTamArrayFil only grows for each
            ' accepted record, capped at 32000 with a warning.
            Do While .Retorno = 0

                If ((.CriCodPessoa = 0 Or (.CriCodPessoa <> 0 And F_iAtivos = 1 And .SituPessoa <> "3")) Or (.CriCodPessoa = 0 Or (.CriCodPessoa <> 0 And F_iInativos = 1 And .SituPessoa = "3"))) Then
                    If (lCodPessoa = 0 Or (lCodPessoa <> 0 And .CriCodPessoa <> 0)) _
                      OrElse ((.CriCodEmpresa = "000" Or .CriCodEmpresa = HSIS.CodEmpresa) _
                      AndAlso (.CriNroFilial = 0 Or .CriNroFilial = iNroFilial) _
                      AndAlso (.CriCodLotacao = 0 Or .CriCodLotacao = sCodLotacao) _
                      AndAlso (.CriCodSindicato = 0 Or .CriCodSindicato = sCodSindicato) _
                      AndAlso (.CriCodCargo = 0 Or .CriCodCargo = sCodCargo)) Then
                        iTamArrayFil = iTamArrayFil + 1
                        If iTamArrayFil > 32000 Then
                            VB6Methods.MsgBox6("Esgotado o número de linhas do grid. Segmente a consulta!", vbCritical, "Crítica")
                            Exit Do
                        End If
                    End If
                End If
                .LeProximo()
            Loop
            ' Fewer than 20 records still give 20 rows so the grid looks filled, e.g. 7 records
            ' give (20 - 7) + 7 = 20 rows; otherwise three spare rows are added, e.g. 50 records
            ' give 53.
            If iTamArrayFil < 20 Then
                grRubFx.Rows = (20 - iTamArrayFil) + iTamArrayFil
            Else
                grRubFx.Rows = iTamArrayFil + 3
            End If
        End With

        With Me.oRubFix
            .CodEmpresa = P_EmpRubrica
            .CodigoRubrica = RF_iCodRubrica
            .CriCodEmpresa = HSIS.CodEmpresa
            .PsqNroOrdem = F_sPLOrdem
            .PsqDtIniVig = F_dPLVigencia
            .PsqDtFimVig = F_dPLVigenciaFim
            .PsqHabilitada = F_iHabilitada
            .PsqNaoHabilitada = F_iNaoHabilitada
            .PsqCodPessoa = lCodPessoa
            .MontaSetRubFix(P_EmpRubrica)
        End With
        ' The fill pass starts at 1 because row 0 holds the header; after the loop iTamArrayFil is
        ' one past the last filled row.
        iTamArrayFil = 1
        With Me.oRubFix
            Do While .Retorno = 0

                ' Drops person-specific records whose person's situation does not match the
                ' Ativos/Inativos choice. With Ativos set, a record with CriCodPessoa <> 0 and
                ' SituPessoa "3" is skipped; with Inativos set, one with any other situation is
                ' skipped. Records with CriCodPessoa = 0 always pass this test.
                If Not ((.CriCodPessoa <> 0 And F_iAtivos = 1 And .SituPessoa = "3") Or (.CriCodPessoa <> 0 And F_iInativos = 1 And .SituPessoa <> "3")) Then
                    ' Accepts every record when no person is chosen, and person-specific records
                    ' when one is. Otherwise the record must match the chosen person's context
                    ' criterion by criterion, where a zero criterion or company "000" acts as a
                    ' wildcard. Example: for a person in filial 2, a record with company "000",
                    ' filial 0 and matching or zero lotação, sindicato and cargo is shown, while
                    ' one for filial 5 is not.
                    If (lCodPessoa = 0 Or (lCodPessoa <> 0 And .CriCodPessoa <> 0)) _
                      OrElse ((.CriCodEmpresa = "000" Or .CriCodEmpresa = HSIS.CodEmpresa) _
                      AndAlso (.CriNroFilial = 0 Or .CriNroFilial = iNroFilial) _
                      AndAlso (.CriCodLotacao = 0 Or .CriCodLotacao = sCodLotacao) _
                      AndAlso (.CriCodSindicato = 0 Or .CriCodSindicato = sCodSindicato) _
                      AndAlso (.CriCodCargo = 0 Or .CriCodCargo = sCodCargo)) Then
                        grRubFx.Row = iTamArrayFil
                        grRubFx.Col = 0
                        grRubFx.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                        ' Origin column: "C" when no person is chosen or the record belongs to the
                        ' chosen person, "H" for a record reached through the wider-scope
                        ' criteria. grRubFx_Click lets only "C" rows be selected.
                        If lCodPessoa <> 0 Then
                            If lCodPessoa = .CriCodPessoa Then
                                grRubFx.TextMatrix(iTamArrayFil, 0) = "C"
                            Else
                                grRubFx.TextMatrix(iTamArrayFil, 0) = "H"
                            End If
                        Else
                            grRubFx.TextMatrix(iTamArrayFil, 0) = "C"
                        End If
                        grRubFx.Col = 1
                        grRubFx.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                        grRubFx.TextMatrix(iTamArrayFil, 1) = CStr(.CodigoRubrica)
                        grRubFx.Col = 2
                        grRubFx.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                        grRubFx.TextMatrix(iTamArrayFil, 2) = .DenomRubrica
                        grRubFx.Col = 3
                        grRubFx.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                        ' Dates are shown as dd/mm/yyyy; grRubFx_Click copies this text back into
                        ' the date boxes and RF_dDtIniVig.
                        grRubFx.TextMatrix(iTamArrayFil, 3) = VB6Methods.Format6(.DtInicioVigencia, "dd/mm/yyyy", 0, 0)
                        grRubFx.Col = 4
                        grRubFx.ColAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                        grRubFx.TextMatrix(iTamArrayFil, 4) = VB6Methods.Format6(.DtFimVigencia, "dd/mm/yyyy", 0, 0)
                        grRubFx.Col = 5
                        grRubFx.ColAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                        grRubFx.TextMatrix(iTamArrayFil, 5) = CStr(.NroRubSequencial)
                        grRubFx.Col = 6
                        grRubFx.ColAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                        grRubFx.TextMatrix(iTamArrayFil, 6) = CStr(.Prioridade)
                        grRubFx.Col = 7
                        grRubFx.ColAlignment(7) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                        If .Habilitado = 1 Then
                            grRubFx.TextMatrix(iTamArrayFil, 7) = "Sim"
                        Else
                            grRubFx.TextMatrix(iTamArrayFil, 7) = "Não"
                        End If
                        grRubFx.Col = 8
                        grRubFx.ColAlignment(8) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                        ' Abrangência is built from the MatrizAcesso flag positions. "000000" is
                        ' Global, and anything else starts as Emp and appends Fil (position 1),
                        ' Lot (5), Crg (3) and Sin (4) in that order. Position 2 replaces the
                        ' whole text with Indiv. Example: "100010" gives "EmpFilLot", and "110000"
                        ' gives "Indiv".
                        cFilTabVig = ""
                        If .MatrizAcesso = "000000" Then
                            cFilTabVig = "Global"
                        Else
                            cFilTabVig = "Emp"
                        End If
                        If Mid(.MatrizAcesso, 1, 1) = "1" Then
                            cFilTabVig = cFilTabVig & "Fil"
                        End If
                        If Mid(.MatrizAcesso, 5, 1) = "1" Then
                            cFilTabVig = cFilTabVig & "Lot"
                        End If
                        If Mid(.MatrizAcesso, 3, 1) = "1" Then
                            cFilTabVig = cFilTabVig & "Crg"
                        End If
                        If Mid(.MatrizAcesso, 4, 1) = "1" Then
                            cFilTabVig = cFilTabVig & "Sin"
                        End If
                        If Mid(.MatrizAcesso, 2, 1) = "1" Then
                            cFilTabVig = "Indiv"
                        End If
                        grRubFx.TextMatrix(iTamArrayFil, 8) = cFilTabVig
                        grRubFx.Col = 9
                        grRubFx.ColAlignment(9) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                        ' Referência keeps four decimals and Valor two, both with thousands
                        ' grouping in the Format6 pattern.
                        grRubFx.TextMatrix(iTamArrayFil, 9) = VB6Methods.Format6(.Referencia, "#,##0.0000", 0, 0)
                        grRubFx.Col = 10
                        grRubFx.ColAlignment(10) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                        grRubFx.TextMatrix(iTamArrayFil, 10) = VB6Methods.Format6(.Valor, "#,##0.00", 0, 0)
                        grRubFx.Col = 11
                        grRubFx.ColAlignment(11) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                        grRubFx.TextMatrix(iTamArrayFil, 11) = CStr(.NroVezes)
                        grRubFx.Col = 12
                        grRubFx.ColAlignment(12) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                        grRubFx.TextMatrix(iTamArrayFil, 12) = CStr(.ContDesc)
                        grRubFx.Col = 13
                        grRubFx.ColAlignment(13) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                        ' The company code is shown only when position 6 of the matrix is set.
                        If Mid(.MatrizAcesso, 6, 1) = "1" Then
                            grRubFx.TextMatrix(iTamArrayFil, 13) = .CriCodEmpresa
                        Else
                            grRubFx.TextMatrix(iTamArrayFil, 13) = ""
                        End If
                        grRubFx.Col = 14
                        grRubFx.ColAlignment(14) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                        ' Each description column follows the same pattern. It is shown only when
                        ' its matrix flag is set, and the last code looked up is kept with its
                        ' text in a local pair (lCodPesq/cFilPes and the like). Consecutive rows
                        ' with the same code then reuse the text instead of calling oModObj again.
                        ' The cache lasts only for this call.
                        If Mid(.MatrizAcesso, 1, 1) = "1" Then
                            If .CriNroFilial <> lCodPesq Then
                                cFilPes = CStr(.CriNroFilial) & "-" & oModObj.CR_f77GetNomeFilial(.CriCodEmpresa, .CriNroFilial)
                                lCodPesq = .CriNroFilial
                            End If
                            grRubFx.TextMatrix(iTamArrayFil, 14) = cFilPes
                        Else
                            grRubFx.TextMatrix(iTamArrayFil, 14) = ""
                        End If
                        grRubFx.Col = 15
                        grRubFx.ColAlignment(15) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                        If Mid(.MatrizAcesso, 5, 1) = "1" Then
                            If .CriCodLotacao <> cCodLotPesq Then
                                cFilLot = .CriCodLotacao & "-" & oModObj.CR_fGetNomeLotacao(P_EmpRubrica, .CriCodLotacao)
                                cCodLotPesq = .CriCodLotacao
                            End If
                            grRubFx.TextMatrix(iTamArrayFil, 15) = cFilLot
                        Else
                            grRubFx.TextMatrix(iTamArrayFil, 15) = ""
                        End If
                        grRubFx.Col = 16
                        grRubFx.ColAlignment(16) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                        If Mid(.MatrizAcesso, 3, 1) = "1" Then
                            If .CriCodCargo <> cCodCrgPesq Then
                                cFilCrg = .CriCodCargo & "-" & oModObj.CR_f76GetNomeCargo(P_EmpCargo, .CriCodCargo)
                                cCodCrgPesq = .CriCodCargo
                            End If
                            grRubFx.TextMatrix(iTamArrayFil, 16) = cFilCrg
                        Else
                            grRubFx.TextMatrix(iTamArrayFil, 16) = ""
                        End If
                        grRubFx.Col = 17
                        grRubFx.ColAlignment(17) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                        If Mid(.MatrizAcesso, 4, 1) = "1" Then
                            If .CriCodSindicato <> cCodSinPesq Then
                                cFilSin = .CriCodSindicato & "-" & oModObj.CR_fGetNomeSindicato(.CriCodSindicato)
                                cCodSinPesq = .CriCodSindicato
                            End If
                            grRubFx.TextMatrix(iTamArrayFil, 17) = cFilSin
                        Else
                            grRubFx.TextMatrix(iTamArrayFil, 17) = ""
                        End If
                        grRubFx.Col = 18
                        grRubFx.ColAlignment(18) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                        If Mid(.MatrizAcesso, 2, 1) = "1" Then
                            ' The person-type lookup is repeated for the comparison, the text and
                            ' the cache key, so a change here must keep all three calls on the
                            ' same CriCodPessoa.
                            If oModObj.CR_fGetTipoPessoa(VB6SpecialMethods.ByVal6(Of Integer)(.CriCodPessoa)) <> cTpPesPesq Then
                                cFilTpPes = oModObj.CR_fGetTipoPessoa(VB6SpecialMethods.ByVal6(Of Integer)(.CriCodPessoa)) & "-" & oModObj.CR_fGetNomeTipoPessoa(oModObj.CR_fGetTipoPessoa(VB6SpecialMethods.ByVal6(Of Integer)(.CriCodPessoa)))
                                cTpPesPesq = oModObj.CR_fGetTipoPessoa(VB6SpecialMethods.ByVal6(Of Integer)(.CriCodPessoa))
                            End If
                            grRubFx.TextMatrix(iTamArrayFil, 18) = cFilTpPes
                        Else
                            grRubFx.TextMatrix(iTamArrayFil, 18) = ""
                        End If
                        ' This call loads the person's name and matrícula into oModObj, and the
                        ' next two columns read them from CR_retNomePessoa and CR_retMatricula, so
                        ' it must stay before them. It runs for every row, even when position 2 is
                        ' not set and those columns stay empty.
                        oModObj.CR_fGetNomePessoa(.CriCodPessoa)
                        grRubFx.Col = 20
                        grRubFx.ColAlignment(20) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                        If Mid(.MatrizAcesso, 2, 1) = "1" Then
                            grRubFx.TextMatrix(iTamArrayFil, 20) = oModObj.CR_retNomePessoa
                        Else
                            grRubFx.TextMatrix(iTamArrayFil, 20) = ""
                        End If
                        grRubFx.Col = 19
                        grRubFx.ColAlignment(19) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                        If Mid(.MatrizAcesso, 2, 1) = "1" Then
                            grRubFx.TextMatrix(iTamArrayFil, 19) = CStr(oModObj.CR_retMatricula)
                        Else
                            grRubFx.TextMatrix(iTamArrayFil, 19) = ""
                        End If
                        ' Hidden columns (width 0 in Form_Load) hold the raw matrix and criteria
                        ' keys. grRubFx_Click reads them back into the RF_ variables used by
                        ' Exclui, so their order must match that handler.
                        grRubFx.Col = 21
                        grRubFx.TextMatrix(iTamArrayFil, 21) = .MatrizAcesso
                        grRubFx.Col = 22
                        grRubFx.TextMatrix(iTamArrayFil, 22) = .CriCodEmpresa
                        grRubFx.Col = 23
                        grRubFx.TextMatrix(iTamArrayFil, 23) = CStr(.CriNroFilial)
                        grRubFx.Col = 24
                        grRubFx.TextMatrix(iTamArrayFil, 24) = .CriCodLotacao
                        grRubFx.Col = 25
                        grRubFx.TextMatrix(iTamArrayFil, 25) = .CriCodCargo
                        grRubFx.Col = 26
                        grRubFx.TextMatrix(iTamArrayFil, 26) = .CriCodSindicato
                        grRubFx.Col = 27
                        grRubFx.TextMatrix(iTamArrayFil, 27) = CStr(.CriCodPessoa)
                        iTamArrayFil = iTamArrayFil + 1
                        ' Same 32000 cap and message as in the counting pass.
                        If iTamArrayFil > 32000 Then
                            VB6Methods.MsgBox6("Esgotado o número de linhas do grid. Segmente a consulta!", vbCritical, "Crítica")
                            Exit Do
                        End If
                    End If
                End If
                .LeProximo()
            Loop
        End With
        ' Scrolls back to the top when the new result is not much larger than the previous row
        ' count. Example: 30 rows before and 25 records now leave iTamArrayFil at 26, and 26 < 40.
        If iTamArrayFil < iLin + 10 Then
            grRubFx.TopRow = 1
        End If
        ' Brings back the row clicked before the rebuild when it still exists. Only the current
        ' row returns; the RF_ values stay cleared by sLimpaVar.
        If liLinha > 0 And liLinha < grRubFx.Rows Then
            grRubFx.Row = liLinha
        End If
        fMontaGrid = True
        CRTBAR1.CR_SetBarra("1220201")
        ' Elapsed time since vgTmpIni divided by 1000. lblTempoTotal_Click later reads this
        ' caption and the record count back.
        lblTempoTotal.Caption = CStr((GetCurrentTime() - CDbl(vgTmpIni)) / 1000)
        ' iTamArrayFil is one past the last filled row, so one less is the number of records
        ' shown.
        lblRegistros.Caption = CStr(iTamArrayFil - 1)
Libera:

        grRubFx.Redraw = True
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Function

' Reports the error under the name MontaGridRubricasFixas, returns False and continues at Libera
' to turn painting back on.
Trata_Erro:

        Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "MontaGridRubricasFixas")

        fMontaGrid = False
        Resume Libera

    End Function
    ''' <summary>
    ''' Clears the shared selection variables filled by grRubFx_Click. An empty F_sMatriz afterwards
    ''' makes the include action look up the access matrix instead of reusing a clicked row's.
    ''' </summary>
    Private Sub sLimpaVar()

        RF_dDtIniVig = ""
        RF_iOrdem = 0
        F_sMatriz = ""
        RF_sMatriz = ""
        RF_sCodEmp = ""
        RF_iNroFilial = 0
        RF_sCodLotacao = ""
        RF_sCodCargo = ""
        RF_sCodSindic = ""
        RF_lCodPessoa = 0

    End Sub
    ''' <summary>
    ''' Writes the captions of the visible columns 0 to 20 into header row 0; the hidden key columns
    ''' get none. It must run after every Clear.
    ''' </summary>
    Private Sub sMontaCabec()

        grRubFx.Row = 0
        grRubFx.Col = 0
        grRubFx.Text = "Origem"
        grRubFx.Col = 1
        grRubFx.Text = "Rubrica"
        grRubFx.Col = 2
        grRubFx.Text = "Denominação"
        grRubFx.Col = 3
        grRubFx.Text = "Início Vig."
        grRubFx.Col = 4
        grRubFx.Text = "Fim Vig."
        grRubFx.Col = 5
        grRubFx.Text = "Ordem"
        grRubFx.Col = 6
        grRubFx.Text = "Prioridade"
        grRubFx.Col = 7
        grRubFx.Text = "Habilitada"
        grRubFx.Col = 8
        grRubFx.Text = "Abrangência"
        grRubFx.Col = 9
        grRubFx.Text = "Referência"
        grRubFx.Col = 10
        grRubFx.Text = "Valor"
        grRubFx.Col = 11
        grRubFx.Text = "Nro.Vz.Tot."
        grRubFx.Col = 12
        grRubFx.Text = "Nro.Vz.Proc."
        grRubFx.Col = 13
        grRubFx.Text = "Empresa"
        grRubFx.Col = 14
        grRubFx.Text = "Filial"
        grRubFx.Col = 15
        grRubFx.Text = "Lotação"
        grRubFx.Col = 16
        grRubFx.Text = "Cargo"
        grRubFx.Col = 17
        grRubFx.Text = "Sindicato"
        grRubFx.Col = 18
        grRubFx.Text = "Tipo Pessoa"
        grRubFx.Col = 19
        grRubFx.Text = "Matrícula"
        grRubFx.Col = 20
        grRubFx.Text = "Nome Colaborador"

    End Sub
    ''' <summary>
    ''' Habilitada and Não habilitada exclude each other, but both may be unchecked, which sends 0
    ''' for both flags to the query.
    ''' </summary>
    Private Sub chkHabilitada_Click() Handles chkHabilitada.Click

        If chkHabilitada.Value = VBRUN.CheckBoxConstants.vbChecked Then
            chkNaoHabilitada.Value = VBRUN.CheckBoxConstants.vbUnchecked
        End If

    End Sub
    Private Sub chkNaoHabilitada_Click() Handles chkNaoHabilitada.Click

        If chkNaoHabilitada.Value = VBRUN.CheckBoxConstants.vbChecked Then
            chkHabilitada.Value = VBRUN.CheckBoxConstants.vbUnchecked
        End If

    End Sub
    ''' <summary>
    ''' Unchecking either Ativos or Inativos checks the other, so after any click on one of them
    ''' exactly one is checked.
    ''' </summary>
    Private Sub chkAtivos_Click() Handles chkAtivos.Click

        If chkAtivos.Value = VBRUN.CheckBoxConstants.vbChecked Then
            chkInativos.Value = VBRUN.CheckBoxConstants.vbUnchecked
        Else
            chkInativos.Value = VBRUN.CheckBoxConstants.vbChecked
        End If

    End Sub
    Private Sub chkInativos_Click() Handles chkInativos.Click

        If chkInativos.Value = VBRUN.CheckBoxConstants.vbChecked Then
            chkAtivos.Value = VBRUN.CheckBoxConstants.vbUnchecked
        Else
            chkAtivos.Value = VBRUN.CheckBoxConstants.vbChecked
        End If

    End Sub
    ''' <summary>
    ''' Validates the filter fields, copies them into the shared F_ and RF_ variables read by
    ''' fMontaGrid, then rebuilds the grid. Each failed check shows a message, puts the focus back
    ''' on the field and stops without touching the grid.
    ''' </summary>
    Private Sub cmdBusca_Click() Handles cmdBusca.Click

        On Error GoTo Trata_Erro

        Dim Status As Short
        Dim lResposta As Short

        'fazer validacoes nos campos
        If txCodRub.Text = "" Then
        Else
            ' An empty rubric code skips all rubric checks and keeps the RF_iCodRubrica already
            ' set; a non-empty one must be numeric.
            If txCodRub.Text = "" Then
                lResposta = oErr.CR_Msg(24, 16, "Crítica")
                txCodRub.SetFocus()
                Exit Sub
            ElseIf Not VB6Methods.IsNumeric6(txCodRub.Text) Then
                lResposta = oErr.CR_Msg(24, 16, "Crítica")
                txCodRub.SetFocus()
                Exit Sub
            End If
            ' CR_fRubFixa needs the rubric table company set first. A result of 1 or 2 rejects the
            ' code, each with its own message, and any other value accepts it.
            oModObj.CR_CodEmpTabela = P_EmpRubrica
            If oModObj.CR_fRubFixa(CShort(txCodRub.Text)) = 1 Then
                lResposta = oErr.CR_Msg(188, 16, "Crítica")
                txCodRub.SetFocus()
                Exit Sub
            ElseIf oModObj.CR_fRubFixa(CShort(txCodRub.Text)) = 2 Then
                lResposta = oErr.CR_Msg(93, 16, "Crítica")
                txCodRub.SetFocus()
                Exit Sub
            End If
            ' The accepted code and its name become the rubric that fMontaGrid queries.
            txNomeRub.Text = oModObj.CR_fGetNomeRub(CLng(txCodRub.Text))
            RF_iCodRubrica = CShort(txCodRub.Text)
            RF_sDenomRub = txNomeRub.Text
        End If

        ' Order is optional for a search; an empty box clears the order filter.
        If Trim(txOrdem.Text) <> "" Then
            If Not VB6Methods.IsNumeric6(txOrdem.Text) Then
                lResposta = oErr.CR_Msg(24, 16, "Crítica")
                txOrdem.SetFocus()
                Exit Sub
            Else
                RF_iOrdem = CShort(txOrdem.Text)
                F_sPLOrdem = txOrdem.Text
            End If
        Else
            F_sPLOrdem = ""
        End If


        ' Dates are optional too: non-empty text must parse as a date, and empty text clears that
        ' vigência filter.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeDtIniVig) <> "" Then
            If Not VB6Methods.IsDate6(txeDtIniVig.FormattedText) Then
                lResposta = oErr.CR_Msg(22, 16, "Crítica")
                txeDtIniVig.SetFocus()
                Exit Sub
            Else
                F_dPLVigencia = txeDtIniVig.FormattedText
            End If
        Else
            F_dPLVigencia = ""
        End If

        If CRLib80.CRBiblioteca.GetTextBoxValue(txeDtFimVig) <> "" Then
            If Not VB6Methods.IsDate6(txeDtFimVig.FormattedText) Then
                lResposta = oErr.CR_Msg(22, 16, "Crítica")
                txeDtFimVig.SetFocus()
                Exit Sub
            Else
                F_dPLVigenciaFim = txeDtFimVig.FormattedText
            End If
        Else
            F_dPLVigenciaFim = ""
        End If

        ' Both flags are sent as 0 or 1; checking neither box sends 0 for both.
        If chkHabilitada.Value = VBRUN.CheckBoxConstants.vbChecked Then
            F_iHabilitada = 1
        Else
            F_iHabilitada = 0
        End If

        If chkNaoHabilitada.Value = VBRUN.CheckBoxConstants.vbChecked Then
            F_iNaoHabilitada = 1
        Else
            F_iNaoHabilitada = 0
        End If

        ' Exactly one of F_iAtivos and F_iInativos ends up as 1, taken from chkAtivos alone.
        If chkAtivos.Value = VBRUN.CheckBoxConstants.vbChecked Then
            F_iAtivos = 1
            F_iInativos = 0
        Else
            F_iInativos = 1
            F_iAtivos = 0
        End If

        ' The result is not checked here; fMontaGrid reports its own errors.
        Status = fMontaGrid()

        ' Resetting the open mode means a later include starts from mode 0 and becomes 1 unless a
        ' new matrix is defined.
        RF_fModoAbre = 0
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub

Trata_Erro:
        Status = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Busca Rubricas Fixas", 0)
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault 'PADRAO
    End Sub
    Private Sub cmdImprime_Click() Handles cmdImprime.Click
        f76RelRubFixColabImp.Show(0, Nothing)
    End Sub
    ''' <summary>
    ''' Clears the current search and lets the user pick a rubric from a modal list; if one was
    ''' picked, it is loaded and searched.
    ''' </summary>
    Private Sub cmdPlistOrd_Click() Handles cmdPlistOrd.Click

        CRTBAR1.CR_SetBarra("2220202")
        grRubFx.Clear()
        sMontaCabec()
        sLimpaVar()
        ' F_sPLCodTab is emptied before the list opens so only a value set by the list form
        ' triggers the search below; if nothing is set, no search runs.
        F_sPLCodTab = ""
        RF_iCodRubrica = 0
        RF_sDenomRub = ""

        txOrdem.Text = ""
        F_sPLOrdem = 0
        txeDtIniVig.Text = ""
        txeDtFimVig.Text = ""
        F_dPLVigencia = ""
        F_dPLVigenciaFim = ""

        F_sPLCodTab = ""

        f77RubricaFixaListaNew.Show(1, Nothing)
        VB6Methods.DoEvents6()

        If F_sPLCodTab <> "" Then
            txCodRub.Text = F_sPLCodTab
            With oModObj
                .CR_CodEmpTabela = P_EmpRubrica
                txNomeRub.Text = .CR_fGetNomeRub(CLng(txCodRub.Text))
            End With
            cmdBusca_Click()
        End If

    End Sub
    ''' <summary>
    ''' Passes errors raised by the matrícula selector to the common error display.
    ''' </summary>
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Dim Lresposta As Short

        Lresposta = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
    End Sub

    ''' <summary>
    ''' Handles the answer of the matrícula selector. A True status loads the chosen person's
    ''' context and searches; any other status clears the grid, the filters and that context.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

        VB6Methods.DoEvents6()
        If Status = True Then
            With CRMATR1

                lCodPessoa = .CR_oCodPessoa
                lMatrPessoa = .CR_oMatricula
                iNroFilial = .CR_oNroFilial
                sCodLotacao = .CR_oCodLotacao
                ' Sindicato and cargo are looked up through oModObj from the person code rather
                ' than taken from the selector.
                sCodSindicato = oModObj.CR_f76GetCodSindicato(lCodPessoa)
                sCodCargo = oModObj.CR_f76GetCodCargo(lCodPessoa)

                ' Situation "3" checks Inativos, and any other situation checks Ativos.
                If .CR_oUltimaSituacao = "3" Then
                    chkInativos.Value = VBRUN.CheckBoxConstants.vbChecked
                Else
                    chkAtivos.Value = VBRUN.CheckBoxConstants.vbChecked
                End If

                ' The search runs with the person's context now set, so fMontaGrid adds the
                ' wider-scope rows marked "H".
                cmdBusca_Click()
            End With
        Else
            grRubFx.Clear()
            sMontaCabec()
            sLimpaVar()

            'TABELA
            F_sPLCodTab = ""
            RF_iCodRubrica = 0
            RF_sDenomRub = ""
            txOrdem.Text = ""
            txNomeRub.Text = ""
            F_sPLOrdem = 0
            'INICIO VIGENCIA
            txeDtIniVig.Text = ""
            txeDtFimVig.Text = ""
            F_dPLVigencia = ""
            F_dPLVigenciaFim = ""

            ' Clearing the person context makes later searches accept every record in the scope
            ' test again.
            lMatrPessoa = 0
            lCodPessoa = 0
            iNroFilial = 0
            sCodLotacao = ""
            sCodSindicato = ""
            sCodCargo = ""
        End If


    End Sub
    ''' <summary>
    ''' Runs the toolbar button chosen, by its key. Include, edit, delete and print each check the
    ''' matching privilege first, and errors jump to Trata_Erro, which resumes at Libera to restore
    ''' the default pointer.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo Trata_Erro

        Dim lResposta As Short

        Select Case Button.Key

            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub

            ' Include requires a numeric rubric code, a numeric order and a valid start date,
            ' while the search treats order and dates as optional.
            Case "INCLUI"

                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crInclui, 0) Then
                    Exit Sub
                End If

                If txCodRub.Text = "" Then
                    lResposta = oErr.CR_Msg(24, 16, "Crítica")
                    txCodRub.SetFocus()
                    Exit Sub
                ElseIf Not VB6Methods.IsNumeric6(txCodRub.Text) Then
                    lResposta = oErr.CR_Msg(24, 16, "Crítica")
                    txCodRub.SetFocus()
                    Exit Sub
                End If
                txNomeRub.Text = oModObj.CR_fGetNomeRub(CLng(txCodRub.Text))
                RF_iCodRubrica = CShort(txCodRub.Text)
                RF_sDenomRub = txNomeRub.Text

                If Trim(txOrdem.Text) <> "" Then
                    If Not VB6Methods.IsNumeric6(txOrdem.Text) Then
                        lResposta = oErr.CR_Msg(24, 16, "Crítica")
                        txOrdem.SetFocus()
                        Exit Sub
                    End If
                    RF_iOrdem = CShort(txOrdem.Text)
                Else
                    lResposta = oErr.CR_Msg(24, 16, "Crítica")
                    txOrdem.SetFocus()
                    Exit Sub
                End If
                If Not VB6Methods.IsDate6(txeDtIniVig.FormattedText) Then
                    lResposta = oErr.CR_Msg(22, 16, "Crítica")
                    txeDtIniVig.SetFocus()
                    Exit Sub
                End If
                RF_dDtIniVig = txeDtIniVig.FormattedText

                ' With no grid row selected (only grRubFx_Click fills F_sMatriz), the access
                ' matrix for this rubric and order is looked up. An empty answer offers to define
                ' one in f76RubFixChave, which must leave RF_sMatriz non-empty, and sets mode 2.
                ' "*" means the order has more than one access form, and include stops, optionally
                ' after CorrigeOrdem. With a row selected, that row's matrix is used as it is.
                If F_sMatriz = "" Then
                    RF_sMatriz = F_Main.oREMObj.REM_fExistePadraoRFix(P_EmpRubrica, CShort(txCodRub.Text), CShort(txOrdem.Text))
                    If RF_sMatriz = "" Then
                        lResposta = oErr.CR_Msg(146, 36, "Abertura")
                        If lResposta = vbYes Then
                            f76RubFixChave.Show(1, Nothing)
                            If RF_sMatriz = "" Then Exit Sub
                            RF_fModoAbre = 2
                        Else
                            Exit Sub
                        End If
                    ElseIf RF_sMatriz = "*" Then
                        If VB6Methods.MsgBox6("Há mais de uma forma de acesso para esta ordem! Quer corrigir agora?", vbQuestion + vbYesNo + vbDefaultButton1, "Inclusão") = vbYes Then
                            ' A 0 result from CorrigeOrdem clears the rubric fields so the user
                            ' has to select the rubric again.
                            If oRubFix.CorrigeOrdem(P_EmpRubrica, CShort(txCodRub.Text)) = 0 Then
                                txCodRub.Text = ""
                                txNomeRub.Text = ""
                                txOrdem.Text = 0
                                txeDtIniVig.Text = ""
                                VB6Methods.MsgBox6("Re-selecione a rubrica desejada!", vbInformation, "Orientação")
                            End If
                        End If
                        Exit Sub
                    End If
                End If

                ' Mode 1 is the plain include; mode 2, set above for a newly defined matrix, is
                ' kept.
                If RF_fModoAbre = 0 Then
                    RF_fModoAbre = 1
                End If

                ' The editor is modal, so the grid rebuild below runs only after it closes.
                f76RubFixEdita.Show(1, Nothing)

                VB6Methods.DoEvents6()

                fMontaGrid()

            Case "EDITA"

                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crALTERA, 0) Then
                    Exit Sub
                End If

                ' Edit opens the editor in mode 0, then clears the order and date filters and
                ' searches again so the grid shows the whole rubric.
                RF_fModoAbre = 0
                f76RubFixEdita.Show(1, Nothing)
                txOrdem.Text = ""
                F_sPLOrdem = 0
                txeDtIniVig.Text = ""
                txeDtFimVig.Text = ""
                F_dPLVigencia = ""
                F_dPLVigenciaFim = ""
                cmdBusca_Click()
                VB6Methods.DoEvents6()

            Case "EXCLUI"

                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crExclui, 0) Then
                    Exit Sub
                End If

                ' Delete asks for confirmation, then passes the RF_ keys of the clicked row to
                ' Exclui. Only a Retorno of 0 is audited and followed by a new search.
                lResposta = oErr.CR_Msg(12, 292, "Exclusão")
                If lResposta = vbYes Then
                    Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass 'AMPULHETA

                    With Me.oRubFix
                        .CodEmpresa = P_EmpRubrica
                        .CodigoRubrica = RF_iCodRubrica
                        .NroRubSequencial = RF_iOrdem
                        .DtInicioVigencia = RF_dDtIniVig
                        .CriCodEmpresa = RF_sCodEmp
                        .CriNroFilial = RF_iNroFilial
                        .CriCodPessoa = RF_lCodPessoa
                        .CriCodCargo = RF_sCodCargo
                        .CriCodSindicato = RF_sCodSindic
                        .CriCodLotacao = RF_sCodLotacao

                        .Exclui()
                    End With

                    If oRubFix.Retorno = 0 Then
                        ' The audit text includes the matrícula only when a person is chosen in
                        ' the selector.
                        If lMatrPessoa = 0 Then
                            Call oAudit.CR_Registra("Rubricas Fixas/Exclui/Rub.: " & CStr(RF_iCodRubrica))
                        Else
                            Call oAudit.CR_Registra("Rubricas Fixas/Exclui/Rub.: " & CStr(RF_iCodRubrica) & " Matr.:" & CStr(lMatrPessoa))
                        End If
                        txOrdem.Text = ""
                        F_sPLOrdem = 0
                        txeDtIniVig.Text = ""
                        txeDtFimVig.Text = ""
                        F_dPLVigencia = ""
                        F_dPLVigenciaFim = ""
                        cmdBusca_Click()
                    End If

                End If

            ' Cancel rebuilds the grid, which also drops the current row selection through
            ' sLimpaVar.
            Case "CANCELA"
                fMontaGrid()

            Case "IMPRIME"

                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crImprime, 0) Then
                    Exit Sub
                End If

                f77RubricaFixaImp.Show(0, Nothing)

        End Select

Libera:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

' Shows the error under "Operação" and resumes at Libera to restore the pointer.
Trata_Erro:
        lResposta = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume Libera
    End Sub
    ''' <summary>
    ''' Positions the form and shows it before the rest of the setup. It then connects oRubFix to
    ''' the database, configures and starts the matrícula selector, and lays out the 28 grid
    ''' columns.
    ''' </summary>
    Private Sub Form_Load() Handles Me.Load

        Call CR77Lib.setaHelpContextID(Me)
        Me.Top = 45
        Me.Left = 45
        lsUsrPrivInd = F_Priv.CadRubFix

        CRTBAR1.CR_SetBarra("2220201")
        Me.Show(0, Nothing)

        With oRubFix
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With

        ' The selector accepts every registration type and every last situation, limited to
        ' employees.
        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crTodos
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crFuncionario
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crTodos
            .PermiteSelecao = True
            .TituloQuadro = ""
        End With
        CRLibMatric.CR_fStartMATRIC(CRMATR1)


        Dim i As Short

        ' 28 columns: 0 to 20 are visible, and 21 to 27 are hidden with width 0 but still hold the
        ' keys that fMontaGrid writes and grRubFx_Click reads.
        grRubFx.Cols = 28
        For i = 0 To 27
            grRubFx.FixedAlignment(i) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        Next

        grRubFx.ColWidth(0) = 700
        grRubFx.ColWidth(1) = 700
        grRubFx.ColWidth(2) = 3200
        grRubFx.ColWidth(3) = 1200
        grRubFx.ColWidth(4) = 1200
        grRubFx.ColWidth(5) = 700
        grRubFx.ColWidth(6) = 850
        grRubFx.ColWidth(7) = 850
        grRubFx.ColWidth(8) = 1300
        grRubFx.ColWidth(9) = 1500
        grRubFx.ColWidth(10) = 1500
        grRubFx.ColWidth(11) = 1000
        grRubFx.ColWidth(12) = 1000
        grRubFx.ColWidth(13) = 700
        grRubFx.ColWidth(14) = 3000
        grRubFx.ColWidth(15) = 3000
        grRubFx.ColWidth(16) = 3000
        grRubFx.ColWidth(17) = 3000
        grRubFx.ColWidth(18) = 2300
        grRubFx.ColWidth(19) = 1200
        grRubFx.ColWidth(20) = 2500
        grRubFx.ColWidth(21) = 0
        grRubFx.ColWidth(22) = 0
        grRubFx.ColWidth(23) = 0
        grRubFx.ColWidth(24) = 0
        grRubFx.ColWidth(25) = 0
        grRubFx.ColWidth(26) = 0
        grRubFx.ColWidth(27) = 0
        ' The first row count follows the grid height at 200 units per row, e.g. a 4000-unit grid
        ' starts with 20 rows; fMontaGrid replaces it on the first search.
        grRubFx.Rows = CInt(Me.grRubFx.Height / 200)

        sMontaCabec()

        'Verifica se o form foi aberto a partir da tabela de faixas salariais
        If F_OrigemTabelaFaixas Then

            'Seta para verdadeiro o form principal aberto
            F_CadTabFaixasAberto = True

        End If

    End Sub

    ''' <summary>
    ''' Closes the report forms this screen may have opened and resets the faixas flags; On Error
    ''' Resume Next lets the flags be reset even if an unload fails.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        On Error Resume Next
        VB6Methods.Unload6(f76RelRubFixColabImp)
        VB6Methods.Unload6(f76RubFixImp)
        VB6Methods.Unload6(f77RubricaFixaImp)

        F_OrigemTabelaFaixas = False
        F_CadTabFaixasAberto = False

    End Sub
    ''' <summary>
    ''' Selects a grid row for edit or delete. The shared selection is cleared first, so an empty or
    ''' "H" row leaves nothing selected. A "C" row fills the RF_ and F_ variables and the text boxes
    ''' from its visible and hidden columns.
    ''' </summary>
    Private Sub grRubFx_Click() Handles grRubFx.Click

        With grRubFx

            liLinha = .RowSel

            Call sLimpaVar()

            F_sPLCodTab = ""
            RF_iCodRubrica = 0
            RF_sDenomRub = ""
            txOrdem.Text = ""
            F_sPLOrdem = 0
            txeDtIniVig.Text = ""
            txeDtFimVig.Text = ""
            F_dPLVigencia = ""
            F_dPLVigenciaFim = ""

            .Col = 0
            ' An empty origin cell is a padding row beyond the data.
            If Trim(.Text) = "" Then
                CRTBAR1.CR_SetBarra("1220201")
                Exit Sub
            ElseIf Trim(.Text) <> "C" Then
                VB6Methods.MsgBox6("Rubricas herdadas a partir de outras abrangências não podem ser editadas na consulta individual!", vbCritical, "Crítica")
                CRTBAR1.CR_SetBarra("1220201")
                Exit Sub
            End If
            .Col = 1
            F_sPLCodTab = .Text
            RF_iCodRubrica = CShort(.Text)
            txCodRub.Text = .Text
            .Col = 2
            RF_sDenomRub = .Text
            txNomeRub.Text = .Text
            .Col = 3
            F_dPLVigencia = .Text
            RF_dDtIniVig = .Text
            txeDtIniVig.Text = .Text
            .Col = 4
            txeDtFimVig.Text = .Text
            .Col = 5
            F_sPLOrdem = .Text
            RF_iOrdem = CShort(.Text)
            txOrdem.Text = .Text
            .Col = 21
            F_sMatriz = .Text
            RF_sMatriz = .Text
            .Col = 22
            RF_sCodEmp = .Text
            ' A blank company is stored as "000", the same company value fMontaGrid treats as
            ' matching any company.
            If Trim(RF_sCodEmp) = "" Then
                RF_sCodEmp = "000"
            End If
            .Col = 23
            ' Val turns an empty hidden cell into 0, where CShort would raise an error.
            RF_iNroFilial = Val(.Text)
            .Col = 24
            RF_sCodLotacao = .Text
            .Col = 25
            RF_sCodCargo = .Text
            .Col = 26
            RF_sCodSindic = .Text
            .Col = 27
            RF_lCodPessoa = Val(.Text)
            ' Selecting from column 0 to the last column highlights the whole row.
            .Col = 0
            .ColSel = .Cols - 1


        End With

        CRTBAR1.CR_SetBarra("1112101")

    End Sub
    ''' <summary>
    ''' Double-click runs the edit action only when the toolbar's edit button is enabled, so the
    ''' same privilege check and editor steps run as for a toolbar click.
    ''' </summary>
    Private Sub grRubFx_DblClick() Handles grRubFx.DblClick

        liLinha = grRubFx.RowSel
        If CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.ED) Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.ED)
        End If

    End Sub
    ''' <summary>
    ''' Passes the elapsed time and record count shown by fMontaGrid to pAnaliseTempo; CInt rounds
    ''' the fractional time to a whole number.
    ''' </summary>
    Private Sub lblTempoTotal_Click() Handles lblTempoTotal.Click
        pAnaliseTempo(CInt(Me.lblTempoTotal.Caption), CInt(Me.lblRegistros.Caption))
    End Sub
    ''' <summary>
    ''' Emptying the rubric code resets the grid, the selection and the order and date filters, so
    ''' no old rubric stays in RF_iCodRubrica.
    ''' </summary>
    Private Sub txCodRub_Change() Handles txCodRub.Change

        If Trim(txCodRub.Text) = "" Then

            grRubFx.Clear()
            sMontaCabec()
            sLimpaVar()

            F_sPLCodTab = ""
            RF_iCodRubrica = 0
            RF_sDenomRub = ""
            txOrdem.Text = ""
            txNomeRub.Text = ""
            F_sPLOrdem = 0
            txeDtIniVig.Text = ""
            txeDtFimVig.Text = ""
            F_dPLVigencia = ""
            F_dPLVigenciaFim = ""
            CRTBAR1.CR_SetBarra("2220202")

        End If

    End Sub
    ''' <summary>
    ''' Enter (13) in the rubric code box runs the search.
    ''' </summary>
    Private Sub txCodRub_KeyPress(ByRef KeyAscii As Short) Handles txCodRub.KeyPress

        If KeyAscii = 13 Then
            cmdBusca_Click()
        End If

    End Sub
    ''' <summary>
    ''' Enter in the end date box runs the search as well.
    ''' </summary>
    Private Sub txeDtFimVig_KeyPress(ByRef KeyAscii As Short) Handles txeDtFimVig.KeyPress

        If KeyAscii = 13 Then
            cmdBusca_Click()
        End If

    End Sub
#End Region
End Class
