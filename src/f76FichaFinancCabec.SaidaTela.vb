Option Strict Off
Option Explicit On

Imports VBLibrary

Partial Friend Class f76FichaFinancCabec
    Inherits VB6Form

    ''' <summary>
    ''' Ao sair com "Sai" (FF_iRetorno = -1, depois de fCriticaOK), devolve os campos editados aos
    ''' globais F_FFHDR, de onde f76FichaFinancOcorrencia grava o cabeçalho da ficha; ao cancelar,
    ''' os globais ficam como estavam. Libera os objetos de cargo e tabela salarial.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' Any error while copying jumps to Trata_Erro, which resumes at Libera, so fields assigned
        ' before the failing line keep their new values and the rest keep their old ones.
        On Error GoTo Trata_Erro

        ' Only -1 copies the form back; any other FF_iRetorno skips every assignment and goes
        ' straight to releasing the objects.
        If F_FFHDR.FF_iRetorno = -1 Then
            F_FFHDR.FF_sNomeColab = Trim(txNome.Text)
            ' A date is kept as the mask's formatted text only when IsDate6 accepts it, so an
            ' incomplete or empty mask stores "".
            F_FFHDR.FF_dDataPagto = If(VB6Methods.IsDate6(txeDataPagto.FormattedText), txeDataPagto.FormattedText, "")
            F_FFHDR.FF_sCodreceb = Trim(txCdReceb.Text)
            F_FFHDR.FF_sCodMObra = Trim(txCdMObra.Text)
            ' Val reads the leading number and gives 0 for empty or non-numeric text ("12a" gives
            ' 12); CShort raises an error past 32767, which ends in Trata_Erro.
            F_FFHDR.FF_iCodGRPS = CShort(Val(txCdGRPS.Text))
            F_FFHDR.FF_sTpBenef = Trim(txTpBenef.Text)
            F_FFHDR.FF_sCodSindic = Trim(txCdSind.Text)
            F_FFHDR.FF_sCodSindicProf = Trim(txCdSindProf.Text)
            F_FFHDR.FF_sCodTime = Trim(txCodTime.Text)
            F_FFHDR.FF_sUltSituacao = Trim(txUltSituacao.Text)
            F_FFHDR.FF_dDataIniATS = If(VB6Methods.IsDate6(txeDtATS.FormattedText), txeDtATS.FormattedText, "")

            ' Cargo, classe, nível, tabela salarial e salário
            F_FFHDR.FF_sCodCargo = Trim(txCdCargo.Text)
            ' Class, level and salary table are read from labels, so they hold what the form put
            ' there, not typed text.
            F_FFHDR.FF_sCodClasse = Trim(lblClasse.Caption)
            F_FFHDR.FF_iNivel = CShort(Val(lblNivel.Caption))
            F_FFHDR.FF_sCdTabSal = Trim(lblTabSal.Caption)
            ' dDataVigencia is copied unchanged, with Nothing turned into "".
            F_FFHDR.FF_dDtVigTbSal = If(dDataVigencia Is Nothing, "", dDataVigencia)
            F_FFHDR.FF_sTpSalario = Trim(txTpSal.Text)
            ' Amounts are tested with IsNumeric6 and converted with CDbl, so decimals are kept;
            ' anything not numeric becomes 0 instead of raising an error.
            F_FFHDR.FF_cSalario = If(VB6Methods.IsNumeric6(txSalario.Text), CDbl(txSalario.Text), 0)

            ' Empresa, filial, matrícula, lotação, horário, horas e dependentes
            F_FFHDR.FF_sCodEmpresa = Trim(txCodEmpresa.Text)
            F_FFHDR.FF_iNroFilial = CShort(Val(txNroFilial.Text))
            F_FFHDR.FF_lNroMatr = CInt(Val(txNroMatric.Text))
            F_FFHDR.FF_lNroReg = CInt(Val(txNroReg.Text))
            F_FFHDR.FF_sCdLotac = Trim(txCdLotac.Text)
            F_FFHDR.FF_sCodHorario = Trim(txCdHor.Text)
            F_FFHDR.FF_nHsFisicas = If(VB6Methods.IsNumeric6(txHsFis.Text), CDbl(txHsFis.Text), 0)
            F_FFHDR.FF_nHsDia = If(VB6Methods.IsNumeric6(txHsDia.Text), CDbl(txHsDia.Text), 0)
            F_FFHDR.FF_iDepSF = CShort(Val(txDepSF.Text))
            F_FFHDR.FF_iDepIR = CShort(Val(txDepIR.Text))
            ' The multi-contract number is kept only while the box is checked; unchecked forces
            ' both fields to 0 whatever txNroMltCtr holds.
            If chkMCtr.Value = VBRUN.CheckBoxConstants.vbChecked Then
                F_FFHDR.FF_iMultiContr = 1
                F_FFHDR.FF_lNroMltContr = CInt(Val(txNroMltCtr.Text))
            Else
                F_FFHDR.FF_iMultiContr = 0
                F_FFHDR.FF_lNroMltContr = 0
            End If

            ' eSocial
            F_FFHDR.FF_iESIndMV = If(cbESIndMV.ListIndex < 0, 0, cbESIndMV.ItemData(cbESIndMV.ListIndex))
            ' Combo fields store the chosen item's ItemData, not its position; with no selection
            ' (ListIndex -1) they store 0.
            F_FFHDR.FF_iESIndSimples = If(cbESIndSimples.ListIndex < 0, 0, cbESIndSimples.ItemData(cbESIndSimples.ListIndex))
            F_FFHDR.FF_sESCodCateg = Trim(txESCodCateg.Text)
            F_FFHDR.FF_iESGrauExp = CShort(Val(txESGrauExp.Text))
            ' The checkbox is stored as 1 when checked and 0 otherwise.
            F_FFHDR.FF_iESremunSuc = If(chkESremunSuc.Value = VBRUN.CheckBoxConstants.vbChecked, 1, 0)

            ' Dados de origem (sucessão / transferência)
            F_FFHDR.FF_sCodEmpresaOrig = Trim(txCodEmpresaOrig.Text)
            ' The origin numbers follow the same Val and CShort/CInt rules as the current ones.
            F_FFHDR.FF_iNroFilialOrig = CShort(Val(txNroFilialOrig.Text))
            F_FFHDR.FF_sCdLotacOrig = Trim(txCdLotacOrig.Text)
            F_FFHDR.FF_iCodGpsOrig = CShort(Val(txCdGRPSOrig.Text))
            F_FFHDR.FF_sESCodCategOrig = Trim(txESCodCategOrig.Text)
            F_FFHDR.FF_sCodCargoOrig = Trim(txCdCargoOrig.Text)
            F_FFHDR.FF_lNroMatrOrig = CInt(Val(txNroMatricOrig.Text))
            ' Origin combos use the same ItemData rule, 0 when nothing is selected.
            F_FFHDR.FF_iESIndMVOrig = If(cbESIndMVOrig.ListIndex < 0, 0, cbESIndMVOrig.ItemData(cbESIndMVOrig.ListIndex))
            F_FFHDR.FF_iESIndSimplesOrig = If(cbESIndSimplesOrig.ListIndex < 0, 0, cbESIndSimplesOrig.ItemData(cbESIndSimplesOrig.ListIndex))
            F_FFHDR.FF_iESGrauExpOrig = CShort(Val(txESGrauExpOrig.Text))
            ' The origin vigência date follows the same IsDate6 rule, "" when the mask is not a
            ' valid date.
            F_FFHDR.FF_dDtInicVigenciaOrig = If(VB6Methods.IsDate6(txeDtInicVigenciaOrig.FormattedText), txeDtInicVigenciaOrig.FormattedText, "")
        End If

Libera:
        ' Both objects are released on every path, since the error handler resumes here too.
        oCargoClasse = Nothing
        oTabSal = Nothing
        Exit Sub

Trata_Erro:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Cabeçalho da Ficha", 0)
        ' Resume Libera clears the error and finishes the unload; Cancel is never set, so the form
        ' still closes.
        Resume Libera
    End Sub

End Class
