' Query helpers for vacation and premium-leave scheduling. Each function builds an SQL string by
' concatenation and runs it on the shared HSIS.BDConexao connection. It reads the ADODB recordset
' that comes back and closes it in a common ExitHere block. The existence checks take the person
' from PP.lCodPess, while the others receive a person code or resolve one from a registration
' number. Errors become a neutral return value (False, 0 or -1) rather than being raised. Boolean
' answers travel through Short, so True arrives as -1.
Option Strict Off
Option Explicit On

Imports VBLibrary
Imports ADODB
Partial Module F_REM

    ''' <summary>
    ''' Returns True (-1) when HIST_LIC_PREMIO_GOZO holds a row for the current person with this
    ''' usufruct start date and enjoyment period number; no row or any error gives False (0).
    ''' </summary>
    Public Function F_fExisteGozoLicPremio(ByVal pPeriodo As Short, ByRef pInicio As Object) As Short
        Dim lSql As String
        Dim rsSel As ADODB.Recordset
        lSql = ""
        On Error GoTo MsgErro
        lSql = "SELECT hlgCodPessoa FROM HIST_LIC_PREMIO_GOZO  "
        lSql = lSql & " WHERE hlgCodPessoa=" & PP.lCodPess
        lSql = lSql & " AND hlgInicUsofruicao = " & oLib.CR_FormatData(pInicio, HSIS.BDClasse)
        lSql = lSql & " AND hlgNroPeriodoGozo=" & CStr(pPeriodo)
        rsSel = HSIS.BDConexao.Execute(lSql)
        If rsSel.EOF = True Then
            F_fExisteGozoLicPremio = False
        Else
            F_fExisteGozoLicPremio = True
        End If
ExitHere:
        ' rsSel is still Nothing if Execute failed, hence the check; the error path resumes here
        ' too, so the recordset is closed on both paths.
        If Not (rsSel Is Nothing) Then
            rsSel.Close()
        End If
        rsSel = Nothing
        Exit Function
MsgErro:
        F_fExisteGozoLicPremio = False
        Resume ExitHere
    End Function

    ''' <summary>
    ''' Same check as F_fExisteGozoLicPremio, but against the vacation history table
    ''' HIST_FERIAS_GOZO.
    ''' </summary>
    Public Function F_fExisteGozoFerias(ByVal pPeriodo As Short, ByRef pInicio As Object) As Short
        Dim lSql As String
        Dim rsSel As ADODB.Recordset
        lSql = ""
        On Error GoTo MsgErro
        lSql = "SELECT hfgCodPessoa FROM HIST_FERIAS_GOZO  "
        lSql = lSql & " WHERE hfgCodPessoa=" & PP.lCodPess
        lSql = lSql & " AND hfgInicUsofruicao = " & oLib.CR_FormatData(pInicio, HSIS.BDClasse)
        lSql = lSql & " AND hfgNroPeriodoGozo=" & CStr(pPeriodo)
        rsSel = HSIS.BDConexao.Execute(lSql)
        If rsSel.EOF = True Then
            F_fExisteGozoFerias = False
        Else
            F_fExisteGozoFerias = True
        End If
ExitHere:
        If Not (rsSel Is Nothing) Then
            rsSel.Close()
        End If
        rsSel = Nothing
        Exit Function
MsgErro:
        F_fExisteGozoFerias = False
        Resume ExitHere
    End Function

    ''' <summary>
    ''' Returns the highest enjoyment period number recorded for the person and acquisition-period
    ''' start; the DESC ordering puts it on the first row, which is the only one read. It returns 0
    ''' when there are no rows or on error.
    ''' </summary>
    Public Function F_fBuscaPerGozoFerias(ByVal pCodPessoa As Integer, ByVal pPerAqs As Object) As Short
        Dim lSql As String
        Dim rsSel As ADODB.Recordset
        lSql = ""
        On Error GoTo MsgErro
        lSql = "SELECT hfgNroPeriodoGozo FROM HIST_FERIAS_GOZO  "
        lSql = lSql & " WHERE hfgCodPessoa=" & CStr(pCodPessoa)
        lSql = lSql & " AND hfgInicPerAquisitivo = " & oLib.CR_FormatData(pPerAqs, HSIS.BDClasse)
        lSql = lSql & " ORDER BY hfgNroPeriodoGozo DESC"
        rsSel = HSIS.BDConexao.Execute(lSql)
        If rsSel.EOF = True Then
            F_fBuscaPerGozoFerias = 0
        Else
            ' Prefixing "0" makes a string such as "02", or "0" when the field is Null, which the
            ' implicit conversion then turns into a Short (2 or 0).
            F_fBuscaPerGozoFerias = 0 & rsSel.Fields("hfgNroPeriodoGozo").Value
        End If
ExitHere:
        If Not (rsSel Is Nothing) Then
            rsSel.Close()
        End If
        rsSel = Nothing
        Exit Function
MsgErro:
        F_fBuscaPerGozoFerias = 0
        Resume ExitHere
    End Function

    ''' <summary>
    ''' Fills pNrPer1 and pNrPer2 with the days taken in enjoyment periods 1 and 2 and returns their
    ''' sum; for example, 15 and 10 days return 25. PROGRAMACAO_FERIAS is read only when the history
    ''' has no rows at all for that acquisition period. Other period numbers are ignored, and a
    ''' repeated number overwrites the earlier value.
    ''' </summary>
    Public Function F_fBuscaPerGozoFeriasAnteriores(ByVal pCodPessoa As Integer, ByVal pPerAqs As Object, ByRef pNrPer1 As Short, ByRef pNrPer2 As Short) As Short
        Dim lSql As String
        Dim rsSel As ADODB.Recordset
        lSql = ""
        On Error GoTo MsgErro
        ' An empty result therefore leaves both outputs at 0. An error midway keeps any output
        ' already assigned while the return value becomes 0.
        pNrPer1 = 0
        pNrPer2 = 0
        F_fBuscaPerGozoFeriasAnteriores = 0
        lSql = "SELECT * FROM HIST_FERIAS_GOZO  "
        lSql = lSql & " WHERE hfgCodPessoa=" & CStr(pCodPessoa)
        lSql = lSql & " AND hfgInicPerAquisitivo = " & oLib.CR_FormatData(pPerAqs, HSIS.BDClasse)
        lSql = lSql & " ORDER BY hfgNroPeriodoGozo ASC"
        rsSel = HSIS.BDConexao.Execute(lSql)
        If rsSel.EOF = False Then
            Do Until rsSel.EOF = True
                If rsSel.Fields("hfgNroPeriodoGozo").Value = 1 Then
                    pNrPer1 = 0 & rsSel.Fields("hfgDiasGozados").Value
                ElseIf rsSel.Fields("hfgNroPeriodoGozo").Value = 2 Then
                    pNrPer2 = 0 & rsSel.Fields("hfgDiasGozados").Value
                End If
                rsSel.MoveNext()
            Loop
        Else
            lSql = "SELECT * FROM PROGRAMACAO_FERIAS  "
            lSql = lSql & " WHERE prfCodPessoa=" & pCodPessoa
            lSql = lSql & " AND prfInicPerAquisitivo = " & oLib.CR_FormatData(pPerAqs, HSIS.BDClasse)
            lSql = lSql & " ORDER BY prfNroPeriodoGozo ASC"
            ' The history recordset is closed before the variable is reused, so ExitHere only has
            ' to close the fallback one.
            rsSel.Close()
            rsSel = Nothing
            rsSel = HSIS.BDConexao.Execute(lSql)
            If rsSel.EOF = False Then
                Do Until rsSel.EOF = True
                    If rsSel.Fields("prfNroPeriodoGozo").Value = 1 Then
                        pNrPer1 = 0 & rsSel.Fields("prfDiasGozados").Value
                    ElseIf rsSel.Fields("prfNroPeriodoGozo").Value = 2 Then
                        pNrPer2 = 0 & rsSel.Fields("prfDiasGozados").Value
                    End If
                    rsSel.MoveNext()
                Loop
            End If
        End If
        F_fBuscaPerGozoFeriasAnteriores = pNrPer1 + pNrPer2
ExitHere:
        If Not (rsSel Is Nothing) Then
            rsSel.Close()
        End If
        rsSel = Nothing
        Exit Function
MsgErro:
        F_fBuscaPerGozoFeriasAnteriores = 0
        Resume ExitHere
    End Function

    ''' <summary>
    ''' Reads the start and limit ages for a benefit and beneficiary type within company P_EmpBenef.
    ''' It returns 0 whether or not a row is found; only an error returns -1, with both ages zeroed.
    ''' Single quotes in the text keys are doubled.
    ''' </summary>
    Public Function F_fGetIdadesLimite(ByVal pCodBen As String, ByVal pTpBenef As String, ByRef IdIni As Short, ByRef IdFim As Short) As Short
        Dim rsSel As ADODB.Recordset
        Dim upd As String = ""
        On Error GoTo ErroSelect
        upd = "SELECT btdIdadeInicio, btdIdadeLimite " & _
              " FROM BENEFICIO_TIPODEPEND WHERE"
        upd = upd & " btdCodEmpresa='" & Replace(P_EmpBenef, "'", "''") & "'"
        upd = upd & " AND btdCodBeneficio='" & Replace(pCodBen, "'", "''") & "'"
        upd = upd & " AND btdTipoBeneficiario='" & Replace(pTpBenef, "'", "''") & "'"
        rsSel = HSIS.BDConexao.Execute(upd)
        If rsSel.EOF() = True Then
            IdIni = 0
            IdFim = 0
            F_fGetIdadesLimite = 0
        Else
            ' A Null start age becomes 0. The limit age is assigned directly, so a Null there
            ' raises an error and goes to ErroSelect.
            IdIni = IIf(IsDBNull(rsSel.Fields("btdIdadeInicio").Value) = True, 0, rsSel.Fields("btdIdadeInicio").Value)
            IdFim = rsSel.Fields("btdIdadeLimite").Value
            F_fGetIdadesLimite = 0
        End If
ExitHere:
        If Not rsSel Is Nothing Then rsSel.Close()
        rsSel = Nothing
        Exit Function

ErroSelect:
        F_fGetIdadesLimite = -1
        IdIni = 0
        IdFim = 0
        Resume ExitHere
    End Function

    ''' <summary>
    ''' Resolves the person from the registration number, then checks for a vacation schedule or a
    ''' termination selection in that competence and returns True (-1) if a row exists. The
    ''' hourglass cursor is restored on every exit path.
    ''' </summary>
    Public Function F_fPessoaNaProgramacao(ByRef pMatr As Object, ByRef pTpFol As Short, ByRef pCompet As Integer, ByRef pFilial As Short, ByRef pAgrMat As String) As Short
        Dim lSql As String
        Dim rsSel As ADODB.Recordset
        Dim lPes As Integer
        lSql = ""
        On Error GoTo MsgErro
        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        ' The branch is passed as 0 when P_InsNumMatr is 1; otherwise pFilial is used.
        lPes = oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, (IIf(P_InsNumMatr <> 1, pFilial, 0)), pAgrMat, 0, pMatr, 1, 2)
        ' -1 means no person was resolved, so the function leaves before any recordset is opened.
        If lPes = -1 Then
            F_fPessoaNaProgramacao = 0
            VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbDefault
            Exit Function
        End If
        ' Any pTpFol other than 2 is checked against SELECAO_RESCISAO.
        If pTpFol = 2 Then
            lSql = "SELECT prfCodPessoa FROM PROGRAMACAO_FERIAS WHERE "
            lSql = lSql & " prfCodPessoa=" & lPes
            lSql = lSql & " AND prfCompetFerias=" & CStr(pCompet)
            rsSel = HSIS.BDConexao.Execute(lSql)
            If rsSel.EOF = True Then
                F_fPessoaNaProgramacao = 0
            Else
                F_fPessoaNaProgramacao = True
            End If
        Else
            lSql = "SELECT rscCodPessoa FROM SELECAO_RESCISAO WHERE "
            lSql = lSql & " rscCodPessoa=" & lPes
            lSql = lSql & " AND rscCompetRescisao=" & CStr(pCompet)
            rsSel = HSIS.BDConexao.Execute(lSql)
            If rsSel.EOF = True Then
                F_fPessoaNaProgramacao = 0
            Else
                F_fPessoaNaProgramacao = True
            End If
        End If
ExitHere:
        If Not (rsSel Is Nothing) Then
            rsSel.Close()
        End If
        rsSel = Nothing
        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Function
MsgErro:
        F_fPessoaNaProgramacao = 0
        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Resume ExitHere
    End Function

    ''' <summary>
    ''' Returns True (-1) when pCodRub appears in vRubHora, and the default 0 otherwise. Indices are
    ''' scanned from 0 up to UBound6 minus one. Resume Next keeps any error from being raised to the
    ''' caller.
    ''' </summary>
    Public Function F_fRubRefHora(ByVal pCodRub As Short) As Short
        On Error Resume Next
        Dim lInd As Short
        For lInd = 0 To VB6ArrayMethods.UBound6(vRubHora, 1) - 1
            If vRubHora(lInd) = pCodRub Then
                F_fRubRefHora = True
                Exit For
            End If
        Next
    End Function

End Module
