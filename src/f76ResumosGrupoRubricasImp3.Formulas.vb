' Turns a short column expression typed by the user into Crystal Reports formula text, where each
' "C" in the expression refers to another report formula. The rest of the expression is copied
' through unchanged, and the whole result is wrapped in Truncate(...,2). fAjustaFormula names
' subgroup formulas for a break. For the collaborator break it also adds the value into global
' arrays for the higher grouping levels. fMontaFormula and fMontaFormulaEsp name column formulas,
' and the 19-column checkbox decides whether numbers in those names are padded to two digits. On a
' runtime error each function returns the empty string it assigned at its start.
Imports VBLibrary

Partial Friend Class f76ResumosGrupoRubricasImp3
    Inherits VB6Form

    Dim oGrupam As New o76Grupamento
    Dim lsDtCompet As String = ""
    Dim sLotac As String = ""
    Dim CgcFormat As String = ""
    Dim CgcMask As String = ""
    Dim CeiMask As String = ""
    Dim CeiFormat As String = ""
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Dim sLotacAcm As String = ""
    Dim sCCustAcm As String = ""
    Dim sGPSAcm As String = ""

    Private components As System.ComponentModel.IContainer

    Public cmdPLst As VB6ControlArray(Of VB6CommandButton)

    Private Function fAjustaFormula(ByRef pQbr As String, ByRef pCodSubGrupo As Short, ByRef pTextoFormula As String) As String
        On Error GoTo L0
        Dim i As Short
        Dim sCampo As String

        fAjustaFormula = ""
        sCampo = ""

        sCampo = sCampo & "WhilePrintingRecords;"
        sCampo = sCampo & "Global numberVar array gnArrayValoresPorGrupoEmpresa;"
        sCampo = sCampo & "Global numberVar array gnArrayValoresPorGrupoFilial;"
        sCampo = sCampo & "Global numberVar array gnArrayValoresPorGrupoUnidadeNegocio;"
        sCampo = sCampo & "Global numberVar array gnArrayValoresPorGrupoLotacao;"
        sCampo = sCampo & "Global numberVar array gnArrayValoresPorGrupoColaborador;"
        ' This Truncate is closed by the ",2);" appended after the loop, so lnValor keeps two
        ' decimals.
        sCampo = sCampo & "Local numberVar lnValor := Truncate("

        i = 1
        Do While i <= VB6Methods.Len6(pTextoFormula)
            If UCase(Mid(pTextoFormula, i, 1)) = "C" Then
                sCampo = sCampo & "{@" & pQbr & "SubGrupo"
                If VB6Methods.IsNumeric6(Mid(pTextoFormula, i + 1, 1)) Then
                    sCampo = sCampo & Strings.Right("00" & CStr(Mid(pTextoFormula, i + 1, 1)), 2)
                    i = i + 1
                End If
                sCampo = sCampo & "}"
            Else
                sCampo = sCampo & Mid(pTextoFormula, i, 1)
            End If
            i = i + 1
        Loop

        sCampo = sCampo & ",2);"

        ' Only the collaborator break feeds the company, branch, business unit and lotação arrays.
        ' It also sets the collaborator slot to zero. The index is pCodSubGrupo padded to two
        ' characters, so 7 gives "07".
        If pQbr = "QbrNroMatriculaOuNomeExtenso" Then
            sCampo = sCampo & "gnArrayValoresPorGrupoColaborador[" & Strings.Right("00" & CStr(pCodSubGrupo), 2) & "] := 0;"
            sCampo = sCampo & "gnArrayValoresPorGrupoEmpresa[" & Strings.Right("00" & CStr(pCodSubGrupo), 2) & "] := gnArrayValoresPorGrupoEmpresa[" & Strings.Right("00" & CStr(pCodSubGrupo), 2) & "] + lnValor;"
            sCampo = sCampo & "gnArrayValoresPorGrupoFilial[" & Strings.Right("00" & CStr(pCodSubGrupo), 2) & "] := gnArrayValoresPorGrupoFilial[" & Strings.Right("00" & CStr(pCodSubGrupo), 2) & "] + lnValor;"
            sCampo = sCampo & "gnArrayValoresPorGrupoUnidadeNegocio[" & Strings.Right("00" & CStr(pCodSubGrupo), 2) & "] := gnArrayValoresPorGrupoUnidadeNegocio[" & Strings.Right("00" & CStr(pCodSubGrupo), 2) & "] + lnValor;"
            sCampo = sCampo & "gnArrayValoresPorGrupoLotacao[" & Strings.Right("00" & CStr(pCodSubGrupo), 2) & "] := gnArrayValoresPorGrupoLotacao[" & Strings.Right("00" & CStr(pCodSubGrupo), 2) & "] + lnValor;"
        End If

        ' The last expression in a formula is its value, so the formula evaluates to lnValor after
        ' any accumulation.
        sCampo = sCampo & "lnValor;"

        fAjustaFormula = sCampo

        Exit Function
' Reached on any runtime error, leaving the "" set at the start as the result.
L0:

    End Function

    Public Function fMontaFormula(ByVal pNomeBasico As String, ByVal pNroCol As Short, ByVal pTextoFormula As String) As String
        On Error GoTo L0
        Dim i As Short
        Dim sCampo As String
        Dim TextFormul1, TextFormul2 As String

        fMontaFormula = ""
        sCampo = ""

        If Me.chk19Colunas.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            sCampo = sCampo & "WhilePrintingRecords;"
            sCampo = sCampo & "numbervar tnvalor" & CStr(pNroCol) & ";"
            sCampo = sCampo & "numbervar tlvalor" & CStr(pNroCol) & ";"
            sCampo = sCampo & "tnvalor" & CStr(pNroCol) & ":=Truncate("

            i = 1
            Do While i <= VB6Methods.Len6(pTextoFormula)
                If UCase(Mid(pTextoFormula, i, 1)) = "C" Then
                    sCampo = sCampo & "{@" & pNomeBasico
                    i = i + 1
                    sCampo = sCampo & Mid(pTextoFormula, i, 1)
                    If VB6Methods.IsNumeric6(Mid(pTextoFormula, i + 1, 1)) Then
                        i = i + 1
                        sCampo = sCampo & Mid(pTextoFormula, i, 1)
                    End If
                    sCampo = sCampo & "}"
                Else
                    sCampo = sCampo & Mid(pTextoFormula, i, 1)
                End If
                i = i + 1
            Loop

            sCampo = sCampo & ",2);"

            ' tlvalor keeps its value between records while printing, so it holds the running
            ' column total, and tnvalor is the current record's value.
            sCampo = sCampo & "tlvalor" & CStr(pNroCol) & ":=tlvalor" & CStr(pNroCol) & " + tnvalor" & CStr(pNroCol) & ";"
            sCampo = sCampo & "tnvalor" & CStr(pNroCol) & ";"
            fMontaFormula = sCampo
        Else
            ' Checked mode pads the column number, so column 3 uses tnvalor03 and tlvalor03.
            sCampo = sCampo & "WhilePrintingRecords;"
            sCampo = sCampo & "numbervar tnvalor" & Strings.Right("00" & CStr(pNroCol), 2) & ";"
            sCampo = sCampo & "numbervar tlvalor" & Strings.Right("00" & CStr(pNroCol), 2) & ";"
            sCampo = sCampo & "tnvalor" & Strings.Right("00" & CStr(pNroCol), 2) & ":=Truncate("

            i = 1
            Do While i <= VB6Methods.Len6(pTextoFormula)
                If UCase(Mid(pTextoFormula, i, 1)) = "C" Then
                    sCampo = sCampo & "{@" & pNomeBasico
                    i = i + 1
                    sCampo = sCampo & Mid(pTextoFormula, i, 1)
                    If VB6Methods.IsNumeric6(Mid(pTextoFormula, i + 1, 1)) Then
                        i = i + 1
                        sCampo = sCampo & Mid(pTextoFormula, i, 1)
                    End If
                    ' Pads a one-digit reference. "{@Col1" ends in "l1", which is not numeric, so
                    ' it becomes "{@Col01". "{@Col12" ends in "12" and is left as is.
                    If Not VB6Methods.IsNumeric6(Strings.Right(sCampo, 2)) Then
                        TextFormul2 = Strings.Right("00" & Strings.Right(sCampo, 1), 2)
                        TextFormul1 = Strings.Left(sCampo, VB6Methods.Len6(sCampo) - 1)
                        sCampo = TextFormul1 & TextFormul2
                    End If
                    sCampo = sCampo & "}"
                Else
                    sCampo = sCampo & Mid(pTextoFormula, i, 1)
                End If
                i = i + 1
            Loop

            sCampo = sCampo & ",2);"

            sCampo = sCampo & "tlvalor" & Strings.Right("00" & CStr(pNroCol), 2) & ":=tlvalor" & Strings.Right("00" & CStr(pNroCol), 2) & " + tnvalor" & Strings.Right("00" & CStr(pNroCol), 2) & ";"
            sCampo = sCampo & "tnvalor" & Strings.Right("00" & CStr(pNroCol), 2) & ";"
            fMontaFormula = sCampo
        End If

        Exit Function
L0:
    End Function

    ''' <summary>
    ''' Same expression translation as fMontaFormula. It declares no variables and keeps no running
    ''' total, so the formula yields only the truncated value.
    ''' </summary>
    Public Function fMontaFormulaEsp(ByVal pNomeBasico As String, ByVal pNroCol As Short, ByVal pTextoFormula As String) As String
        On Error GoTo L0
        Dim i As Short
        Dim sCampo As String
        Dim TextFormul1, TextFormul2 As String

        fMontaFormulaEsp = ""
        sCampo = ""

        If Me.chk19Colunas.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            sCampo = sCampo & "WhilePrintingRecords;"
            sCampo = sCampo & "Truncate("

            i = 1
            Do While i <= VB6Methods.Len6(pTextoFormula)
                If UCase(Mid(pTextoFormula, i, 1)) = "C" Then
                    sCampo = sCampo & "{@" & pNomeBasico
                    i = i + 1
                    sCampo = sCampo & Mid(pTextoFormula, i, 1)
                    If VB6Methods.IsNumeric6(Mid(pTextoFormula, i + 1, 1)) Then
                        i = i + 1
                        sCampo = sCampo & Mid(pTextoFormula, i, 1)
                    End If
                    sCampo = sCampo & "}"
                Else
                    sCampo = sCampo & Mid(pTextoFormula, i, 1)
                End If
                i = i + 1
            Loop

            sCampo = sCampo & ",2);"

            fMontaFormulaEsp = sCampo
        Else
            ' Same two-digit padding of references as in fMontaFormula's checked branch, so both
            ' produce matching formula names.
            sCampo = sCampo & "WhilePrintingRecords;"
            sCampo = sCampo & "Truncate("

            i = 1
            Do While i <= VB6Methods.Len6(pTextoFormula)
                If UCase(Mid(pTextoFormula, i, 1)) = "C" Then
                    sCampo = sCampo & "{@" & pNomeBasico
                    i = i + 1
                    sCampo = sCampo & Mid(pTextoFormula, i, 1)
                    If VB6Methods.IsNumeric6(Mid(pTextoFormula, i + 1, 1)) Then
                        i = i + 1
                        sCampo = sCampo & Mid(pTextoFormula, i, 1)
                    End If
                    If Not VB6Methods.IsNumeric6(Strings.Right(sCampo, 2)) Then
                        TextFormul2 = Strings.Right("00" & Strings.Right(sCampo, 1), 2)
                        TextFormul1 = Strings.Left(sCampo, VB6Methods.Len6(sCampo) - 1)
                        sCampo = TextFormul1 & TextFormul2
                    End If
                    sCampo = sCampo & "}"
                Else
                    sCampo = sCampo & Mid(pTextoFormula, i, 1)
                End If
                i = i + 1
            Loop

            sCampo = sCampo & ",2);"

            fMontaFormulaEsp = sCampo
        End If

        Exit Function
' Reached on any runtime error, returning the "" assigned at the start.
L0:
    End Function

    ''' <summary>
    ''' Calls the InitializeComponents override, which builds the designer controls. It then groups
    ''' them into indexed control arrays in the listed element order, with ObjectIsInitializing set
    ''' during the build.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        cmdPLst = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdPLst_007, cmdPLst_006, cmdPLst_005, cmdPLst_003, cmdPLst_000, cmdPLst_004, cmdPLst_002, cmdPLst_001})
        optOpc = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optOpc_005, optOpc_004, optOpc_000, optOpc_001, optOpc_002, optOpc_003})
        OptAb = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {OptAb_000, OptAb_001})
        txDataPgto = New VB6ControlArray(Of VB6MaskEdBox)(New VB6MaskEdBox() {txDataPgto_000, txDataPgto_001})
        txeCompet = New VB6ControlArray(Of VB6MaskEdBox)(New VB6MaskEdBox() {txeCompet_000, txeCompet_001})
        opEstrCC = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opEstrCC_001, opEstrCC_000})
        opCriQbr = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opCriQbr_001, opCriQbr_000, opCriQbr_002})
        opOrdem = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opOrdem_003, opOrdem_002, opOrdem_001, opOrdem_000})
        opRel = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opRel_001, opRel_000})
        opRes = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opRes_003, opRes_000, opRes_001, opRes_002})
        opEstrLot = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opEstrLot_001, opEstrLot_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Disposes the components container only when called with disposing true. The Finally makes
    ''' sure the base form is disposed even if that throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
