' Prints a report of payroll movement batches for the session's competence, secondary payroll type
' and validity start date. Before printing, sImprime calls fVerifLote, which recounts and
' re-totals every matching batch from its MOVIMENTO rows and saves the results through oMovLot.
' The report selection then takes one typed batch, only batches whose stored and calculated
' figures differ, or all of them. The picklist PL1 fills the batch code box, opLote enables or
' clears it, and the toolbar starts printing or closes the form. Form_Load must run first, because
' it gives PL1 and oMovLot their connections and creates the report manager.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
#Region "Imports"
Imports VBLibrary
#End Region
Partial Friend Class f76MovLoteImprime
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Recreated in Form_Load and released in Form_Unload; sImprime sets its selection, formulas
    ''' and file name before calling Action.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    ''' <summary>
    ''' Carries each batch's header fields plus the recalculated count and total; Salva writes them
    ''' back and Retorno reports the outcome.
    ''' </summary>
    Private oMovLot As New oMovimLote
    ''' <summary>
    ''' Number of MOVIMENTO rows counted for the batch being checked, reset for each batch.
    ''' </summary>
    Private lQtdeCalc As Integer

    ' Variaveis usadas para fechara o lote
    Private SomaMatr As Double
    Private SomaRub As Double
    Private SomaRef As Double
    Private SomaVlr As Double
    ''' <summary>
    ''' Sum of only the partial sums whose ckFechLote box is checked, e.g. with boxes 1 and 3
    ''' checked, SomaRub 300 and SomaVlr 1500.5 give 1800.5.
    ''' </summary>
    Private SomaLote As Double


    ''' <summary>
    ''' Reads the cost-centre and batch edit masks, converts them, runs the batch check and, only if
    ''' it succeeds, sends the filtered report with four formulas.
    ''' </summary>
    Private Sub sImprime()
        On Error GoTo Erro_Impr
        Dim lInd1 As Short
        Dim sMascCC As String
        Dim sMascLot As String
        Dim sPadrCC As String
        Dim sFormCC As String
        Dim sPadrLot As String
        Dim sFormLot As String
        Dim lRet As Short
        Dim sCmd As String
        Dim sRestrS As String


        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' A result above zero counts as failure; the jump to Sai_Impr restores the cursor.
        If oModObj.CR_fGetMascEdicao(10, "global", sPadrCC, sFormCC) > 0 Then
            Call oErr.CR_Msg(36, 64, "Crítica")
            GoTo Sai_Impr
        End If

        If oModObj.CR_fGetMascEdicao(9, "global", sPadrLot, sFormLot) > 0 Then
            Call oErr.CR_Msg(33, 64, "Crítica")
            GoTo Sai_Impr
        End If

        ' Tratamento para o novo acesso a c?cu e lote. Essas mascaras nao podem
        ' ter nem ponto e nem traco
        For lInd1 = 1 To 30
            ' Each "@" becomes "X", backslashes are dropped, other characters are copied, and
            ' scanning stops at the first space or after 30 characters; "@@\.@@ " gives "XX.XX".
            ' Past the end Mid returns an empty string, which appends nothing.
            Select Case Mid(sFormCC, lInd1, 1)
                Case " " : Exit For
                Case "@" : sMascCC = sMascCC & "X"
                Case "\" '' Nao faz nada...
                Case Else : sMascCC = sMascCC & Mid(sFormCC, lInd1, 1)
            End Select
        Next

        For lInd1 = 1 To 30
            Select Case Mid(sFormLot, lInd1, 1)
                Case " " : Exit For
                Case "@" : sMascLot = sMascLot & "X"
                Case "\" '' Nao faz nada...
                Case Else : sMascLot = sMascLot & Mid(sFormLot, lInd1, 1)
            End Select
        Next

        ' True means a query, save or runtime error stopped the check; the cursor is reset here
        ' because Exit Sub skips Sai_Impr.
        If fVerifLote() = True Then Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault : Exit Sub

        '' Configurando a impressao
        '' Estes dados sao referente a tabela de totais, que so e mostrada
        '' nos relatorios de matricula por secao (topologia)

        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        ' The validity start date is passed to the report as Date(year, month, day).
        sCmd = "{MOVIMENTO.movCodEmpresa} = '" & HSIS.CodEmpresa & "' " & _
                "and {TIPOFOLHA.tflCodEmpresa} = '" & P_EmpTpFolha & "' " & _
                "and {MOVIM_LOTE.mvlDataCompetencia} =" & PC_lCompetencia & _
                " and {MOVIMENTO.movTipoFolhaSecund} = '" & PC_sTpFolha & "' " & _
                " and  {MOVIMENTO.movDtInicVigencial} = Date(" & Year(PC_dDtIniVig) & "," & Month(PC_dDtIniVig) & "," & VB.Day(PC_dDtIniVig) & ")"

        ' Option 1 limits the report to the typed batch code, with single quotes doubled; option 2
        ' keeps batches whose stored count or total differs from what fVerifLote just saved; any
        ' other option adds no batch filter.
        If opLote(1).Value = True Then
            sCmd = sCmd & " and {MOVIMENTO.movIdentProces} = '" & Replace(txCodLote.Text, "'", "''") & "'"
        ElseIf opLote(2).Value = True Then
            sCmd = sCmd & " and ({MOVIM_LOTE.mvlQtdeLancamento} <> {MOVIM_LOTE.mvlQtdeCalc} OR {MOVIM_LOTE.mvlTotalLote} <> {MOVIM_LOTE.mvlTotalCalc})"
        End If
        '' SELECAO DO RELATORIO
        '' Esta contecao so e usado quando se trabalha com restricao e serve para montar a selecao do relatorio.
        '' Caso nao exista restricao, a funcao retorna o trecho ou a empresa de acordo com o modo de acesso (9.2.x ou 9.3.x)
        sRestrS = CR_GetSqlRelRestricao(HSIS.CodEmpresa,
                                        "{MATRICULA_EXTERNA.mteNroFilial}",
                                        "{PESSOA_FUNC.pfuCodLotacao}",
                                        CType(oModObj.CR_TipoRestricao, crEnumTipoRestricao))

        sCmd = sCmd & sRestrS

        Report1.SelectionFormula = sCmd

        ' Formula slots 0 to 3 carry company name, the converted batch mask, the converted
        ' cost-centre mask and the competence, each as quoted text.
        Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)
        Report1.SetFormula("maskImpLot= '" & sMascLot & "'", 1)
        Report1.SetFormula("maskImpCCu= '" & sMascCC & "'", 2)
        Report1.SetFormula("DtCompetAux= '" & PC_lCompetencia & "'", 3)

        Report1.ReportFileName = CR_f76MontaNomeExterno("rrmvlt", False, 0)

        ' A False result shows the report manager's own error code and message.
        If Report1.Action(1) = False Then
            lRet = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, VB.Constants.vbOKOnly + VB.Constants.vbCritical, "Impressão", 0)
        End If

Sai_Impr:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Erro_Impr:
        ' Any runtime error is shown and control resumes at Sai_Impr so the cursor is restored.
        lRet = oErr.CR_ExibeErros(Err.Number, Err.Description, VB.Constants.vbOKOnly + VB.Constants.vbCritical, "Impressão", 0)
        Resume Sai_Impr
    End Sub

    ''' <summary>
    ''' Sets up the picklist to list code and name from MOVIM_LOTE with the same four filters
    ''' fVerifLote uses; the hourglass stays until PL1_Change or PL1_TrapError resets it.
    ''' </summary>
    Private Sub cmdPLst_Click() Handles cmdPlst.Click
        Dim linha As String

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Me.PL1.Tipo = 0
        Me.PL1.Titulo = "Lotes"
        Me.PL1.Campo1 = "mvlCodLote"
        Me.PL1.Campo2 = "mvlDenomLote"

        linha = "MOVIM_LOTE WHERE mvlCodEmpresa='" & HSIS.CodEmpresa & "'"

        linha = linha & " AND mvlDataCompetencia=" & PC_lCompetencia
        linha = linha & " AND mvlTipoFolhaSecund='" & PC_sTpFolha & "'"
        ' The date literal is formatted for the database class in use.
        linha = linha & " AND mvlDtInicVigencia = " & oLib.CR_FormatData(PC_dDtIniVig, HSIS.BDClasse)

        Me.PL1.Sql = linha

        PL1.Ativa()

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        ' Errors from unloading are ignored; sImprime traps its own.
        On Error Resume Next

        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
            Case "IMPRIME"
                sImprime()
        End Select 
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        CR_s76CenterForm(Me)

        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        ' A fresh instance is created here so the preview settings applied next belong to the
        ' object sImprime will use.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, "Entrada de Movimento - por Lotes")

        With Me.PL1
            ' Both PL1 and oMovLot need these connections before the picklist or the batch check
            ' can run.
            SetaConexao(.DBConexao)
            .DBClasse = CR77LibLogin.HSIS.BDClasse
        End With

        With Me.oMovLot
            SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
        End With
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Report1 = Nothing
    End Sub

    ''' <summary>
    ''' Returns False on success and True on any error or failed save. For each batch of the
    ''' session's filters it reads the MOVIMENTO rows whose movIdentProces equals the batch code,
    ''' sums them, and saves the count and the checked-box total back to the batch.
    ''' </summary>
    Private Function fVerifLote() As Short
        On Error GoTo Erro_Verif
        Dim sCmd As String
        Dim oRset1 As ADODB.Recordset

        Dim oRset4 As ADODB.Recordset

        ' Ver se o somatorio dos lancamentos confere com o indicado nos totais do lote
        ' Caso nao, emitir um aviso...

        sCmd = "SELECT * FROM MOVIM_LOTE WHERE mvlCodEmpresa='" & HSIS.CodEmpresa & "'"
        sCmd = sCmd & " AND mvlDataCompetencia=" & PC_lCompetencia
        sCmd = sCmd & " AND mvlTipoFolhaSecund='" & PC_sTpFolha & "'"
        sCmd = sCmd & " AND mvlDtInicVigencia = " & oLib.CR_FormatData(PC_dDtIniVig, HSIS.BDClasse)

        With HSIS.BDConexao
            oRset1 = .Execute(sCmd, , 0)
        End With

        While Not oRset1.EOF

            '' Somatorio do lote
            '' Verificando se ha rubricas no lote com Cod Ref Ext iguais. Nesse caso, os valores
            '' serao somados.

            sCmd = "SELECT * FROM MOVIMENTO WHERE movCodEmpresa='" & HSIS.CodEmpresa & "'"
            sCmd = sCmd & " AND movDataCompetencia=" & PC_lCompetencia
            sCmd = sCmd & " AND movTipoFolhaSecund='" & PC_sTpFolha & "'"
            sCmd = sCmd & " AND movDtInicVigencial = " & oLib.CR_FormatData(PC_dDtIniVig, HSIS.BDClasse)
            ' Appending an empty string turns a Null code into text before its quotes are doubled.
            sCmd = sCmd & " AND movIdentProces='" & Replace(oRset1.Fields("mvlCodLote").Value & "", "'", "''") & "'"

            With HSIS.BDConexao
                oRset4 = .Execute(sCmd, , 0)
            End With

            lQtdeCalc = 0

            ' Reset per batch so counts and sums do not carry over from the previous batch.
            SomaMatr = 0 : SomaRub = 0 : SomaRef = 0 : SomaVlr = 0 : SomaLote = 0

            Do While Not oRset4.EOF
                '' Somando Registros
                lQtdeCalc = lQtdeCalc + 1
                ' Registration numbers and rubric codes are summed as plain control totals, e.g.
                ' registrations 1001 and 1002 give 2003.
                SomaMatr = SomaMatr + oRset4.Fields("movNroMatrExterno").Value
                SomaRub = SomaRub + oRset4.Fields("movCodRubrica").Value

                '' Somando Totais
                SomaRef = SomaRef + CDbl(oLib.CR_fFormataValor(oRset4.Fields("movReferencia").Value))

                SomaVlr = SomaVlr + CDbl(oLib.CR_fFormataValor(oRset4.Fields("movValor").Value))

                oRset4.MoveNext()
            Loop
            oRset4.Close()

            ' Boxes 0 to 3 choose registration, rubric, reference and value sums respectively.
            If ckFechLote.Item(0).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then SomaLote = SomaLote + SomaMatr
            If ckFechLote.Item(1).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then SomaLote = SomaLote + SomaRub
            If ckFechLote.Item(2).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then SomaLote = SomaLote + SomaRef
            If ckFechLote.Item(3).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then SomaLote = SomaLote + SomaVlr

            With oMovLot
                .CodEmpresa = oRset1.Fields("mvlCodEmpresa").Value
                .TipoFolha = oRset1.Fields("mvlTipoFolha").Value
                .TipoFolhaSecund = oRset1.Fields("mvlTipoFolhaSecund").Value
                .DataCompetencia = oRset1.Fields("mvlDataCompetencia").Value
                .DtInicVigencia = oRset1.Fields("mvlDtInicVigencia").Value
                .DtFimVigencia = oRset1.Fields("mvlDtFimVigencia").Value
                .CodLote = oRset1.Fields("mvlCodLote").Value
                .DenomLote = oRset1.Fields("mvlDenomLote").Value
                .QtdeLancamento = CInt(oLib.CR_fFormataValor(oRset1.Fields("mvlQtdeLancamento").Value))
                .TotalLote = CDbl(oLib.CR_fFormataValor(oRset1.Fields("mvlTotalLote").Value))

                .QtdeCalc = lQtdeCalc
                .TotalCalc = SomaLote

                ' Retorno 45 and 15 show their own messages; any other Retorno above 1 aborts
                ' silently; 0 or 1 lets the loop continue.
                Call .Salva(0)

                If .Retorno = 45 Then
                    Call oErr.CR_Msg(45, 16, "Gravação de Lote")
                    GoTo Erro_Verif
                ElseIf .Retorno = 15 Then
                    Call oErr.CR_Msg(15, 16, "Gravação de Lote")
                    GoTo Erro_Verif
                ElseIf .Retorno > 1 Then
                    GoTo Erro_Verif
                End If

            End With

            oRset1.MoveNext()

        End While

        fVerifLote = False

Sai_Verif:
        ' Reached on both success and error paths, so both recordsets are always released.
        CR77Lib.CR_ReleaseObject(oRset4)
        CR77Lib.CR_ReleaseObject(oRset1)
        oRset1 = Nothing
        oRset4 = Nothing
        Exit Function

Erro_Verif:
        fVerifLote = True
        Resume Sai_Verif
    End Function

    ''' <summary>
    ''' Only option 1 allows choosing a batch; any other option clears the code so a stale value
    ''' cannot reach the report filter.
    ''' </summary>
    Private Sub opLote_Click(ByRef Index As Short)
        If opLote(1).Value = True Then
            cmdPlst.Enabled = True
        Else
            cmdPlst.Enabled = False
            txCodLote.Text = ""
        End If
    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        ' Status True means a row was picked, and Retorno1 holds its batch code.
        If Status = True Then
            ' Grid foi alterado
            txCodLote.Text = Me.PL1.Retorno1
        End If
            
        ' Resets the hourglass set by cmdPLst_Click whether or not a row was picked.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub


    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        ' Picklist errors are shown through the common handler and the cursor is restored.
        Call oErr.CR_TrataErros(CodErro, Descricao, VB.Constants.vbOKOnly + VB.Constants.vbCritical, "Picklist")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

End Class
