' Builds the fixed-width type 40 line of the GRRF file for the worker on the current row of
' dsetgro, then logs and stores it. fGeraReg40 first sets every TD_Grrf40 field to blanks or zeros
' at its width. It then fills each field from the row, from form controls, from form-level values
' such as CategTrab, inscr_empr, RemSem13, AvPrevio and the SGrupo totals, and from lookups on
' oModObj and oEstCUs. The fields are joined in a fixed order into Reg40Tx, a summary is written
' through fGravaOccor, and the record is saved through oGrrf in two parts. The scratch date parts
' dd, mm and aa, Reg40Tx, vrOcorrencia and GrTp1012 are form-level and are written here.
Option Strict Off
Option Explicit On

Imports ADODB
Imports CRAudit80
Imports CRCalUnv80
Imports CRCldar80
Imports CRCustom80
Imports CRDater80
Imports CRErro80
Imports CRHstSal80
Imports CRLib80
Imports CRLib80.CRBiblioteca
Imports CRLibFAD80
Imports CRPLst80
Imports CRProg80
Imports CRRelMgr80
Imports CRResMgr80
Imports CRSelMat80
Imports CRToolBar80
Imports VBLibrary
Imports VBLibrary.CtrlArray
Imports VBLibrary.VB6Methods

Partial Friend Class f77Grrf
	Inherits VB6Form

    ''' <summary>
    ''' Returns 0 when the record was saved, and also when fGravaOccor returns -1. Returns -1 when
    ''' Salva reports a failure or when an error reaches the handler and is not resumed. dsetgro
    ''' must already be on the worker's row, and the form-level totals must already hold that
    ''' worker's amounts, because they are read here, not computed.
    ''' </summary>
    Private Function fGeraReg40() As Short

        Dim Ret As Short
        Dim sCargo, sBaseCBO, sCodBanco, TmpAgencia As String
        Dim sNroAgBanco As String
        Dim sMaskCodBanco, sMaskNroAgBanco As String
        Dim sParamGlobal As String


        ' Any runtime error jumps to trata_erro, for example CDate on a null date column or CShort
        ' on a blank inscription type.
        On Error GoTo trata_erro

        'Grupo 40
        TD_Grrf40.grr40TpReg.Value = "40"
        ' Every field is first given its full width, blanks for text and zeros for amounts, so a
        ' field that no later branch fills still keeps the column positions of the record.
        TD_Grrf40.grr40TpInscr.Value = Space(1)
        TD_Grrf40.grr40NrInscr.Value = Space(14)
        TD_Grrf40.grr40TpInscrTom.Value = Space(1)
        TD_Grrf40.grr40NrInscrTom.Value = Space(14)
        TD_Grrf40.grr40NrFun.Value = Space(11)
        TD_Grrf40.grr40DtAdm.Value = Space(8)

        TD_Grrf40.grr40CatTrab.Value = Space(2)
        TD_Grrf40.grr40NoFun.Value = Space(70)
        TD_Grrf40.grr40NCart.Value = Space(7)
        TD_Grrf40.grr40SCart.Value = Space(5)
        TD_Grrf40.grr40Sexo.Value = Space(1)
        TD_Grrf40.grr40GrauInstr.Value = Space(2)
        TD_Grrf40.grr40DtNas.Value = Space(8)
        TD_Grrf40.grr40QtdeHorSemanal.Value = Space(2)
        TD_Grrf40.grr40CodCBO.Value = Space(6)

        TD_Grrf40.grr40DtOpc.Value = Space(8)
        TD_Grrf40.grr40CodMov.Value = Space(2)
        TD_Grrf40.grr40DtMov.Value = Space(8)
        TD_Grrf40.grr40CodSaque.Value = Space(3)

        TD_Grrf40.grr40IndAvisoPrevio.Value = String6(1, "0")
        TD_Grrf40.grr40DtInicioAvPrevio.Value = Space(8)

        TD_Grrf40.grr40ReposVaga.Value = Space(1)
        TD_Grrf40.grr40DtHomologDissidio.Value = Space(8)

        TD_Grrf40.grr40ValorDissidio.Value = String6(15, "0")
        TD_Grrf40.grr40RemMesAntResc.Value = String6(15, "0")
        TD_Grrf40.grr40RemMesResc.Value = String6(15, "0")
        TD_Grrf40.grr40AvPrevIndenizado.Value = String6(15, "0")
        TD_Grrf40.grr40IndPensao.Value = Space(1)
        TD_Grrf40.grr40PercPensao.Value = String6(5, "0")
        TD_Grrf40.grr40ValorPensao.Value = String6(15, "0")

        TD_Grrf40.grr40CPF.Value = Space(11)
        TD_Grrf40.grr40Banco.Value = Space(3)
        TD_Grrf40.grr40Agencia.Value = Space(4)
        TD_Grrf40.grr40ContaBancaria.Value = Space(13)

        TD_Grrf40.grr40SaldoFinsResc.Value = String6(15, "0")

        ' The placeholder widths from TpReg through FinalLin add up to 360 characters, which
        ' matches the 250 plus 110 split into Parte1 and Parte2 at the end.
        TD_Grrf40.grr40Fill2.Value = Space(39)
        TD_Grrf40.grr40FinalLin.Value = "*"

        ' A null cargo is sent to the CBO lookup as "0" instead of raising an error.
        If Not IsDBNull(dsetgro.Fields("pffCodCargo").Value) Then
            sCargo = CStr(dsetgro.Fields("pffCodCargo").Value)
        Else
            sCargo = CStr(0)
        End If

        sBaseCBO = oModObj.CR_f76GetCodCBO(sCodEmp, sCargo, "0")


        'Reg40 ----------------------------------------------------------------------
        TD_Grrf40.grr40TpReg.Value = "40"
        ' When the first processing option is selected, the company inscription type tipo_inscr is
        ' used; otherwise the branch type tipoFilial is used. The same value later becomes
        ' oGrrf.TpEmp.
        Select Case opTpProc(0).Value
            Case True
                TD_Grrf40.grr40TpInscr.Value = tipo_inscr
            Case Else
                TD_Grrf40.grr40TpInscr.Value = tipoFilial
        End Select

        ' Pads the inscription on the left with zeros and keeps the last 14 characters, so a
        ' longer value loses its leading characters.
        TD_Grrf40.grr40NrInscr.Value = Strings.Right("00000000000000" & inscr_empr, 14)


        ' Collection types 2 and 3 carry a tomador inscription; all other types send type 0 and
        ' fourteen zeros. The same test is repeated when oGrrf is filled.
        If dsetgro.Fields("grpTipoRecolhimento").Value = 2 Or dsetgro.Fields("grpTipoRecolhimento").Value = 3 Then
            TD_Grrf40.grr40TpInscrTom.Value = dsetgro.Fields("grtTpInscrTom").Value
            TD_Grrf40.grr40NrInscrTom.Value = Strings.Right("00000000000000" & dsetgro.Fields("grtInscrTom").Value, 14)
        Else
            TD_Grrf40.grr40TpInscrTom.Value = String6(1, "0")
            TD_Grrf40.grr40NrInscrTom.Value = String6(14, "0")
        End If

        ' The @ format gives the PIS number 11 character positions.
        TD_Grrf40.grr40NrFun.Value = Format6(dsetgro.Fields("pfiPISNumeroDigito").Value, "@@@@@@@@@@@")
        ' Dates are written as DDMMYYYY: day 5 becomes 05, month 3 becomes 03, then the year
        ' follows. A null start date makes CDate fail and sends control to trata_erro.
        dd = Strings.Right("0" & DateAndTime.Day(CDate(dsetgro.Fields("pfuDtInicioContrato").Value)), 2)
        mm = Strings.Right("0" & Month(CDate(dsetgro.Fields("pfuDtInicioContrato").Value)), 2)
        aa = CStr(Year(CDate(dsetgro.Fields("pfuDtInicioContrato").Value)))
        TD_Grrf40.grr40DtAdm.Value = dd & mm & aa
        TD_Grrf40.grr40CatTrab.Value = CategTrab
        TD_Grrf40.grr40NoFun.Value = fElimMaiEsp(dsetgro.Fields("pesNomeExtenso").Value)
        ' Only these worker categories carry the work card number and series; every other category
        ' keeps blanks. The series keeps the last 5 characters after padding.
        Select Case Trim(CategTrab)
            Case "01", "02", "03", "04", "06", "07", "26"
                TD_Grrf40.grr40NCart.Value = Strings.Right("0000000" & dsetgro.Fields("pfiCTPSNumero").Value, 7)
                TD_Grrf40.grr40SCart.Value = Strings.Right("0000000" & dsetgro.Fields("pfiCTPSSerie").Value, 5)
            Case Else
                TD_Grrf40.grr40NCart.Value = Space(7)
                TD_Grrf40.grr40SCart.Value = Space(5)
        End Select

        ' A stored "0" is sent as "2", and any other value is sent as "1".
        If dsetgro.Fields("pfiSexo").Value = "0" Then
            TD_Grrf40.grr40Sexo.Value = "2"
        Else
            TD_Grrf40.grr40Sexo.Value = "1"
        End If

        ' Maps the education codes 10 to 75 onto 01 to 12, and anything that compares above "75"
        ' onto 13. A code that is not listed and not above "75" keeps the two blanks set at the
        ' top.
        Select Case dsetgro.Fields("pfiGrauInstrucao").Value
            Case "10"
                TD_Grrf40.grr40GrauInstr.Value = "01"
            Case "20"
                TD_Grrf40.grr40GrauInstr.Value = "02"
            Case "25"
                TD_Grrf40.grr40GrauInstr.Value = "03"
            Case "30"
                TD_Grrf40.grr40GrauInstr.Value = "04"
            Case "35"
                TD_Grrf40.grr40GrauInstr.Value = "05"
            Case "40"
                TD_Grrf40.grr40GrauInstr.Value = "06"
            Case "45"
                TD_Grrf40.grr40GrauInstr.Value = "07"
            Case "50"
                TD_Grrf40.grr40GrauInstr.Value = "08"
            Case "55"
                TD_Grrf40.grr40GrauInstr.Value = "09"
            Case "60"
                TD_Grrf40.grr40GrauInstr.Value = "10"
            Case "65"
                TD_Grrf40.grr40GrauInstr.Value = "11"
            Case "75"
                TD_Grrf40.grr40GrauInstr.Value = "12"
            Case Is > "75"
                TD_Grrf40.grr40GrauInstr.Value = "13"
        End Select

        dd = Strings.Right("0" & DateAndTime.Day(CDate(dsetgro.Fields("pfiDataNascim").Value)), 2)
        mm = Strings.Right("0" & Month(CDate(dsetgro.Fields("pfiDataNascim").Value)), 2)
        aa = CStr(Year(CDate(dsetgro.Fields("pfiDataNascim").Value)))
        TD_Grrf40.grr40DtNas.Value = dd & mm & aa


        ' Weekly hours pass through CR_fFormataValor and are then written with two digits.
        TD_Grrf40.grr40QtdeHorSemanal.Value = Format6(oLib.CR_fFormataValor(dsetgro.Fields("CHSemanal").Value), "00")
        ' Only the first four characters of the trimmed CBO are kept, behind "00", so "123456"
        ' becomes "001234".
        TD_Grrf40.grr40CodCBO.Value = "00" & Strings.Left(Trim(sBaseCBO), 4)

        dd = Strings.Right("0" & DateAndTime.Day(CDate(dsetgro.Fields("pffFGTSDtOpcao").Value)), 2)
        mm = Strings.Right("0" & Month(CDate(dsetgro.Fields("pffFGTSDtOpcao").Value)), 2)
        aa = CStr(Year(CDate(dsetgro.Fields("pffFGTSDtOpcao").Value)))
        TD_Grrf40.grr40DtOpc.Value = dd & mm & aa

        ' The FGTS movement code is copied as stored, without padding.
        TD_Grrf40.grr40CodMov.Value = dsetgro.Fields("pffFGTSCausaResc").Value

        dd = Strings.Right("0" & DateAndTime.Day(CDate(dsetgro.Fields("pffDtRescisao").Value)), 2)
        mm = Strings.Right("0" & Month(CDate(dsetgro.Fields("pffDtRescisao").Value)), 2)
        aa = CStr(Year(CDate(dsetgro.Fields("pffDtRescisao").Value)))
        TD_Grrf40.grr40DtMov.Value = dd & mm & aa

        ' Derives the withdrawal code from the termination cause; causes that are not listed keep
        ' the three blanks. The two steps below may override this value, and the last one that
        ' applies wins.
        Select Case dsetgro.Fields("pffCausaResc").Value
            Case "02" ' Resolucao Junta de Conciliacao
                TD_Grrf40.grr40CodSaque.Value = "01"

            Case "10" ' Dispensa sem JUSTA causa
                TD_Grrf40.grr40CodSaque.Value = "03"

            Case "11" ' Dispensa com JUSTA causa
                TD_Grrf40.grr40CodSaque.Value = "04"

            Case "12" ' Distrato
                TD_Grrf40.grr40CodSaque.Value = "01"

        End Select

        ' FGTS cause "I5" forces code "07" over whatever was chosen above.
        If dsetgro.Fields("pffFGTSCausaResc").Value = "I5" Then
            TD_Grrf40.grr40CodSaque.Value = "07"
        End If

        ' A non-blank code stored on the termination takes precedence over both derived values.
        If Not IsDBNull(dsetgro.Fields("rscCodigoSaque").Value) Then
            If Trim(dsetgro.Fields("rscCodigoSaque").Value) <> "" Then
                TD_Grrf40.grr40CodSaque.Value = dsetgro.Fields("rscCodigoSaque").Value
            End If
        End If

        ' Indicator 2 means the notice was indemnified. Otherwise the indicator is 1 when the
        ' termination has notice days and 3 when it has none.
        If dsetgro.Fields("pffAvisoIndenizado").Value = 1 Then
            TD_Grrf40.grr40IndAvisoPrevio.Value = "2"
        Else
            If dsetgro.Fields("rscNroDiasAviso").Value <> 0 Then
                TD_Grrf40.grr40IndAvisoPrevio.Value = "1"
            Else
                TD_Grrf40.grr40IndAvisoPrevio.Value = "3"
            End If
        End If

        ' The notice start date is sent only for indicators 1 and 3, and only when the row has
        ' one; otherwise the eight blanks stay.
        If TD_Grrf40.grr40IndAvisoPrevio.Value = "1" Or TD_Grrf40.grr40IndAvisoPrevio.Value = "3" Then
            If Not IsDBNull(dsetgro.Fields("pffDtAvisoPrevio").Value) Then
                dd = Strings.Right("0" & DateAndTime.Day(CDate(dsetgro.Fields("pffDtAvisoPrevio").Value)), 2)
                mm = Strings.Right("0" & Month(CDate(dsetgro.Fields("pffDtAvisoPrevio").Value)), 2)
                aa = CStr(Year(CDate(dsetgro.Fields("pffDtAvisoPrevio").Value)))
                TD_Grrf40.grr40DtInicioAvPrevio.Value = dd & mm & aa
            Else
                TD_Grrf40.grr40DtInicioAvPrevio.Value = Space(8) 'A data de término do aviso prévio não é informada na transmissão.
            End If
        Else
            TD_Grrf40.grr40DtInicioAvPrevio.Value = Space(8) 'A data de término do aviso prévio não é informada na transmissão.
        End If

        ' Vacancy replacement is "S" only for the value 1; any other value, or null, gives "N".
        If Not IsDBNull(dsetgro.Fields("rscReposVaga").Value) Then
            If dsetgro.Fields("rscReposVaga").Value = 1 Then
                TD_Grrf40.grr40ReposVaga.Value = "S"
            Else
                TD_Grrf40.grr40ReposVaga.Value = "N"
            End If
        Else
            TD_Grrf40.grr40ReposVaga.Value = "N"
        End If

        TD_Grrf40.grr40DtHomologDissidio.Value = Space(8)

        ' A date typed in txeDataDissidio is used first, and a date on the termination row then
        ' replaces it.
        If GetTextBoxValue(txeDataDissidio) <> "" Then
            dd = Strings.Right("0" & DateAndTime.Day(CDate(txeDataDissidio.FormattedText)), 2)
            mm = Strings.Right("0" & Month(CDate(txeDataDissidio.FormattedText)), 2)
            aa = CStr(Year(CDate(txeDataDissidio.FormattedText)))
            TD_Grrf40.grr40DtHomologDissidio.Value = dd & mm & aa
        End If
        If Not IsDBNull(dsetgro.Fields("rscDtHomologDissidio").Value) Then
            dd = Strings.Right("0" & DateAndTime.Day(CDate(dsetgro.Fields("rscDtHomologDissidio").Value)), 2)
            mm = Strings.Right("0" & Month(CDate(dsetgro.Fields("rscDtHomologDissidio").Value)), 2)
            aa = CStr(Year(CDate(dsetgro.Fields("rscDtHomologDissidio").Value)))
            TD_Grrf40.grr40DtHomologDissidio.Value = dd & mm & aa
        End If

        ' Amounts become 15 digits with two implied decimals. The 13 digits before the separator
        ' and the 2 after it are joined without the separator, so 1234.5 becomes 000000000123450.
        TD_Grrf40.grr40ValorDissidio.Value = Strings.Left(Format6(SGrupo67V, "0000000000000.00"), 13) & Strings.Right(Format6(SGrupo67V, "0000000000000.00"), 2)

        ' When there is a dissidio date, both monthly remunerations stay at fifteen zeros. The
        ' form-level RemSem13MesAnt and RemSem13 are also reset to zero, so the occurrence summary
        ' below shows 0.00 for them.
        If Trim(TD_Grrf40.grr40DtHomologDissidio.Value) = "" Then
            TD_Grrf40.grr40RemMesAntResc.Value = Strings.Left(Format6(RemSem13MesAnt, "0000000000000.00"), 13) & Strings.Right(Format6(RemSem13MesAnt, "0000000000000.00"), 2)
        Else
            RemSem13MesAnt = CDbl(0)
        End If
        If Trim(TD_Grrf40.grr40DtHomologDissidio.Value) = "" Then
            TD_Grrf40.grr40RemMesResc.Value = Strings.Left(Format6(RemSem13, "0000000000000.00"), 13) & Strings.Right(Format6(RemSem13, "0000000000000.00"), 2)
        Else
            RemSem13 = CDbl(0)
        End If
        TD_Grrf40.grr40AvPrevIndenizado.Value = Strings.Left(Format6(AvPrevio, "0000000000000.00"), 13) & Strings.Right(Format6(AvPrevio, "0000000000000.00"), 2)

        ' Pension defaults to "N", with zero percentage and zero value; only the user-field chain
        ' below changes them.
        TD_Grrf40.grr40IndPensao.Value = "N"

        TD_Grrf40.grr40PercPensao.Value = String6(5, "0")
        TD_Grrf40.grr40ValorPensao.Value = String6(15, "0")

        ' The user field named by global parameter 45 holds text that selects the pension kind. If
        ' the parameter is not numeric, or the lookup fails, the defaults stay.
        sParamGlobal = oModObj.CR_fGetParamGlobal(45) 'parametro global de qual usr-cmp apresenta o texto do código do evento de pensão de terceiros, deve conter a letra P
        If IsNumeric6(Trim(sParamGlobal)) Then
            If oEstCUs.BuscaValorCmpUsr(dsetgro.Fields("grtCodPessoa").Value, Val(Trim(sParamGlobal))) Then
                ' P is tested before V, so text containing both letters is treated as a
                ' percentage. The percentage comes from the user field named by parameter 10,
                ' using the double value when it is nonzero and the integer otherwise. For
                ' example, 12.5 formats as 012.50 and is sent as 01250.
                If InStr(UCase(oEstCUs.VcuString), "P") <> 0 Then
                    TD_Grrf40.grr40IndPensao.Value = "P"
                    sParamGlobal = oModObj.CR_fGetParamGlobal(10)  'parametro global que guarda nr do evento de pensão de terceiros
                    If IsNumeric6(Trim(sParamGlobal)) Then
                        If oEstCUs.BuscaValorCmpUsr(dsetgro.Fields("grtCodPessoa").Value, Val(Trim(sParamGlobal))) Then
                            If oEstCUs.VcuValorDbl <> 0 Then
                                TD_Grrf40.grr40PercPensao.Value = Strings.Left(Format6(oEstCUs.VcuValorDbl, "000.00"), 3) & Strings.Right(Format6(oEstCUs.VcuValorDbl, "000.00"), 2)
                            ElseIf oEstCUs.VcuValorInt <> 0 Then
                                TD_Grrf40.grr40PercPensao.Value = Strings.Left(Format6(oEstCUs.VcuValorInt, "000.00"), 3) & Strings.Right(Format6(oEstCUs.VcuValorInt, "000.00"), 2)
                            End If
                        End If
                    End If
                ElseIf InStr(UCase(oEstCUs.VcuString), "V") <> 0 Then 'apresenta PENSÃO - VALOR no lugar do usr-cmp
                    ' For a value pension the amount starts as SGrupo68V. It is replaced when the
                    ' user field named by parameter 46 holds a nonzero double or integer.
                    TD_Grrf40.grr40IndPensao.Value = "V"

                    TD_Grrf40.grr40ValorPensao.Value = Strings.Left(Format6(SGrupo68V, "0000000000000.00"), 13) & Strings.Right(Format6(SGrupo68V, "0000000000000.00"), 2)

                    sParamGlobal = oModObj.CR_fGetParamGlobal(46)  'parametro global que guarda nr do evento de pensão de terceiros
                    If IsNumeric6(Trim(sParamGlobal)) Then
                        If oEstCUs.BuscaValorCmpUsr(dsetgro.Fields("grtCodPessoa").Value, Val(Trim(sParamGlobal))) Then
                            If oEstCUs.VcuValorDbl <> 0 Then
                                TD_Grrf40.grr40ValorPensao.Value = Strings.Left(Format6(oEstCUs.VcuValorDbl, "0000000000000.00"), 13) & Strings.Right(Format6(oEstCUs.VcuValorDbl, "0000000000000.00"), 2)
                            ElseIf oEstCUs.VcuValorInt <> 0 Then
                                TD_Grrf40.grr40ValorPensao.Value = Strings.Left(Format6(oEstCUs.VcuValorInt, "0000000000000.00"), 13) & Strings.Right(Format6(oEstCUs.VcuValorInt, "0000000000000.00"), 2)
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' The CPF uses the same 11-position @ format as the PIS.
        TD_Grrf40.grr40CPF.Value = Format6(dsetgro.Fields("pfiCPFNumeroDigito").Value, "@@@@@@@@@@@")
        ' Bank, agency and account default to zeros. They are filled only when the worker has a
        ' payment bank for which CR_f76GetTipoBanco returns 1.
        TD_Grrf40.grr40Banco.Value = String6(3, "0")
        TD_Grrf40.grr40Agencia.Value = String6(4, "0")
        TD_Grrf40.grr40ContaBancaria.Value = String6(13, "0")
        If Not IsDBNull(dsetgro.Fields("pfuCodBancoPgto").Value) Then
            Ret = oModObj.CR_f76GetTipoBanco(dsetgro.Fields("pfuCodBancoPgto").Value)
            If Ret = 1 Then
                sCodBanco = oModObj.CR_f76GetNroBanco(dsetgro.Fields("pfuCodBancoPgto").Value)
                TD_Grrf40.grr40Banco.Value = Strings.Right("000" & sCodBanco, 3)
                sNroAgBanco = oModObj.CR_f76GetNroAgencia(dsetgro.Fields("pfuCodBancoPgto").Value)
                Ret = oModObj.CR_fGetMascEdicao(2, dsetgro.Fields("pfuCodBancoPgto").Value, sMaskCodBanco, sMaskNroAgBanco)
                ' When the bank-specific mask lookup returns 1, the global mask is read instead.
                If Ret = 1 Then Ret = oModObj.CR_fGetMascEdicao(2, "global", sMaskCodBanco, sMaskNroAgBanco)
                TmpAgencia = Strings.Right("0000" & sNroAgBanco, 4)
                TmpAgencia = Format6(TmpAgencia, sMaskNroAgBanco)
                ' If the masked agency has a hyphen after its first character, only the part
                ' before the hyphen is kept. The result is then padded or cut to 4 characters.
                If InStr(TmpAgencia, "-") > 1 Then
                    TD_Grrf40.grr40Agencia.Value = Strings.Right("0000" & Trim(Mid(TmpAgencia, 1, InStr(TmpAgencia, "-") - 1)), 4)
                Else
                    TD_Grrf40.grr40Agencia.Value = Strings.Right("0000" & Trim(TmpAgencia), 4)
                End If
                ' The account keeps the last 13 characters of the trimmed stored number, padded on
                ' the left with zeros.
                TD_Grrf40.grr40ContaBancaria.Value = Strings.Right("0000000000000" & Trim(dsetgro.Fields("pfuNroDigCCorrente").Value), 13)
            End If
        End If

        TD_Grrf40.grr40SaldoFinsResc.Value = Strings.Left(Format6(SGrupo50V, "0000000000000.00"), 13) & Strings.Right(Format6(SGrupo50V, "0000000000000.00"), 2)

        TD_Grrf40.grr40Fill2.Value = Space(39)
        TD_Grrf40.grr40FinalLin.Value = "*"

        '============================================================================================
        '                                Montagem da string para gravação
        '============================================================================================
        Reg40Tx = TD_Grrf40.grr40TpReg.Value _
                & TD_Grrf40.grr40TpInscr.Value _
                & TD_Grrf40.grr40NrInscr.Value

        ' The order of concatenation is the column order of the record, so moving any piece shifts
        ' every column after it.
        Reg40Tx = Reg40Tx _
                & TD_Grrf40.grr40TpInscrTom.Value _
                & TD_Grrf40.grr40NrInscrTom.Value _
                & TD_Grrf40.grr40NrFun.Value

        Reg40Tx = Reg40Tx _
                & TD_Grrf40.grr40DtAdm.Value _
                & TD_Grrf40.grr40CatTrab.Value _
                & TD_Grrf40.grr40NoFun.Value


        Reg40Tx = Reg40Tx _
                & TD_Grrf40.grr40NCart.Value _
                & TD_Grrf40.grr40SCart.Value _
                & TD_Grrf40.grr40Sexo.Value

        Reg40Tx = Reg40Tx _
                & TD_Grrf40.grr40GrauInstr.Value _
                & TD_Grrf40.grr40DtNas.Value _
                & TD_Grrf40.grr40QtdeHorSemanal.Value

        Reg40Tx = Reg40Tx _
                & TD_Grrf40.grr40CodCBO.Value _
                & TD_Grrf40.grr40DtOpc.Value _
                & TD_Grrf40.grr40CodMov.Value _
                & TD_Grrf40.grr40DtMov.Value

        Reg40Tx = Reg40Tx _
                & TD_Grrf40.grr40CodSaque.Value _
                & TD_Grrf40.grr40IndAvisoPrevio.Value _
                & TD_Grrf40.grr40DtInicioAvPrevio.Value

        Reg40Tx = Reg40Tx _
                & TD_Grrf40.grr40ReposVaga.Value _
                & TD_Grrf40.grr40DtHomologDissidio.Value _
                & TD_Grrf40.grr40ValorDissidio.Value

        Reg40Tx = Reg40Tx _
                & TD_Grrf40.grr40RemMesAntResc.Value _
                & TD_Grrf40.grr40RemMesResc.Value _
                & TD_Grrf40.grr40AvPrevIndenizado.Value

        Reg40Tx = Reg40Tx _
                & TD_Grrf40.grr40IndPensao.Value _
                & TD_Grrf40.grr40PercPensao.Value _
                & TD_Grrf40.grr40ValorPensao.Value

        Reg40Tx = Reg40Tx _
                & TD_Grrf40.grr40CPF.Value _
                & TD_Grrf40.grr40Banco.Value _
                & TD_Grrf40.grr40Agencia.Value _
                & TD_Grrf40.grr40ContaBancaria.Value

        Reg40Tx = Reg40Tx _
                & TD_Grrf40.grr40SaldoFinsResc.Value

        Reg40Tx = Reg40Tx _
                & TD_Grrf40.grr40Fill2.Value _
                & TD_Grrf40.grr40FinalLin.Value

        ' The summary records the termination date, or only its label when the date is null.
        If Not IsDBNull(dsetgro.Fields("pffDtRescisao").Value) Then
            vrOcorrencia = "Dt.Resc.: " & Format6(dsetgro.Fields("pffDtRescisao").Value, "dd/mm/yyyy") ''--->nº46133 - Amarração diferença com Circ.610 nº46484
        Else
            vrOcorrencia = "Dt.Resc.: " ''--->nº46133 - Amarração diferença com Circ.610 nº46484
        End If

        vrOcorrencia = vrOcorrencia & " Dt.Rec.: " & Format6(txeDtRec.FormattedText, "dd/mm/yyyy")
        vrOcorrencia = vrOcorrencia & " Rem.MêsAnt.: " & Format6(RemSem13MesAnt, "#,##0.00") & " Rem.MêsAtual: " & Format6(RemSem13, "#,##0.00") & " Av.Prévio: " & Format6(AvPrevio, "#,##0.00") & " Sld.Banc.(Sg50): " & Format6(SGrupo50V, "#,##0.00")
        ' The summary is cut to 150 characters before fGravaOccor stores it.
        vrOcorrencia = Strings.Left(vrOcorrencia, 150)
        Ret = fGravaOccor()
        ' When fGravaOccor returns -1, the function ends with 0 before the record is saved, so the
        ' caller gets the same result as on success.
        If Ret = -1 Then
            fGeraReg40 = 0
            Exit Function
        End If

        With oGrrf
            .CodEmpresa = sCodEmp
            ' CShort fails when the inscription type is blank or not numeric, and control then
            ' goes to trata_erro.
            .TpEmp = CShort(TD_Grrf40.grr40TpInscr.Value)
            .Inscr = Strings.Right("00000000000000" & inscr_empr, 14)
            If dsetgro.Fields("grpTipoRecolhimento").Value = 2 Or dsetgro.Fields("grpTipoRecolhimento").Value = 3 Then
                .TpTom = dsetgro.Fields("grtTpInscrTom").Value
                .InscrTom = Strings.Right("00000000000000" & dsetgro.Fields("grtInscrTom").Value, 14)
            Else
                .TpTom = 0
                .InscrTom = String6(14, "0")
            End If
            .AgrupReg = 3
            .PisPasep = TD_Grrf40.grr40NrFun.Value
            .Admissao = TD_Grrf40.grr40DtAdm.Value
            .CategTrab = TD_Grrf40.grr40CatTrab.Value
            .TpReg = "40"
            .NrReg = "0"
            ' The record is stored in two parts, the first 250 characters and the next 110. Up to
            ' 360 characters are kept, and anything beyond that is not saved.
            .Parte1 = Strings.Left(Reg40Tx, 250)
            .Parte2 = Mid(Reg40Tx, 251, 110)
            .Salva()
            ' A nonzero Retorno from Salva is logged with the worker's external registration, and
            ' the function returns -1.
            If .Retorno <> 0 Then
                Ret = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "grrf-Reg40 - Matr: " & dsetgro.Fields("pesMatrExterna").Value)
                fGeraReg40 = -1
                Exit Function
            End If
        End With
        ' GrTp1012 is set only after a successful save.
        GrTp1012 = True
        fGeraReg40 = 0
Saida:
        Exit Function

trata_erro:
        ' CR_TrataErros decides the recovery: 4 retries the failing statement, 5 continues after
        ' it, and any other result returns -1 through Saida.
        Ret = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "grrf-Reg40 - Matr: " & dsetgro.Fields("pesMatrExterna").Value)
        Select Case Ret
            Case 4 : Resume
            Case 5 : Resume Next
        End Select
        fGeraReg40 = -1
        Resume Saida
        Resume

    End Function

End Class
