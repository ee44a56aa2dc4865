''' <summary>
''' Defines seven fixed-width record layouts, one structure per record type. Laid end to end in
''' declaration order, the FixedString sizes of each layout add up to 360, and every layout ends
''' with a one-character FinalLin. All members are Shared, so each field exists once program-wide,
''' and a record's values must be used before the next record of the same type is filled. The first
''' 53 characters follow a common boundary in every layout. Records 40, 41 and 42 share an
''' eight-field prefix of the same sizes. Records 00 and 90 cover columns 3–53 with one 51-character
''' field, and record 10 pads its identification with a 36-character filler to reach column 53.
''' </summary>
Friend Structure TD_Grrf00
  Public Shared grr00TpReg As New FixedString(2)
  Public Shared grr00Fill1 As New FixedString(51)
  Public Shared grr00TpRemessa As New FixedString(1)
  Public Shared grr00TpResp As New FixedString(1)
  Public Shared grr00NrResp As New FixedString(14)
  Public Shared grr00EmpResp As New FixedString(30)
  Public Shared grr00Contato As New FixedString(20)
  Public Shared grr00Lograd As New FixedString(50)
  Public Shared grr00Bairro As New FixedString(20)
  Public Shared grr00CdCep As New FixedString(8)
  Public Shared grr00Cidade As New FixedString(20)
  Public Shared grr00UF As New FixedString(2)
  Public Shared grr00Telef As New FixedString(12)
  Public Shared grr00EMail As New FixedString(60)
  Public Shared grr00DtRecGrrf As New FixedString(8)
  ''' <summary>
  ''' The fields above total 299, so this 60-character filler plus FinalLin bring record 00 to 360.
  ''' </summary>
  Public Shared grr00Fill2 As New FixedString(60)
  Public Shared grr00FinalLin As New FixedString(1)

End Structure ' TD_Grrf00

Friend Structure TD_Grrf10
  Public Shared grr10TpReg As New FixedString(2)
  Public Shared grr10TpInscr As New FixedString(1)
  Public Shared grr10NrInscr As New FixedString(14)
  ''' <summary>
  ''' The fields before this one total 17 characters (2+1+14), so this 36-character filler ends at
  ''' column 53 and the 40-character name begins at column 54.
  ''' </summary>
  Public Shared grr10Fill1 As New FixedString(36)
  Public Shared grr10NoEmp As New FixedString(40)
  Public Shared grr10Lograd As New FixedString(50)
  Public Shared grr10Bairro As New FixedString(20)
  Public Shared grr10CdCep As New FixedString(8)
  Public Shared grr10Cidade As New FixedString(20)
  Public Shared grr10UF As New FixedString(2)
  Public Shared grr10Telef As New FixedString(12)
  Public Shared grr10AtvEc As New FixedString(7)
  Public Shared grr10Simples As New FixedString(1)
  Public Shared grr10FPAS As New FixedString(3)
  ''' <summary>
  ''' The fields above total 216, so 143 characters of filler plus the final character reach 360.
  ''' </summary>
  Public Shared grr10Fill2 As New FixedString(143)
  Public Shared grr10FinalLin As New FixedString(1)

End Structure ' TD_Grrf10

Friend Structure TD_Grrf40
  ''' <summary>
  ''' The eight fields from TpReg to CatTrab total 53 characters (2+1+14+1+14+11+8+2). They repeat
  ''' with the same sizes and order in records 41 and 42, so the record-specific fields always start
  ''' at column 54.
  ''' </summary>
  Public Shared grr40TpReg As New FixedString(2)
  Public Shared grr40TpInscr As New FixedString(1)
  Public Shared grr40NrInscr As New FixedString(14)
  Public Shared grr40TpInscrTom As New FixedString(1)
  Public Shared grr40NrInscrTom As New FixedString(14)
  Public Shared grr40NrFun As New FixedString(11)
  Public Shared grr40DtAdm As New FixedString(8)
  Public Shared grr40CatTrab As New FixedString(2)
  Public Shared grr40NoFun As New FixedString(70)
  Public Shared grr40NCart As New FixedString(7)
  Public Shared grr40SCart As New FixedString(5)
  Public Shared grr40Sexo As New FixedString(1)
  Public Shared grr40GrauInstr As New FixedString(2)
  Public Shared grr40DtNas As New FixedString(8)
  Public Shared grr40QtdeHorSemanal As New FixedString(2)
  Public Shared grr40CodCBO As New FixedString(6)
  Public Shared grr40DtOpc As New FixedString(8)
  Public Shared grr40CodMov As New FixedString(2)
  Public Shared grr40DtMov As New FixedString(8)
  Public Shared grr40CodSaque As New FixedString(3)
  Public Shared grr40IndAvisoPrevio As New FixedString(1)
  Public Shared grr40DtInicioAvPrevio As New FixedString(8)
  Public Shared grr40ReposVaga As New FixedString(1)
  Public Shared grr40DtHomologDissidio As New FixedString(8)
  Public Shared grr40ValorDissidio As New FixedString(15)
  Public Shared grr40RemMesAntResc As New FixedString(15)
  Public Shared grr40RemMesResc As New FixedString(15)
  Public Shared grr40AvPrevIndenizado As New FixedString(15)
  Public Shared grr40IndPensao As New FixedString(1)
  Public Shared grr40PercPensao As New FixedString(5)
  Public Shared grr40ValorPensao As New FixedString(15)
  Public Shared grr40CPF As New FixedString(11)
  Public Shared grr40Banco As New FixedString(3)
  Public Shared grr40Agencia As New FixedString(4)
  Public Shared grr40ContaBancaria As New FixedString(13)
  ''' <summary>
  ''' The fields above total 320, so 39 characters of filler plus FinalLin reach 360.
  ''' </summary>
  Public Shared grr40SaldoFinsResc As New FixedString(15)
  Public Shared grr40Fill2 As New FixedString(39)
  Public Shared grr40FinalLin As New FixedString(1)

End Structure ' TD_Grrf40

Friend Structure TD_Grrf41
  Public Shared grr41TpReg As New FixedString(2)
  Public Shared grr41TpInscr As New FixedString(1)
  Public Shared grr41NrInscr As New FixedString(14)
  Public Shared grr41TpInscrTom As New FixedString(1)
  Public Shared grr41NrInscrTom As New FixedString(14)
  Public Shared grr41NrFun As New FixedString(11)
  Public Shared grr41DtAdm As New FixedString(8)
  Public Shared grr41CatTrab As New FixedString(2)
  ''' <summary>
  ''' Each 2-character count field in this record (with a D, Dias or Avos prefix) sits directly
  ''' before its 15-character V field. QHorasExtras is the only 3-character count, and VFerVenc has
  ''' no count before it.
  ''' </summary>
  Public Shared grr41DSaldoSalario As New FixedString(2)
  Public Shared grr41VSaldoSalario As New FixedString(15)
  Public Shared grr41Avos13Sal As New FixedString(2)
  Public Shared grr41V13Sal As New FixedString(15)
  Public Shared grr41Avos13SalIndenizado As New FixedString(2)
  Public Shared grr41V13SalIndenizado As New FixedString(15)
  Public Shared grr41VFerVenc As New FixedString(15)
  Public Shared grr41AvosFerProp As New FixedString(2)
  Public Shared grr41VFerProp As New FixedString(15)
  Public Shared grr41V13SalFerias As New FixedString(15)
  Public Shared grr41DiasSalFamilia As New FixedString(2)
  Public Shared grr41VSalFamilia As New FixedString(15)
  Public Shared grr41VAdcNoturno As New FixedString(15)
  Public Shared grr41VComissao As New FixedString(15)
  Public Shared grr41VGratificacao As New FixedString(15)
  Public Shared grr41QHorasExtras As New FixedString(3)
  Public Shared grr41VHorasExtras As New FixedString(15)
  Public Shared grr41VAdcInsPeric As New FixedString(15)
  Public Shared grr41VDedPrevid As New FixedString(15)
  Public Shared grr41VDedPrevid13 As New FixedString(15)
  Public Shared grr41VDedAdtos As New FixedString(15)
  Public Shared grr41VDedIRRF As New FixedString(15)
  ''' <summary>
  ''' From column 53, the body fields add 253 characters, reaching 306. This 53-character filler and
  ''' FinalLin then close the record at 360.
  ''' </summary>
  Public Shared grr41Fill2 As New FixedString(53)
  Public Shared grr41FinalLin As New FixedString(1)

End Structure ' TD_Grrf41

Friend Structure TD_Grrf42
  Public Shared grr42TpReg As New FixedString(2)
  Public Shared grr42TpInscr As New FixedString(1)
  Public Shared grr42NrInscr As New FixedString(14)
  Public Shared grr42TpInscrTom As New FixedString(1)
  Public Shared grr42NrInscrTom As New FixedString(14)
  Public Shared grr42NrFun As New FixedString(11)
  Public Shared grr42DtAdm As New FixedString(8)
  Public Shared grr42CatTrab As New FixedString(2)
  ''' <summary>
  ''' Seven name/value pairs of 15+15 characters, four under Cred and three under Ded, fill columns
  ''' 54–263 (7 × 30 = 210).
  ''' </summary>
  Public Shared grr42DenCred1 As New FixedString(15)
  Public Shared grr42VlrCred1 As New FixedString(15)
  Public Shared grr42DenCred2 As New FixedString(15)
  Public Shared grr42VlrCred2 As New FixedString(15)
  Public Shared grr42DenCred3 As New FixedString(15)
  Public Shared grr42VlrCred3 As New FixedString(15)
  Public Shared grr42DenCred4 As New FixedString(15)
  Public Shared grr42VlrCred4 As New FixedString(15)
  Public Shared grr42DenDed1 As New FixedString(15)
  Public Shared grr42VlrDed1 As New FixedString(15)
  Public Shared grr42DenDed2 As New FixedString(15)
  Public Shared grr42VlrDed2 As New FixedString(15)
  Public Shared grr42DenDed3 As New FixedString(15)
  Public Shared grr42VlrDed3 As New FixedString(15)
  ''' <summary>
  ''' This 96-character filler plus FinalLin take the record from 263 to 360.
  ''' </summary>
  Public Shared grr42Fill2 As New FixedString(96)
  Public Shared grr42FinalLin As New FixedString(1)

End Structure ' TD_Grrf42

Friend Structure TD_Grrf90
  Public Shared grr90TpReg As New FixedString(2)
  ''' <summary>
  ''' Together with the 2-character TpReg, this 51-character field spans the same first 53 columns
  ''' as the shared prefix of the other records.
  ''' </summary>
  Public Shared grr90MarcaFin As New FixedString(51)
  ''' <summary>
  ''' This 306-character filler after column 53 leaves FinalLin at column 360.
  ''' </summary>
  Public Shared grr90Fill2 As New FixedString(306)
  Public Shared grr90FinalLin As New FixedString(1)

End Structure ' TD_Grrf90
