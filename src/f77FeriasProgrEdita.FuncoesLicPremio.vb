' Supports a form that edits scheduling rows in PROGRAMACAO_LIC_PREMIO. Its helpers read the
' absence history to find a type '05' absence inside a period and work out which acquisition start
' a competence belongs to. They also map status codes to labels and save a copy of a scheduling
' record to history. The field oHistLP is shared: fEnquadraPeriodoLP sets its person code before
' asking it for the current acquisition start, and sSalvaHistorico overwrites its fields before
' saving. Both branch on lfModoEdicao, where 1 means insert.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Partial Friend Class f77FeriasProgrEdita
	Inherits VBLibrary.VB6Form

    Private oParFer As New oParamFerias
    Private oProgFer As New o76FeriasProgramacao

    Private oEmlCtrAvs As New o77EmlControleAviso
    Private oProgLP As New o77LicPremioProgramacao
    Private oHistLP As New oHistLicPremioGozo

    'Exigido pelo Windows Form Designer

    Private Function fRetornaAfastNaoRemuneradoLP(ByVal pCodPessoa As Integer,
                                            ByVal pIniPeriodo As String,
                                            ByVal pFimPeriodo As String) As TD_AFA_LP
        ' Any runtime error goes to L1, which reports it under the label "sCarregaGrid" and leaves
        ' through L0. An error before the result is assigned returns the function's default value.
        On Error GoTo L1

        Dim strSQL As String = ""
        Dim rs As ADODB.Recordset
        Dim oAfastamento As TD_AFA_LP

        ' Empty dates and 0 days are the result whenever no matching absence has a usable return
        ' date.
        oAfastamento.DataAfastamento = ""
        oAfastamento.DataRetorno = ""
        oAfastamento.DiasAfastados = 0

        strSQL = "SELECT * "
        strSQL = strSQL & " FROM HIST_AFASTAMENTO "
        strSQL = strSQL & " WHERE hafCodPessoa = " & pCodPessoa
        strSQL = strSQL & " AND hafDataInicioAfast >= " & oLib.CR_fFormatData(pIniPeriodo, HSIS.BDClasse)
        strSQL = strSQL & " AND hafDataInicioAfast <= " & oLib.CR_fFormatData(pFimPeriodo, HSIS.BDClasse)
        strSQL = strSQL & " AND hafTipoAfastamento = '05' "
        ' Newest start comes first, so only the most recent type '05' absence beginning inside the
        ' period is examined. Older ones in the same period are ignored.
        strSQL = strSQL & " ORDER BY hafDataInicioAfast DESC"

        rs = HSIS.BDConexao.Execute(strSQL, , 0)

        If Not rs.EOF Then

            ' A row whose return is null or not a date is treated as if no absence were found.
            If Not IsDBNull(rs.Fields("hafDataRetorno").Value) Then

                If IsDate6(rs.Fields("hafDataRetorno").Value) Then
                    oAfastamento.DataAfastamento = "" & rs.Fields("hafDataInicioAfast").Value
                    oAfastamento.DataRetorno = "" & rs.Fields("hafDataRetorno").Value

                    ' DateDiff counts day boundaries, so a start on the 10th and a return on the
                    ' 25th of the same month gives 15.
                    oAfastamento.DiasAfastados = DateDiff6("d",
                                                CDate6(rs.Fields("hafDataInicioAfast").Value),
                                                CDate6(rs.Fields("hafDataRetorno").Value))
                End If
            End If
        End If

        fRetornaAfastNaoRemuneradoLP = oAfastamento
L0:
        Exit Function

L1:

        Call oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "sCarregaGrid")
        Resume L0
        Resume
    End Function
    Private Function fEnquadraPeriodoLP(ByVal pCodPessoa As Integer,
                                 ByVal pCompetLP As Integer) As String
        On Error GoTo L1

        Dim strSQL As String = "SELECT plpInicPerAquisitivo, plpFimPerAquisitivo, "
        Dim rs As ADODB.Recordset
        Dim strDiasTrabalhador As String = ""

        Dim InicioPeriodoAquisitivo As String = ""
        Dim iCont As Short
        Dim iPos As Short

        oHistLP.CodPessoa = pCodPessoa
        ' fBuscaInicioPerAqsLP runs on the shared oHistLP, so CodPessoa must be set first. Its
        ' result is the current acquisition start, which the rest of the function compares against
        ' and may replace.
        InicioPeriodoAquisitivo = "" & oHistLP.fBuscaInicioPerAqsLP

        strSQL = strSQL & " plpInicUsofruicao, plpCompetPagamento "
        strSQL = strSQL & " FROM PROGRAMACAO_LIC_PREMIO "
        strSQL = strSQL & " WHERE plpCodPessoa = " & pCodPessoa
        strSQL = strSQL & " AND plpCompetLP = " & pCompetLP
        strSQL = strSQL & " ORDER BY plpInicPerAquisitivo DESC"

        rs = HSIS.BDConexao.Execute(strSQL, , 0)

        If Not rs.EOF Then
            ' Latest acquisition start among rows for this competence. The other columns fetched
            ' are not read.
            strDiasTrabalhador = "" & rs.Fields("plpInicPerAquisitivo").Value
        End If

        ' With no row for this competence, the day after the person's latest acquisition end,
        ' across all competences, is used instead.
        If strDiasTrabalhador = "" Then
            strSQL = "SELECT plpFimPerAquisitivo "
            strSQL = strSQL & " FROM PROGRAMACAO_LIC_PREMIO "
            strSQL = strSQL & " WHERE plpCodPessoa = " & pCodPessoa
            strSQL = strSQL & " ORDER BY plpFimPerAquisitivo DESC"

            rs = HSIS.BDConexao.Execute(strSQL, , 0)
            strDiasTrabalhador = ""

            If Not rs.EOF Then
                strDiasTrabalhador = "" & DateAdd6("d", 1, CDate6(rs.Fields("plpFimPerAquisitivo").Value))
            End If
        End If

        ' Whole years between the period found and the current acquisition start, minus one when
        ' the found month falls later in the year. For example, a current start of 2012-03-01
        ' against 2005-04-01 gives 7, then 6.
        iCont = Year(CDate6(InicioPeriodoAquisitivo)) - Year(CDate6(strDiasTrabalhador))

        If Month(CDate6(strDiasTrabalhador)) > Month(CDate6(InicioPeriodoAquisitivo)) Then
            iCont = iCont - 1
        End If

        ' The start is moved back only outside insert mode; with lfModoEdicao 1 the current start
        ' is returned unchanged.
        If lfModoEdicao <> 1 Then
            If iCont > 0 Then
                If CDate6(strDiasTrabalhador) < CDate6(InicioPeriodoAquisitivo) Then
                    ' iCont becomes a multiple of five, taken from oModObj.RoundUp applied to
                    ' iCont / 5.
                    iCont = oModObj.RoundUp(iCont / 5)
                    iCont = iCont * 5

                    strSQL = "SELECT plpInicPerAquisitivo "
                    strSQL = strSQL & " FROM PROGRAMACAO_LIC_PREMIO "
                    strSQL = strSQL & " WHERE plpCodPessoa = " & pCodPessoa
                    strSQL = strSQL & " AND plpInicPerAquisitivo <= " & oLib.CR_fFormatData(InicioPeriodoAquisitivo, HSIS.BDClasse)
                    strSQL = strSQL & " ORDER BY plpInicPerAquisitivo DESC"

                    rs = HSIS.BDConexao.Execute(strSQL, , 0)

                    ' Walks back iCont rows from the newest start not after the current one. When
                    ' the first row is not the current start itself, iCont drops by one, because
                    ' that row already counts as one step back. For example, with iCont 5 and a
                    ' first row equal to the current start, the row at iPos 5, the sixth, is
                    ' taken.
                    While Not rs.EOF
                        If iPos = 0 Then
                            If rs.Fields("plpInicPerAquisitivo").Value <> InicioPeriodoAquisitivo Then
                                iCont = iCont - 1
                            End If
                        End If

                        If iPos = iCont Then
                            InicioPeriodoAquisitivo = "" & rs.Fields("plpInicPerAquisitivo").Value
                            Exit While
                        End If

                        ' If the rows run out before iPos reaches iCont, the current start is
                        ' kept.
                        iPos = iPos + 1

                        rs.MoveNext()
                    End While
                End If
            End If
        End If

        ' strDiasTrabalhador is reused to hold the result, which is always the acquisition start
        ' and never the earlier date counted from above.
        strDiasTrabalhador = InicioPeriodoAquisitivo & ""

        fEnquadraPeriodoLP = strDiasTrabalhador
L0:
        Exit Function

L1:

        ' Uses the same handler label as the absence lookup; on error the result is left
        ' unassigned.
        Call oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "sCarregaGrid")
        Resume L0
        Resume
    End Function

    Private Function fBuscaDescricaoStatus(ByVal pStatus As Short) As String
        ' Codes outside 1 to 7 give an empty string.
        fBuscaDescricaoStatus = ""

        Select Case pStatus
            Case 1
                fBuscaDescricaoStatus = "Apurado"
            Case 2
                fBuscaDescricaoStatus = "Não Apurado"
            Case 3
                fBuscaDescricaoStatus = "Usufruido"
            Case 4
                fBuscaDescricaoStatus = "Perdido"
            Case 5
                fBuscaDescricaoStatus = "Judicial"
            Case 6
                fBuscaDescricaoStatus = "Rescisão"
            Case 7
                fBuscaDescricaoStatus = "Bloqueado"
        End Select
    End Function

    Private Sub sSalvaHistorico(ByVal pProgLP As o77LicPremioProgramacao)
        On Error GoTo L1

        ' Every field of the passed record is copied onto the shared oHistLP, overwriting whatever
        ' fEnquadraPeriodoLP or an earlier save left there.
        With oHistLP
            .CodPessoa = pProgLP.CodPessoa
            .InicPerAquisitivo = pProgLP.InicPerAquisitivo
            .FimPerAquisitivo = pProgLP.FimPerAquisitivo
            .InicUsofruicao = pProgLP.InicUsofruicao
            .FimUsofruicao = pProgLP.FimUsofruicao
            .TipoLicenca = pProgLP.TipoLicenca
            .AbonoPecuniario = pProgLP.AbonoPecuniario
            .CompetPagamento = pProgLP.CompetPagamento
            .NroDias = pProgLP.NroDias
            .NroSeq = pProgLP.NroSeq
            .Status = pProgLP.Status
            .Situacao = pProgLP.Situacao
            .Observacao = pProgLP.Observacao
            .DataPagamento = pProgLP.DataPagamento

            ' The form's edit mode is passed on, so one value decides both how the history row is
            ' saved and the word used in the audit text.
            Call .Salva(lfModoEdicao)

            ' Retorno above 2 is shown as an error message, and 0 is logged to the audit trail
            ' with the matricula from F_REM; 1 and 2 do neither.
            If .Retorno > 2 Then
                Call oErr.CR_Msg(.Retorno, 16, "Atualização Histórico")
            ElseIf .Retorno = 0 Then
                Call oAudit.CR_Registra("Histórico Lic. Prêmio/" & If(lfModoEdicao = 1, "Inclui", "Edita") & "/Matr.: " & F_REM.F_plpMatricula)
            End If
        End With

L0:
        Exit Sub

L1:

        Call oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "sSalvaHistoric")
        Resume L0
    End Sub

    Private Sub txSaldo_Click() Handles txSaldo.Click
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' InitializeComponents runs the designer's InitializeComponent with ObjectIsInitializing
        ' set. Only after that does it group the numbered controls into CRDater1, optPAQIncompleto
        ' and optPer, since those arrays need the controls to exist.
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        CRDater1 = New VBLibrary.VB6ControlArray(Of CRDater80.CRDater)(New CRDater80.CRDater() {CRDater1_004, CRDater1_003, CRDater1_002, CRDater1_001, CRDater1_000})
        optPAQIncompleto = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optPAQIncompleto_001, optPAQIncompleto_000, optPAQIncompleto_002})
        optPer = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optPer_002, optPer_000, optPer_001})
        MyBase.ObjectIsInitializing = False
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components may be Nothing when the designer added none; the base Dispose runs even if
        ' disposing them throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
