' Holds form state and the routine that evaluates a person's vacation entitlement. fAvalDireito
' starts from DireitoPadrao. It can derive net absences for PP.lCodPess from the RubFalta and
' RubDedFalta rubrics up to txDtFimAqs, then map them through parameter 1 of oParFer to a
' deduction. For jornada 1 under liLegisCalc 0, it instead takes the entitlement from parameter 10
' by weekly hours, reduced by lnJRPercRed when absences exceed liJRLimFaltas. Every field it reads
' must be filled before the call.
Imports VB = Microsoft.VisualBasic
Imports CR77LibLogin
Imports CR77Lib


<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f76FeriasProgMassa
    Inherits VBLibrary.VB6Form
#Region " Windows Form Designer generated code "

    Private components As System.ComponentModel.IContainer
	Public cmdPList As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	Public optPAQIncompleto As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public optPer As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
#End Region

	Private liFilial As Short '*fv* filial base do usuário
    Private iCondicao As Short
	
	
	Private ArqMsg As Short 'Usado no mapeamento temporário
	Private FlagErro As Boolean
	Private lNroMatric As Integer
	Private iAvosFV As Short
	Private iAvosFP As Short
	Private iAvos13 As Short
	Private iTServico As Short
	Private iDiasFimCtr As Short
	Private llCompetResc%
	Private DT As TD_ParamPessoa
	Private ldInIAqs, ldFimAqs As Object
	Private liNroPer As Short
	Private lfCancela As Short
	Private lfModoEdicao As Short
	Private lfVerif As Short
	Private lfTbVz As Short
	Private lfLoading As Short
	Private llCompetFer As Integer
	Private liJornada As Short
	Private lnQHSemanal As Single
	Private liJRLimFaltas As Short
	Private lnJRPercRed As Single
	''' <summary>
	''' Entitlement returned when no deduction or jornada rule changes it.
	''' </summary>
	Private DireitoPadrao As Single
	Private ldDtAdmin As Object 'MAP 47263
	Private liSaldo As Single
	Private Direito As Single
	Private RubFalta As Short
	Private RubDedFalta As Short
	''' <summary>
	''' When False, no absences are read, so Diasd stays 0 in the jornada rule below.
	''' </summary>
	Private DeduzFaltas As Boolean
	''' <summary>
	''' Zero selects the absence lookup through CR_fBuscaFaltas; any other value selects accumulated
	''' rubrics through CR_fBuscaRubAcum.
	''' </summary>
	Private UsaDiaFalta As Short
    Private liDiasAntes As Short
    Private liOptTratamPAQ As Short
    'MAP 59156ini
    Private DataRetorno As Object
    '59156fim
    '48365ini
    Private txSaldo As Double, txAntec As Double
    Private txDtIniAqs As Object, txDtFimAqs As Object
    '48365fim

	'"Declaração de variáveis de inicialização
	Private GrtxDias As Double
	Private GrtxDiasTotal As Double
	Private GrtxDiasAbono As Double
	Private GrtxeDtFimUsu As Object 'MAP 47263
	Private GrtxeDtPagto As Object 'MAP 47263
	Private GrtxeDtRet As Object 'MAP 47263

    Private oQH As o76CargaHoraria
    '-----------------------------------APOIO TSE
    Private dtFimFeriasOriginal As Date
    Private liLegisCalc As Short

    '-----------------------------------FIM TSE
    Private Function fAvalDireito() As Single
        Dim dtFim As Object = Nothing

        Dim lcCodHor As String = ""

        Dim Diasd As Double
        Dim DiasC As Double

        Dim fProteIncapac As Single
        '-----------------------------------APOIO TSE
        Dim fQHMensal As Single
        '-----------------------------------FIM TSE
        On Error GoTo TrataErro

        ' Seeding the result means DireitoPadrao comes back unchanged when no branch below assigns
        ' it.
        fAvalDireito = DireitoPadrao
        With oParFer
            fProteIncapac = 0

            If DeduzFaltas = True Then

                ' dtFim is one month before txDtFimAqs and is used only by the CR_fBuscaFaltas
                ' branch.
                dtFim = VBLibrary.VB6VariantMethods.DateAdd6("m", -1, txDtFimAqs)
                ' ajuste para a mesma data do bug 17999 aplicada ao encontrar o Nro de faltas ou dias perdidos
                If UsaDiaFalta = 0 Then
                    Diasd = oModObj.CR_fBuscaFaltas(PP.lCodPess, 12, 0, RubFalta, "", "", CStr(dtFim))
                    DiasC = oModObj.CR_fBuscaFaltas(PP.lCodPess, 12, 0, RubDedFalta, "", "", CStr(dtFim))
                    ' Net absences are the absence rubric minus the deduction rubric, floored at
                    ' zero.
                    Diasd = Diasd - DiasC

                    If Diasd < 0 Then
                        Diasd = 0
                    End If

                    If Diasd > 0 Then

                        ' Achando Carga Horária:
                        lcCodHor = oModObj.CR_f76GetCodHorario(PP.lCodPess)

                        ' Monthly hours come from the person's schedule code, with 220 used when
                        ' the schedule is not found.
                        If oQH.CR_Busca(HSIS.BDConexao, lcCodHor) Then
                            fQHMensal = oQH.CR_QHMensal
                        Else
                            fQHMensal = 220
                        End If
                        ' Convertendo em meses
                        If fQHMensal > 0 Then
                            ' For this custom installation, the 220-hour default month is treated
                            ' as 240 hours.
                            If HSIS.CustomID = "CST0016" Then
                                If fQHMensal = 220 Then
                                    fQHMensal = 240
                                End If
                            End If

                            ' Dividing by monthly hours over 30 turns hours into days, e.g. 22
                            ' hours at 220 a month gives 22 / 7.3333 = 3.0000 days, kept to four
                            ' decimals.
                            Diasd = VBLibrary.VB6Methods.Format6((Diasd / (fQHMensal / 30)), "##0.0000", 0, 0)
                        End If
                    End If

                Else

                    lcCodHor = oModObj.CR_f76GetCodHorario(PP.lCodPess)

                    If oQH.CR_Busca(HSIS.BDConexao, lcCodHor) Then
                        fQHMensal = oQH.CR_QHMensal
                    Else
                        fQHMensal = 220
                    End If

                    ' Both totals are seeded with the monthly hours before each accumulation call,
                    ' and the values they hold afterwards are subtracted and floored at zero.
                    Diasd = fQHMensal
                    Dim RetGer As Short = oFAD.CR_fBuscaRubAcum(PP.lCodPess, 12, 0, RubFalta, 1, "", txDtFimAqs, Diasd)

                    DiasC = fQHMensal
                    Dim RetDeduz As Short = oFAD.CR_fBuscaRubAcum(PP.lCodPess, 12, 0, RubDedFalta, 1, "", txDtFimAqs, DiasC)

                    Diasd = Diasd - DiasC
                    If Diasd < 0 Then
                        Diasd = 0
                    End If
                End If

                ' Truncating to two decimals fixes the value compared against the table limits and
                ' liJRLimFaltas.
                Diasd = oLib.CR_fTrunca(Diasd, 2)
                ' The absence-table deduction applies to jornada 0, and to jornada 1 only when
                ' liLegisCalc is 1.
                If liJornada = 0 Or (liJornada = 1 And liLegisCalc = 1) Then

                    ' se jornada de 12 x 36 - i.18
                    .NroParametro = 1
                    .NroOcorPar = 0
                    .MontaSet()

                    ' Rows of parameter 1 are read in order, and the Valor of the first row whose
                    ' Limite is at least Diasd becomes the deduction. With limits 5, 14 and 23 and
                    ' Diasd 10, the second row is chosen; if no row matches, the deduction stays
                    ' 0.
                    While ((.Retorno = 0 And .NroParametro = 1))
                        If Diasd <= .Limite Then
                            fProteIncapac = .Valor
                            Exit While
                        End If
                        .LeProximo()
                    End While

                    fProteIncapac = VBLibrary.VB6Methods.Format6(fProteIncapac, "##0.00", 0, 0)
                    'MAP43362ini
                    fAvalDireito = DireitoPadrao - fProteIncapac
                    'MAP43362fim

                End If
            End If

            '-----------------------------------APOIO TSE
            If liJornada = 1 And liLegisCalc = 0 Then
                Dim lnQHjr As Single
                .NroParametro = 10
                .NroOcorPar = 0
                .MontaSet()
                lnQHjr = 18
                ' The first row of parameter 10 whose Valor is at least lnQHSemanal supplies its
                ' Limite as the entitlement, and 18 is kept when no row matches.
                While ((.Retorno = 0 And .NroParametro = 10))
                    If lnQHSemanal <= .Valor Then
                        lnQHjr = .Limite
                        Exit While
                    End If
                    .LeProximo()
                End While

                ' Above the absence limit, the entitlement is cut by the fraction lnJRPercRed,
                ' e.g. 18 with 0.5 gives 9.00.
                If Diasd > liJRLimFaltas Then
                    fAvalDireito = VBLibrary.VB6Methods.Format6(lnQHjr - (lnQHjr * lnJRPercRed), "#,##0.00", 0, 0)
                    ' GRT-14484
                Else
                    fAvalDireito = lnQHjr
                End If
            End If
            '-----------------------------------APOIO TSE
        End With

        ' A deduction larger than the standard entitlement gives 0, not a negative result.
        If fAvalDireito < 0 Then
            fAvalDireito = 0
        End If

        Exit Function

TrataErro:
        ' The -1 is set after the zero floor, so callers can tell a failed evaluation from a zero
        ' entitlement.
        fAvalDireito = -1
        oErr.CR_TrataErros(VB.Err.Number, ErrorToString(), 0, "Avaliação do Direito de Férias")
    End Function

End Class
