' Records notices in the EML_AVISO table and holds the module-wide settings they depend on.
' CR_s77EnviaEmailFNativo and CR_s77EnviaEmail both call sCR_s77EnviaEmail, and differ only in the
' pFNativo flag they pass. That routine collects person codes, either the single code given or,
' for notice 4, the codes a query over the current company returns. It hands each code to
' CR_77EmailEnviado, which leaves one row per notice and person. DiasPrazoFerias must be set
' before a notice-4 call without a person, because the query branch is skipped while it is zero.
Imports VBLibrary.VB6Methods

Module CR77Email

#Region "Variaveis"
    ''' <summary>
    ''' These arrays are declared without bounds, so each is Nothing until a caller ReDims it; the
    ''' next two hold TD_CtlEmailAvaliacao rows instead.
    ''' </summary>
    Public vEmailExameAusente() As TD_CtlEmailSaude
    Public vEmailVencido15() As TD_CtlEmailSaude
    Public vEmailaVencer45() As TD_CtlEmailSaude
    Public vEmailAvaliacaoLiberacao() As TD_CtlEmailAvaliacao
    Public vEmailAvaliacaoAviso() As TD_CtlEmailAvaliacao
    Private mevpCodEmpresa As String = ""
    Private mevpCodEvento As String = ""
    Private mevpCodCurso As String = ""
    Private mevpsConvite As String = ""
    Dim mEmailAudiencias As String = ""
    Private mDiasPrazoAud As Short
    Dim mDiasPrazoVenctoContrato As String = ""
    Private mDiasPrazoFerias As Short
    ''' <summary>
    ''' No type is given, so these three fields are Object and their properties accept any value,
    ''' date or not.
    ''' </summary>
    Private mevpDataAdmissao
    Private mevpDataTermino
    Private mevpDataTerminoProrrog
#End Region

    Public Property CodEmpresa() As String
        Get
            Return mevpCodEmpresa
        End Get
        Set(ByVal Value As String)
            mevpCodEmpresa = Value
        End Set
    End Property

    Public Property DataAdmissao()
        Get
            Return mevpDataAdmissao
        End Get
        Set(ByVal Value)
            mevpDataAdmissao = Value
        End Set
    End Property

    Public Property DataTermino()
        Get
            Return mevpDataTermino
        End Get
        Set(ByVal Value)
            mevpDataTermino = Value
        End Set
    End Property

    Public Property DataTerminoProrrog()
        Get
            Return mevpDataTerminoProrrog
        End Get
        Set(ByVal Value)
            mevpDataTerminoProrrog = Value
        End Set
    End Property

    ''' <summary>
    ''' The String value is converted to the Short field on set and back to text on get: "45" stores
    ''' 45, a non-numeric text throws InvalidCastException, and a value above 32767 throws
    ''' OverflowException.
    ''' </summary>
    Public Property DiasPrazoAud() As String
        Get
            Return mDiasPrazoAud
        End Get
        Set(ByVal Value As String)
            mDiasPrazoAud = Value
        End Set
    End Property

    ''' <summary>
    ''' Converts the same way as DiasPrazoAud; zero or a negative value turns off the company-wide
    ''' notice-4 search in sCR_s77EnviaEmail.
    ''' </summary>
    Public Property DiasPrazoFerias() As String
        Get
            Return mDiasPrazoFerias
        End Get
        Set(ByVal Value As String)
            mDiasPrazoFerias = Value
        End Set
    End Property

    Public Property DiasPrazoVenctoContrato() As String
        Get
            Return mDiasPrazoVenctoContrato
        End Get
        Set(ByVal Value As String)
            mDiasPrazoVenctoContrato = Value
        End Set
    End Property

    Public Property CodCurso() As String
        Get
            Return mevpCodCurso
        End Get
        Set(ByVal Value As String)
            mevpCodCurso = Value
        End Set
    End Property


    Public Property EmailAudiencias() As String
        Get
            Return mEmailAudiencias
        End Get
        Set(ByVal Value As String)
            mEmailAudiencias = Value
        End Set
    End Property

    Public Property CodEvento() As String
        Get
            Return mevpCodEvento
        End Get
        Set(ByVal Value As String)
            mevpCodEvento = Value
        End Set
    End Property

    Public Property sConvite() As String
        Get
            Return mevpsConvite
        End Get
        Set(ByVal Value As String)
            mevpsConvite = Value
        End Set
    End Property

    ''' <summary>
    ''' Keeps one EML_AVISO row per notice and person. With pUsaDataConsulta True, a pair whose only
    ''' row is dated yesterday matches nothing, so the old row is deleted and a row dated today is
    ''' inserted; a row already dated today is updated again.
    ''' </summary>
    Private Sub CR_77EmailEnviado(ByVal pCodAviso As Integer, ByVal pCodPessoa As Integer, ByVal pUsaDataConsulta As Boolean)
        On Error GoTo hErro

        Dim rs As ADODB.Recordset
        Dim sSQL As String

        sSQL = "SELECT * FROM EML_AVISO"
        sSQL = sSQL & " WHERE "
        sSQL = sSQL & "emlCodAviso = " & pCodAviso & " AND emlCodPessoa = " & pCodPessoa
        If pUsaDataConsulta Then
            sSQL = sSQL & " AND emlDataEnvio = " & CR77Lib.oLib.CR_fFormatData(Today, HSIS.BDClasse)
        End If
        rs = HSIS.BDConexao.Execute(sSQL, , 0)
        If Not rs.EOF Then
            sSQL = "UPDATE EML_AVISO SET "
            sSQL = sSQL & "emlDataEnvio = " & CR77Lib.oLib.CR_fFormatData(Today, HSIS.BDClasse)
            sSQL = sSQL & " WHERE "
            sSQL = sSQL & "emlCodAviso = " & pCodAviso & " AND emlCodPessoa = " & pCodPessoa
        Else
            ' Deleting first means the pair never ends up with two rows, whatever dates the older
            ' rows carried.
            sSQL = "DELETE FROM EML_AVISO"
            sSQL = sSQL & " WHERE "
            sSQL = sSQL & "emlCodAviso = " & pCodAviso & " AND emlCodPessoa = " & pCodPessoa
            HSIS.BDConexao.Execute(sSQL)

            sSQL = "INSERT INTO EML_AVISO "
            sSQL = sSQL & "("
            sSQL = sSQL & "emlCodPessoa"
            sSQL = sSQL & ", emlCodAviso"
            sSQL = sSQL & ", emlDataEnvio"
            sSQL = sSQL & ") "
            sSQL = sSQL & " VALUES "
            sSQL = sSQL & "("
            sSQL = sSQL & pCodPessoa
            sSQL = sSQL & ", " & pCodAviso
            sSQL = sSQL & ", " & CR77Lib.oLib.CR_fFormatData(Today, HSIS.BDClasse)
            sSQL = sSQL & ")"
        End If
        HSIS.BDConexao.Execute(sSQL)

' Reached on success and, through Resume L0, after an error; rs is still Nothing when the SELECT
' itself failed, hence the check.
L0:
        If Not (rs Is Nothing) Then
            rs.Close()
        End If
        rs = Nothing
        Exit Sub

hErro:
        ' The error is only shown in a message box and then cleared, so the caller is not told and
        ' the loop in sCR_s77EnviaEmail goes on with the next person.
        MsgBox6(Err.Description, vbCritical, "CR_77EmailEnviado - Linha: " & Erl())
        Resume L0
    End Sub

    Public Sub CR_s77EnviaEmailFNativo(ByRef pForm As Object, ByVal pCodPessoa As Integer, ByVal pCodPessoaAux As Integer, ByVal pTipo As Short, Optional ByRef pEnvioAuto As Boolean = False, Optional ByRef pCustomID As String = "", Optional ByRef pMsgAux As String = "")
        sCR_s77EnviaEmail(True, pForm, pCodPessoa, pCodPessoaAux, pTipo, pEnvioAuto, pCustomID, pMsgAux)
    End Sub


    Public Sub CR_s77EnviaEmail(ByRef pForm As Object, ByVal pCodPessoa As Integer, ByVal pCodPessoaAux As Integer, ByVal pTipo As Short, Optional ByRef pEnvioAuto As Boolean = False, Optional ByRef pCustomID As String = "", Optional ByRef pMsgAux As String = "")
        sCR_s77EnviaEmail(False, pForm, pCodPessoa, pCodPessoaAux, pTipo, pEnvioAuto, pCustomID, pMsgAux)
    End Sub

    ''' <summary>
    ''' Queues notice pTipo in EML_AVISO for its people (one row per notice and person, dated today).
    ''' pCodPessoa (or pCodPessoaAux) names one person; with neither, notice 4 (vacations due) goes to
    ''' every person of the company whose concession period ends within DiasPrazoFerias days, of the
    ''' person types and situations of the module options. pFNativo, pForm, pEnvioAuto, pCustomID and
    ''' pMsgAux concern the sending itself, which the mail service does from the queue.
    ''' </summary>
    Private Sub sCR_s77EnviaEmail(ByVal pFNativo As Boolean, ByRef pForm As Object, ByVal pCodPessoa As Integer, ByVal pCodPessoaAux As Integer, ByVal pTipo As Short, ByRef pEnvioAuto As Boolean, ByRef pCustomID As String, ByRef pMsgAux As String)
        ' Stays empty, and nothing is written, when no person code is given and the notice-4
        ' search does not apply.
        Dim lPessoas As New System.Collections.Generic.List(Of Integer)

        ' pCodPessoa takes precedence over pCodPessoaAux, and any nonzero code skips the company
        ' search whatever pTipo is.
        If pCodPessoa <> 0 Then
            lPessoas.Add(pCodPessoa)
        ElseIf pCodPessoaAux <> 0 Then
            lPessoas.Add(pCodPessoaAux)
        ElseIf pTipo = 4 AndAlso mDiasPrazoFerias > 0 Then
            ' Option lists become comma-wrapped, upper-case and free of spaces so InStr matches
            ' whole items: "m, h" becomes ",M,H,", which contains ",M," but not ",MH,". An empty
            ' option gives ",,", which means no filter.
            Dim sTipos As String = "," & UCase(Replace(F_REM.F_Opcoes.TpPessoaMensFerias & "", " ", "")) & ","
            Dim sSits As String = "," & UCase(Replace(F_REM.F_Opcoes.TpSituacaoMensFerias & "", " ", "")) & ","
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = HSIS.BDConexao
            ' Only rows with mteCandidato 0 or Null and a positive hfaDiasSaldo qualify. A person
            ' with several MATRICULA_EXTERNA rows can come back more than once, and the later
            ' CR_77EmailEnviado call then only updates today's row.
            cmd.CommandText = "SELECT DISTINCT A.hfaCodPessoa, P.pesTipoPessoa, M.mteUltSituacao" & _
                " FROM HIST_FERIAS_AQS A INNER JOIN MATRICULA_EXTERNA M ON M.mteCodPessoa = A.hfaCodPessoa" & _
                " INNER JOIN PESSOA_PESS P ON P.pesCodPessoa = A.hfaCodPessoa" & _
                " WHERE M.mteCodEmpresa = ? AND (M.mteCandidato = 0 OR M.mteCandidato IS NULL) AND A.hfaDiasSaldo > 0" & _
                " AND A.hfaFimPerAquisitivo BETWEEN ? AND ?"
            ' The company filter reads HSIS.CodEmpresa, not this module's CodEmpresa property.
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 0, HSIS.CodEmpresa))
            ' The window is moved back twelve months: with DiasPrazoFerias 30 on 10 March,
            ' hfaFimPerAquisitivo must fall between 10 March and 9 April of the previous year.
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 0, Today.AddMonths(-12)))
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 0, Today.AddDays(mDiasPrazoFerias).AddMonths(-12)))
            Dim rs As ADODB.Recordset = cmd.Execute()
            Do While Not rs.EOF
                ' A Null type or situation concatenates to "" and becomes ",,". That value is
                ' absent from any non-empty option list, so such rows pass only when that list is
                ' empty.
                Dim sTp As String = "," & UCase(Trim("" & rs.Fields("pesTipoPessoa").Value)) & ","
                Dim sSit As String = "," & UCase(Trim("" & rs.Fields("mteUltSituacao").Value)) & ","
                If (sTipos = ",," OrElse InStr(sTipos, sTp) > 0) AndAlso (sSits = ",," OrElse InStr(sSits, sSit) > 0) Then
                    lPessoas.Add(CInt(rs.Fields("hfaCodPessoa").Value))
                End If
                rs.MoveNext()
            Loop
            ' This routine sets no On Error handler, so a failing query raises to the caller
            ' before any row is written.
            rs.Close()
        End If

        For Each lCod As Integer In lPessoas
            CR_77EmailEnviado(pTipo, lCod, True)
        Next
    End Sub

End Module
