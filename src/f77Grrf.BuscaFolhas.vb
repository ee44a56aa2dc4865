' Loads payroll data for the competence month in llCompetencia and shows it on this form.
' fGetVlrGfipFicha sums financial-sheet amounts by rubric subgroup for the person and branch on
' the current dsetgro row, limited to the sheets held in the vt* arrays, and leaves the totals in
' form-level fields. cmdBuscaFolhas_Click validates the competence, clears the list and grid, and
' lists each sheet returned by an o77ParametroCalculo enumeration in grCot. fCarregaGrpFilgrrf
' fills a combo from branch parameters. The two functions return False on success and True on
' failure.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class f77Grrf
    
    Inherits VBLibrary.VB6Form
    
    
    
    ''' <summary>
    ''' Reads sCodEmp, llCompetencia, wgCodGrupo, the current dsetgro row and the vtCodFolha,
    ''' vtTpFol, vtDtInicVigencia, vtDtFimVigencia and vtCaracFolha arrays from index 1 up to the
    ''' upper bound of vtCodFolha. It returns True only when the error handler stops retrying or
    ''' resuming.
    ''' </summary>
    Private Function fGetVlrGfipFicha() As Short
        Dim sSql As String = ""
        On Error GoTo ErrRead
        Dim dset As ADODB.Recordset
        Dim iResult As Short
        Dim vVlr As Double
        Dim vRef As Double
        
        
        ' Clears the totals so values from the previous person do not carry over. RemSem13MesAnt
        ' is not cleared here, so case 25 adds to whatever value it already holds.
        RemSem13 = 0
        AvPrevio = 0
        
        SGrupo50V = 0
        SGrupo51R = 0
        SGrupo51V = 0
        SGrupo52R = 0
        SGrupo52V = 0
        SGrupo53R = 0
        SGrupo53V = 0
        SGrupo54V = 0
        SGrupo55R = 0
        SGrupo55V = 0
        SGrupo56V = 0
        SGrupo57R = 0
        SGrupo57V = 0
        SGrupo58V = 0
        SGrupo59V = 0
        SGrupo60V = 0
        SGrupo61R = 0
        SGrupo61V = 0
        SGrupo62V = 0
        SGrupo63V = 0
        SGrupo64V = 0
        SGrupo65V = 0
        SGrupo66V = 0
        SGrupo67V = 0
        SGrupo68V = 0
        SGrupo69V = 0
        SGrupo70V = 0
        SGrupo71V = 0
        SGrupo72V = 0
        SGrupo73V = 0
        SGrupo74V = 0
        SGrupo75V = 0
        
        ' Each detail amount is scaled by its grouping factors before it is summed, so 1000 with a
        ' multiplier of 1 and a divisor of 2 adds 500. When BDClasse is 4, the amount is cast to
        ' double first.
        If HSIS.BDClasse = 4 Then
            sSql = "SELECT grrCodSubGrupo, sum(Cast(finValorMonetario as double) * grrFatorMultipl / grrFatorDivisao) " & " AS VLR,"
        Else
            sSql = "SELECT grrCodSubGrupo, sum(finValorMonetario * grrFatorMultipl / grrFatorDivisao) " & " AS VLR,"
        End If
        sSql = sSql & " sum(finValorReferencia) AS REF "
        ' Joins the header to the detail on the six key columns and joins the detail to
        ' GRUPAMENTO_RUBRICA on the rubric code.
        sSql = sSql & " FROM FICHAFINANC_HEADER,FICHAFINANC_DETALHE,GRUPAMENTO_RUBRICA" & " WHERE fihCodPessoa=" & dsetgro.Fields("grtCodPessoa").Value
        sSql = sSql & " AND fihDataCompet=" & llCompetencia
        sSql = sSql & " AND fihCodEmpresa='" & Replace(sCodEmp, "'", "''") & "'"
        sSql = sSql & " AND fihNroFilial=" & dsetgro.Fields("grtNroFilial").Value
        sSql = sSql & " AND fihCodPessoa=finCodPessoa"
        sSql = sSql & " AND fihDataCompet=finDataCompet"
        sSql = sSql & " AND fihTipoFolha=finTipoFolha"
        sSql = sSql & " AND fihTipoFolhaSecund=finTipoFolhaSecund"
        sSql = sSql & " AND fihDtInicVigencia=finDtInicVigencia"
        sSql = sSql & " AND fihCaracFolha=finCaracFolha"
        sSql = sSql & " AND grrCodGrupo = " & CStr(wgCodGrupo)
        sSql = sSql & " AND grrCodigoRubrica = finCodigoRubrica"
        
        ' Builds a single OR group: the first sheet opens it with "AND ((" and later sheets add "
        ' OR (". Two sheets give AND ((A) OR (B)). Sheets whose vtTpFol is 2 match only on
        ' secondary type and characteristic; all other sheets must also match the exact start and
        ' end validity dates.
        For iCt1 As Short = 1 To VBLibrary.VB6ArrayMethods.UBound6(vtCodFolha, 1)
            If iCt1 = 1 Then
                If vtTpFol(iCt1) <> 2 Then
                    sSql = sSql & " AND ((fihTipoFolhaSecund = '" & Replace(vtCodFolha(iCt1), "'", "''") & "' AND fihDtInicVigencia = " & CR77Lib.oLib.CR_FormatData(vtDtInicVigencia(iCt1), HSIS.BDClasse) & " AND fihDtFimVigencia = " & CR77Lib.oLib.CR_FormatData(vtDtFimVigencia(iCt1), HSIS.BDClasse) & " AND fihCaracFolha = " & CStr(vtCaracFolha(iCt1)) & ")"
                Else
                    sSql = sSql & " AND ((fihTipoFolhaSecund = '" & Replace(vtCodFolha(iCt1), "'", "''") & "' AND fihCaracFolha = " & CStr(vtCaracFolha(iCt1)) & ")"
                End If
            Else
                If vtTpFol(iCt1) <> 2 Then
                    sSql = sSql & " OR (fihTipoFolhaSecund = '" & Replace(vtCodFolha(iCt1), "'", "''") & "' AND fihDtInicVigencia = " & CR77Lib.oLib.CR_FormatData(vtDtInicVigencia(iCt1), HSIS.BDClasse) & " AND fihDtFimVigencia = " & CR77Lib.oLib.CR_FormatData(vtDtFimVigencia(iCt1), HSIS.BDClasse) & " AND fihCaracFolha = " & CStr(vtCaracFolha(iCt1)) & ")"
                Else
                    sSql = sSql & " OR (fihTipoFolhaSecund = '" & Replace(vtCodFolha(iCt1), "'", "''") & "' AND fihCaracFolha = " & CStr(vtCaracFolha(iCt1)) & ")"
                End If
            End If
        Next
        
        ' Closes the group only if the loop opened it. With an upper bound of 0, no sheet filter
        ' is added.
        If VBLibrary.VB6ArrayMethods.UBound6(vtCodFolha, 1) > 0 Then
            sSql = sSql & ")"
        End If
        
        sSql = sSql & " GROUP BY grrCodSubGrupo"
        sSql = sSql & " ORDER BY grrCodSubGrupo"
        
        dset = HSIS.BDConexao.Execute(sSql, , 0)
        
        ' Negative sums are clamped to zero. GROUP BY gives one row per subgroup, and ORDER BY
        ' makes subgroup 3 (which assigns RemSem13) arrive before 26 (which adds to it). Subgroups
        ' 11, 12 and 27 accumulate into AvPrevio, 28 and 50 both accumulate into SGrupo50V, and
        ' the rest overwrite their own field.
        Do While Not dset.EOF
            vVlr = CR77Lib.oLib.CR_fFormataValor(dset.Fields("Vlr").Value)
            If vVlr < 0 Then vVlr = 0
            vRef = CR77Lib.oLib.CR_fFormataValor(dset.Fields("Ref").Value)
            If vRef < 0 Then vRef = 0
            Select Case dset.Fields("grrcodsubgrupo").Value
                Case 3
                    RemSem13 = vVlr
                Case 11
                    AvPrevio = AvPrevio + vVlr
                Case 12
                    AvPrevio = AvPrevio + vVlr
                Case 25
                    RemSem13MesAnt = RemSem13MesAnt + vVlr
                Case 26
                    RemSem13 = RemSem13 + vVlr
                Case 27
                    AvPrevio = AvPrevio + vVlr
                Case 28
                    SGrupo50V = SGrupo50V + vVlr
                Case 50
                    SGrupo50V = SGrupo50V + vVlr
                Case 51
                    SGrupo51R = vRef
                    SGrupo51V = vVlr
                Case 52
                    SGrupo52R = vRef
                    SGrupo52V = vVlr
                Case 53
                    SGrupo53R = vRef
                    SGrupo53V = vVlr
                Case 54
                    SGrupo54V = vVlr
                Case 55
                    SGrupo55R = vRef
                    SGrupo55V = vVlr
                Case 56
                    SGrupo56V = vVlr
                Case 57
                    SGrupo57R = vRef
                    SGrupo57V = vVlr
                Case 58
                    SGrupo58V = vVlr
                Case 59
                    SGrupo59V = vVlr
                Case 60
                    SGrupo60V = vVlr
                Case 61
                    SGrupo61R = vRef
                    SGrupo61V = vVlr
                Case 62
                    SGrupo62V = vVlr
                Case 63
                    SGrupo63V = vVlr
                Case 64
                    SGrupo64V = vVlr
                Case 65
                    SGrupo65V = vVlr
                Case 66
                    SGrupo66V = vVlr
                Case 67
                    SGrupo67V = vVlr
                Case 68
                    SGrupo68V = vVlr
                Case 69
                    SGrupo69V = vVlr
                Case 70
                    SGrupo70V = vVlr
                Case 71
                    SGrupo71V = vVlr
                Case 72
                    SGrupo72V = vVlr
                Case 73
                    SGrupo73V = vVlr
                Case 74
                    SGrupo74V = vVlr
                Case 75
                    SGrupo75V = vVlr
            End Select
            dset.MoveNext()
        Loop 
        ' Subtracts AvPrevio and rounds to two places through a "0.00" string, then clamps the
        ' result. For example, 1500.456 - 200 gives "1300.46", and any negative result becomes 0.
        RemSem13 = VBLibrary.VB6Methods.Format6((RemSem13 - AvPrevio), "0.00", 0, 0)
        If RemSem13 < 0 Then
            RemSem13 = 0
        End If
        
        fGetVlrGfipFicha = False
' Reached by falling through on success and by Resume CleanUp from the handler, so the recordset
' is closed on both paths.
CleanUp: 
        If Not dset Is Nothing Then dset.Close()
        dset = Nothing
        Exit Function
ErrRead: 
        ' CR_ErroRetry runs the failing statement again and CR_ErroResume skips it. Any other
        ' result marks the call as failed.
        iResult = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Busca GFIP")
        Select Case iResult
            Case CR77LibErro.CR_ErroRetry
                Resume
            Case CR77LibErro.CR_ErroResume
                Resume Next
        End Select
        fGetVlrGfipFicha = True
        Resume CleanUp
    End Function
    
    ''' <summary>
    ''' Only raises the flag; the code that reads iAltGlobal is elsewhere.
    ''' </summary>
    Private Sub chkGlobal_Click() Handles chkGlobal.Click
        iAltGlobal = 1
    End Sub
    
    
    ''' <summary>
    ''' Validates the competence, then rebuilds the sheet grid from row 1 with one row per sheet the
    ''' enumeration returns. The hourglass cursor is restored on every exit after validation.
    ''' </summary>
    Private Sub cmdBuscaFolhas_Click() Handles cmdBuscaFolhas.Click
        Dim co_exibeGrade As Stack(Of Integer) = New Stack(Of Integer)
        Dim objParam As o77ParametroCalculo = New o77ParametroCalculo
        On Error GoTo ErrExibir
        
        Dim iResult As Short
        Dim iTpFol As Short
        
        ' An empty competence field stops here with message 130 before any other check runs.
        If Trim(Me.txeCompet.Text) = "" Then
            iResult = oErr.CR_Msg(130, 16, "Crítica")
            Me.txeCompet.SetFocus()
            Exit Sub
        End If
        
        'Verifica a validade das informações
        If Val(VB.Left(lsDtCompet, 4)) < 1900 Or Val(VB.Left(lsDtCompet, 4)) > 9999 Then
            iResult = oErr.CR_Msg(130, 16, "Crítica")
            Me.txeCompet.SetFocus()
            Exit Sub
        End If
        ' Compares the month characters of lsDtCompet as strings, which works only because both
        ' sides are two digits: "13" > "12" and "00" < "01" are both rejected. The year was
        ' already required to fall between 1900 and 9999.
        If (VB.Right(lsDtCompet, 2) < "01") Or (VB.Right(lsDtCompet, 2) > "12") Then
            iResult = oErr.CR_Msg(21, 16, "Crítica")
            Me.txeCompet.SetFocus()
            Exit Sub
        End If
        
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        
        IdInicio = 0
        
        Me.lstColab.Clear()
        Me.grCot.Clear()
        
        Call sMontaCabec()
        
        ' MontaSet prepares the enumeration with ValidFolha False. The loop at GoTo_Chamada reads
        ' .Retorno and advances with LeProximo.
        With objParam
            SetaConexao(.BD)
            .CodEmpresa = sCodEmp
            .DataCompetencia = llCompetencia
            .ValidFolha = False
            Call .MontaSet()
        End With
        
        Dim indRow As Short
        
        indRow = 1
        ' The stack and GoTo together act as a subroutine call: 1 is pushed, control jumps to
        ' GoTo_Chamada, and popping 1 there returns to RetornoGrade. An empty stack raises error
        ' 3.
        co_exibeGrade.Push(1)
        GoTo GoTo_Chamada


RetornoGrade:
        
        Me.grCot.Enabled = True
GoTo_Retorno:
        objParam = Nothing
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

ErrExibir: 
        ' On a resume result the next statement runs. Any other result jumps to GoTo_Retorno,
        ' which skips re-enabling grCot.
        iResult = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
        Select Case iResult
            Case CR77LibErro.CR_ErroResume
                Resume Next
        End Select
        Resume GoTo_Retorno
        
GoTo_Chamada:

        With objParam
            ' Writes one row per sheet: the code, its name, a blank column 2, the start and end
            ' validity dates, and the characteristic text. The characteristic text is derived
            ' using the sheet type from CR_fGetTipoFolha.
            Do While .Retorno = CR77LibErro.CR_Ok
                Me.grCot.Row = indRow
                
                Me.grCot.Col = 0
                Me.grCot.CellAlignment = 5
                Me.grCot.Text = VBLibrary.VB6Methods.Format6(.CodFolha, "0#\.0#", 0, 0)
                
                Me.grCot.Col = 1
                Me.grCot.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                Me.grCot.Text = CR77Lib.oModObj.CR_fGetNomeFolha(P_EmpTpFolha, .CodFolha)
                
                iTpFol = CR77Lib.oModObj.CR_fGetTipoFolha(P_EmpTpFolha, .CodFolha)
                
                Me.grCot.Col = 2
                Me.grCot.CellAlignment = 5
                Me.grCot.Text = ""
                
                Me.grCot.Col = 3
                Me.grCot.CellAlignment = 5
                Me.grCot.Text = VBLibrary.VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy", 0, 0)
                
                Me.grCot.Col = 4
                Me.grCot.CellAlignment = 5
                Me.grCot.Text = VBLibrary.VB6Methods.Format6(.DtFimVigencia, "dd/mm/yyyy", 0, 0)
                
                Me.grCot.Col = 5
                Me.grCot.CellAlignment = 5
                Me.grCot.Text = CR77Lib.CR_fCaracFolhaLit(.CaracFolha, iTpFol)
                
                indRow = indRow + 1
                
                ' Keeps one spare row after the last one written: with Rows at 5 and indRow
                ' reaching 5, Rows becomes 6.
                If indRow > Me.grCot.Rows - 1 Then
                    Me.grCot.Rows = indRow + 1
                End If
                
                .LeProximo()
            Loop
        End With
        
        If co_exibeGrade.Count = 0 Then Err.Raise(3)
        
        Select Case co_exibeGrade.Pop
            Case 1
                GoTo RetornoGrade
        End Select

    End Sub

    ''' <summary>
    ''' Deselects every entry in lstColab; list indexes run from 0 to ListCount - 1.
    ''' </summary>
    Private Sub cmdDesColTodos_Click() Handles cmdDesColTodos.Click
        Dim i As Short
        
        For i = 0 To Me.lstColab.ListCount - 1
            Me.lstColab.Selected(i) = False
        Next i
    End Sub

    ''' <summary>
    ''' Same deselect loop as above, applied to lstArea.
    ''' </summary>
    Private Sub cmdDesmArea_Click() Handles cmdDesmArea.Click
        Dim i As Short
        For i = 0 To Me.lstArea.ListCount - 1
            Me.lstArea.Selected(i) = False
        Next i
    End Sub
    
    ''' <summary>
    ''' Fills pCbFil with the distinct parFilConteudoParam values of the company's parameter
    ''' sequence 6, then selects the first entry. On error it shows message 260 and returns True.
    ''' </summary>
    Private Function fCarregaGrpFilgrrf(ByVal pCbFil As VBLibrary.VB6ComboBox) As Short
        Dim sSql As String = ""
        Dim rstParam As ADODB.Recordset
        
        On Error GoTo ErrGrCombo
        
        pCbFil.Clear()
        
       
            sSql = "SELECT DISTINCT parFilConteudoParam"
            sSql = sSql & " FROM PARAMETRO_FILIAL WHERE"
            sSql = sSql & " parFilCodEmpresa = '" & Replace(sCodEmp, "'", "''") & "'"
            sSql = sSql & " AND parFilNroSequencial = 6"
            
            
            rstParam = HSIS.BDConexao.Execute(sSql, , 0)
            Do While Not rstParam.EOF
                pCbFil.AddItem(rstParam.Fields("parFilConteudoParam").Value, -1)
                rstParam.MoveNext()
                
            Loop
            
            pCbFil.ListIndex = 0
            
        
        ' Success jumps over the handler, and the handler resumes at CleanUp, so both paths close
        ' the recordset.
        fCarregaGrpFilgrrf = False
        
        GoTo CleanUp

ErrGrCombo: 
        fCarregaGrpFilgrrf = True
        oErr.CR_Msg(260, 16, "Crítica")
        Resume CleanUp
        
CleanUp: 
        ' The recordset is closed only if it was opened; if Execute failed, rstParam is still
        ' Nothing.
        If Not rstParam Is Nothing Then rstParam.Close()
        rstParam = Nothing
        
        sSql = ""
        
    End Function
End Class
