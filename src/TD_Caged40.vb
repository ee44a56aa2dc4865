''' <summary>
''' Defines four fixed-width record layouts. Each layout is a structure whose members are all Shared
''' FixedString fields, so every field exists once for the whole program and the structures carry no
''' instance data. Laid end to end in declaration order, the FixedString sizes of each layout add up
''' to exactly 240, and each layout ends with a filler sized to reach that total. Because the
''' storage is shared, one record must be filled and used before the next one overwrites the same
''' fields. TD_Caged40_C and TD_Caged40_CPortExmToxic use the same member names but keep separate
''' storage.
''' </summary>
Friend Structure TD_Caged40_A

  Public Shared cgaTpReg As New FixedString(1)
  Public Shared cgaTpLayout As New FixedString(5)
  Public Shared cgaFiller0 As New FixedString(2)
  Public Shared cgaMeio As New FixedString(1)
  Public Shared cgaMes As New FixedString(2)
  Public Shared cgaAno As New FixedString(4)
  Public Shared cgaAltera As New FixedString(1)
  ''' <summary>
  ''' The sizes before this field add up to 16 (1+5+2+1+2+4+1), so it takes columns 17–21. NumSeq
  ''' takes the same columns in the B and C layouts, where TpReg, TpIdent and Identif also total 16
  ''' (1+1+14).
  ''' </summary>
  Public Shared cgaNumSeq As New FixedString(5)
  Public Shared cgaTpIdent As New FixedString(1)
  Public Shared cgaIdentif As New FixedString(14)
  Public Shared cgaNomEmp As New FixedString(35)
  Public Shared cgaEndEmp As New FixedString(40)
  Public Shared cgaCEP As New FixedString(8)
  Public Shared cgaEstado As New FixedString(2)
  Public Shared cgaDDD As New FixedString(4)
  Public Shared cgaFone As New FixedString(8)
  Public Shared cgaRamal As New FixedString(5)
  Public Shared cgaTotRegB As New FixedString(5)
  Public Shared cgaTotRegC As New FixedString(5)
  ''' <summary>
  ''' The fields above total 148, so 92 characters bring layout A to 240.
  ''' </summary>
  Public Shared cgaFiller1 As New FixedString(92)

End Structure ' TD_Caged40_A

Friend Structure TD_Caged40_B

  ''' <summary>
  ''' B and C start with the same 21 characters, with matching order and sizes: a one-character
  ''' TpReg, a one-character TpIdent, a 14-character Identif and a 5-character NumSeq.
  ''' </summary>
  Public Shared cgbTpReg As New FixedString(1)
  Public Shared cgbTpIdent As New FixedString(1)
  Public Shared cgbIdentif As New FixedString(14)
  Public Shared cgbNumSeq As New FixedString(5)
  Public Shared cgb1aDecla As New FixedString(1)
  Public Shared cgbAlteracao As New FixedString(1)
  Public Shared cgbCEP As New FixedString(8)
  Public Shared cgbFiller0 As New FixedString(5)
  Public Shared cgbNomEmp As New FixedString(40)
  Public Shared cgbEndEmp As New FixedString(40)
  Public Shared cgbBairro As New FixedString(20)
  Public Shared cgbEstado As New FixedString(2)
  Public Shared cgb1Dia As New FixedString(5)
  Public Shared cgbEmprPeqMicro As New FixedString(1)
  Public Shared cgbAtvEcSubClasse As New FixedString(7)
  Public Shared cgbDDD As New FixedString(4)
  Public Shared cgbFone As New FixedString(8)
  Public Shared cgbEmail As New FixedString(50)
  ''' <summary>
  ''' The fields above sum to 213, so this 27-character filler completes 240. To widen any B field
  ''' while keeping the total, take the same number of characters from this filler.
  ''' </summary>
  Public Shared cgbFiller1 As New FixedString(27)

End Structure ' TD_Caged40_B

Friend Structure TD_Caged40_C

  Public Shared cgcTpReg As New FixedString(1)
  Public Shared cgcTpIdent As New FixedString(1)
  Public Shared cgcIdentif As New FixedString(14)
  Public Shared cgcNumSeq As New FixedString(5)
  Public Shared cgcPisPasep As New FixedString(11)
  Public Shared cgcSexo As New FixedString(1)
  ''' <summary>
  ''' The birth date is split into separate day, month and year fields of 2, 2 and 4 characters
  ''' rather than one 8-character field. The admission date below uses the same split.
  ''' </summary>
  Public Shared cgcDiaNasc As New FixedString(2)
  Public Shared cgcMesNasc As New FixedString(2)
  Public Shared cgcAnoNasc As New FixedString(4)
  Public Shared cgcInstrucao As New FixedString(2)
  Public Shared cgcFiller0 As New FixedString(4)
  Public Shared cgcRemuneracao As New FixedString(8)
  Public Shared cgcHorTrab As New FixedString(2)
  Public Shared cgcAdmDia As New FixedString(2)
  Public Shared cgcAdmMes As New FixedString(2)
  Public Shared cgcAdmAno As New FixedString(4)
  Public Shared cgcTpMovto As New FixedString(2)
  Public Shared cgcDiaDemis As New FixedString(2)
  Public Shared cgcNomeFunc As New FixedString(40)
  Public Shared cgcNrCart As New FixedString(8)
  Public Shared cgcSrCart As New FixedString(4)
  Public Shared cgcFiller1 As New FixedString(7)
  Public Shared cgcRacaCor As New FixedString(1)
  Public Shared cgcDeficFisico As New FixedString(1)
  Public Shared cgcCBO2002 As New FixedString(6)
  Public Shared cgcAprendiz As New FixedString(1)
  Public Shared cgcUfCart As New FixedString(2)
  Public Shared cgcTipoDefic As New FixedString(1)
  Public Shared cgcCPF As New FixedString(11)
  Public Shared cgcCEP As New FixedString(8)
  Public Shared cgcFiller2 As New FixedString(81)

End Structure ' TD_Caged40_C

''' <summary>
''' The first 30 fields match TD_Caged40_C in order and size, through cgcCEP ending at column 159.
''' They are separate Shared storage, though, so values set on TD_Caged40_C do not appear here.
''' </summary>
Friend Structure TD_Caged40_CPortExmToxic
  Public Shared cgcTpReg As New FixedString(1)
  Public Shared cgcTpIdent As New FixedString(1)
  Public Shared cgcIdentif As New FixedString(14)
  Public Shared cgcNumSeq As New FixedString(5)
  Public Shared cgcPisPasep As New FixedString(11)
  Public Shared cgcSexo As New FixedString(1)
  Public Shared cgcDiaNasc As New FixedString(2)
  Public Shared cgcMesNasc As New FixedString(2)
  Public Shared cgcAnoNasc As New FixedString(4)
  Public Shared cgcInstrucao As New FixedString(2)
  Public Shared cgcFiller0 As New FixedString(4)
  Public Shared cgcRemuneracao As New FixedString(8)
  Public Shared cgcHorTrab As New FixedString(2)
  Public Shared cgcAdmDia As New FixedString(2)
  Public Shared cgcAdmMes As New FixedString(2)
  Public Shared cgcAdmAno As New FixedString(4)
  Public Shared cgcTpMovto As New FixedString(2)
  Public Shared cgcDiaDemis As New FixedString(2)
  Public Shared cgcNomeFunc As New FixedString(40)
  Public Shared cgcNrCart As New FixedString(8)
  Public Shared cgcSrCart As New FixedString(4)
  Public Shared cgcFiller1 As New FixedString(7)
  Public Shared cgcRacaCor As New FixedString(1)
  Public Shared cgcDeficFisico As New FixedString(1)
  Public Shared cgcCBO2002 As New FixedString(6)
  Public Shared cgcAprendiz As New FixedString(1)
  Public Shared cgcUfCart As New FixedString(2)
  Public Shared cgcTipoDefic As New FixedString(1)
  Public Shared cgcCPF As New FixedString(11)
  Public Shared cgcCEP As New FixedString(8)
  ''' <summary>
  ''' These ten fields take 54 characters (17+2+2+4+14+2+10+1+1+1) out of the 81 that are filler in
  ''' TD_Caged40_C. That leaves 27 for cgcFiller2, so this layout still totals 240.
  ''' </summary>
  Public Shared cgcCodExame As New FixedString(17)
  Public Shared cgcDiaExame As New FixedString(2)
  Public Shared cgcMesExame As New FixedString(2)
  Public Shared cgcAnoExame As New FixedString(4)
  Public Shared cgcCnpjLab As New FixedString(14)
  Public Shared cgcUfLab As New FixedString(2)
  Public Shared cgcCRM As New FixedString(10)
  Public Shared cgcTrabParcial As New FixedString(1)
  Public Shared cgcTeletrabalho As New FixedString(1)
  Public Shared cgcTrabIntermitente As New FixedString(1)
  Public Shared cgcFiller2 As New FixedString(27)
End Structure
