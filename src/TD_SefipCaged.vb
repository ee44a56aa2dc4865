''' <summary>
''' Declares fixed-width field layouts: one for employee data and one per record kind of the SEFIP
''' and CAGED files. Each field is a FixedString created with its width. Every field is Shared, so
''' each structure has a single program-wide copy of its fields rather than one per instance. A
''' value written while building one record therefore stays in place for the next record of the same
''' type until it is overwritten, so code that fills several records in turn has to set every field
''' each time. The widths of every SEFIP layout add up to 360, ending with a one-character FinalLin
''' field, and the widths of every CAGED layout add up to 150.
''' </summary>
Structure Funcionario
    ''' <summary>
    ''' The widths in this layout add up to 535, and unlike the SEFIP and CAGED layouts it has no
    ''' record-type field. Competencia is 7 wide, one more than sfp00Compet (6) in both SEFIP header
    ''' layouts.
    ''' </summary>
    Shared Competencia As New FixedString(7)
    Shared CodEmpresa As New FixedString(7)
    Shared NomeEmpresa As New FixedString(60)
    Shared CodFilial As New FixedString(6)
    Shared NomeFilial As New FixedString(40)
    Shared CodLotacao As New FixedString(17)
    Shared NomeLotacao As New FixedString(30)
    ''' <summary>
    ''' matricula is 10 wide, one narrower than sfp13MtFun and sfp30MtFun (11). NomeFunc is 50 wide,
    ''' between the 40-wide names of the two-digit SEFIP layouts and CAGED and the 70-wide names of
    ''' the 4xx layouts.
    ''' </summary>
    Shared matricula As New FixedString(10)
    Shared NomeFunc As New FixedString(50)
    ''' <summary>
    ''' Dates here are 10 wide. SEFIP dates such as sfp30DtAdm and sfp30DtNas are 8 wide, and CAGED
    ''' splits dates into separate day, month and year fields, so a date held here does not drop
    ''' into those layouts unchanged.
    ''' </summary>
    Shared DtAdmissao As New FixedString(10)
    Shared CodCargo As New FixedString(8)
    Shared NomeCargo As New FixedString(40)
    Shared TipoSalario As New FixedString(10)
    ''' <summary>
    ''' The five fields from SalarioHora to TotSalario are each 14 wide. SEFIP money fields are 15
    ''' wide in the 4xx layouts and mostly 17 in the two-digit ones, while cgcRemuneracao is only 8.
    ''' </summary>
    Shared SalarioHora As New FixedString(14)
    Shared SalarioCont As New FixedString(14)
    Shared Periculosidade As New FixedString(14)
    Shared Producao As New FixedString(14)
    Shared TotSalario As New FixedString(14)
    Shared SitAtu As New FixedString(8)
    Shared DenSit As New FixedString(30)
    Shared dtIniSit As New FixedString(10)
    Shared dtFimSit As New FixedString(10)
    Shared DtNascimento As New FixedString(10)
    Shared DtAqsFerias As New FixedString(10)
    Shared DtUltReaj As New FixedString(10)
    ''' <summary>
    ''' Each of the two blocks (DtUltReaj..MtUltReaj and DtPenReaj..MtPenReaj) runs 10 + 6 + 30, so
    ''' each takes 46 characters.
    ''' </summary>
    Shared PcUltReaj As New FixedString(6)
    Shared MtUltReaj As New FixedString(30)
    Shared DtPenReaj As New FixedString(10)
    Shared PcPenReaj As New FixedString(6)
    Shared MtPenReaj As New FixedString(30)
End Structure
''' <summary>
''' Header layout of the 400 series. sfp00TpReg (2) and sfp00Fill1 (51) take positions 1 to 53, so
''' sfp00TpRemessa is at 54 and sfp00TpResp at 55. Compared with TD_Sefip00 it adds four fields (1 +
''' 1 + 1 + 14 = 17) and widens Fill1 by 2. Its trailing filler shrinks by the same 19, from 37 to
''' 18, to keep the 360 total.
''' </summary>
Structure TD_Sefip400
    Shared sfp00TpReg As New FixedString(2)
    Shared sfp00Fill1 As New FixedString(51)
    Shared sfp00TpRemessa As New FixedString(1)
    Shared sfp00TpResp As New FixedString(1)
    Shared sfp00NrResp As New FixedString(14)
    Shared sfp00EmpResp As New FixedString(30)
    Shared sfp00Contato As New FixedString(20)
    Shared sfp00Lograd As New FixedString(50)
    Shared sfp00Bairro As New FixedString(20)
    Shared sfp00CdCep As New FixedString(8)
    Shared sfp00Cidade As New FixedString(20)
    Shared sfp00UF As New FixedString(2)
    Shared sfp00Telef As New FixedString(12)
    Shared sfp00EMail As New FixedString(60)
    Shared sfp00Compet As New FixedString(6)
    Shared sfp00CodRec As New FixedString(3)
    Shared sfp00IdRecFgts As New FixedString(1)
    Shared sfp00ModParcel As New FixedString(1)
    ''' <summary>
    ''' Dates in the SEFIP layouts are 8 wide, as sfp00DtRecFgts and sfp00DtRecGrps are here.
    ''' </summary>
    Shared sfp00DtRecFgts As New FixedString(8)
    Shared sfp00IdRecGrps As New FixedString(1)
    Shared sfp00DtRecGrps As New FixedString(8)
    Shared sfp00IndiceRecGrps As New FixedString(7)
    Shared sfp00TpInscrFornec As New FixedString(1)
    Shared sfp00InscrFornec As New FixedString(14)
    Shared sfp00Fill2 As New FixedString(18)
    ''' <summary>
    ''' This one-character field takes the content from 359 to 360 positions. Every SEFIP layout in
    ''' this file closes the same way.
    ''' </summary>
    Shared sfp00FinalLin As New FixedString(1)
End Structure
''' <summary>
''' sfp10TpReg, sfp10TpInscr, sfp10NrInscr and sfp10Fill1 fill positions 1 to 53 (2+1+14+36), the
''' same span the 400 header gives to its type and filler, so sfp10NoEmp starts at 54.
''' </summary>
Structure TD_Sefip410
    Shared sfp10TpReg As New FixedString(2)
    Shared sfp10TpInscr As New FixedString(1)
    Shared sfp10NrInscr As New FixedString(14)
    Shared sfp10Fill1 As New FixedString(36)
    Shared sfp10NoEmp As New FixedString(40)
    Shared sfp10Lograd As New FixedString(50)
    Shared sfp10Bairro As New FixedString(20)
    Shared sfp10CdCep As New FixedString(8)
    Shared sfp10Cidade As New FixedString(20)
    Shared sfp10UF As New FixedString(2)
    Shared sfp10Telef As New FixedString(12)
    Shared sfp10IdAltEnder As New FixedString(1)
    ''' <summary>
    ''' sfp10AtvEc is 7 wide here against 5 in TD_Sefip10, one of several width differences between
    ''' the two families.
    ''' </summary>
    Shared sfp10AtvEc As New FixedString(7)
    Shared sfp10IdAltAtvEc As New FixedString(1)
    Shared sfp10AliqSAT As New FixedString(2)
    Shared sfp10CdCen As New FixedString(1)
    Shared sfp10Simples As New FixedString(1)
    Shared sfp10FPAS As New FixedString(3)
    Shared sfp10Terc As New FixedString(4)
    Shared sfp10CodGPS As New FixedString(4)
    Shared sfp10IsencaoFilantr As New FixedString(5)
    ''' <summary>
    ''' The three 15-wide values and the 14-wide sfp10VlrDevPrev have no equivalents in TD_Sefip10,
    ''' which keeps a single 17-wide sfp10SalFam.
    ''' </summary>
    Shared sfp10SalFam As New FixedString(15)
    Shared sfp10SalMater As New FixedString(15)
    Shared sfp10ContrDesc As New FixedString(15)
    Shared sfp10IdVlrNP As New FixedString(1)
    Shared sfp10VlrDevPrev As New FixedString(14)
    Shared sfp10Banco As New FixedString(3)
    Shared sfp10Agencia As New FixedString(4)
    Shared sfp10CtaCorrente As New FixedString(9)
    ''' <summary>
    ''' The two trailing fillers, 45 and 4, together cover positions 311 to 359.
    ''' </summary>
    Shared sfp10Fill2 As New FixedString(45)
    Shared sfp10Fill3 As New FixedString(4)
    Shared sfp10FinalLin As New FixedString(1)
End Structure
''' <summary>
''' Uses the same 53-position prefix as TD_Sefip410. With its values 15 wide, sfp12Ded13LicMat
''' occupies positions 54 to 68 and sfp12RecEvento 69 to 83.
''' </summary>
Structure TD_Sefip412
    Shared sfp12TpReg As New FixedString(2)
    Shared sfp12TpInscr As New FixedString(1)
    Shared sfp12NrInscr As New FixedString(14)
    Shared sfp12Fill1 As New FixedString(36)
    Shared sfp12Ded13LicMat As New FixedString(15)
    Shared sfp12RecEvento As New FixedString(15)
    Shared sfp12IdOrigemRec As New FixedString(1)
    Shared sfp12ComProdRurPF As New FixedString(15)
    Shared sfp12ComProdRurPJ As New FixedString(15)
    ''' <summary>
    ''' sfp12OutrInfProc (11) plus sfp12OutrInfProcAno (4) span 15 positions, matching the single
    ''' 15-wide sfp12OutrInfProc in TD_Sefip12.
    ''' </summary>
    Shared sfp12OutrInfProc As New FixedString(11)
    Shared sfp12OutrInfProcAno As New FixedString(4)
    Shared sfp12OutrInfVara As New FixedString(5)
    Shared sfp12OutrInfPerIn As New FixedString(6)
    ''' <summary>
    ''' The period fields here are 6 wide, the same width as sfp00Compet in the header.
    ''' </summary>
    Shared sfp12OutrInfPerFim As New FixedString(6)
    Shared sfp12CompValor As New FixedString(15)
    Shared sfp12CompPerIn As New FixedString(6)
    Shared sfp12CompPerFim As New FixedString(6)
    Shared sfp12RecCompAntSeg As New FixedString(15)
    Shared sfp12RecCompAntOutr As New FixedString(15)
    Shared sfp12RecCompAntCPRINSS As New FixedString(15)
    Shared sfp12RecCompAntCPROutr As New FixedString(15)
    Shared sfp12RecCompAntREDPINSS As New FixedString(15)
    Shared sfp12ParcelFGTSCatA As New FixedString(15)
    Shared sfp12ParcelFGTSCatB As New FixedString(15)
    Shared sfp12ParcelFGTSRec As New FixedString(15)
    Shared sfp12VlrPgCoop As New FixedString(15)
    Shared sfp12Fill2 As New FixedString(45)
    Shared sfp12Fill3 As New FixedString(6)
    Shared sfp12FinalLin As New FixedString(1)
End Structure
''' <summary>
''' After the 53-position prefix, sfp13NrFun starts at 54. Both sfp13NoFun and sfp13NvCon are 70
''' wide, and a 94-wide filler brings the content to 359.
''' </summary>
Structure TD_Sefip413
    Shared sfp13TpReg As New FixedString(2)
    Shared sfp13TpInscr As New FixedString(1)
    Shared sfp13NrInscr As New FixedString(14)
    Shared sfp13Fill1 As New FixedString(36)
    Shared sfp13NrFun As New FixedString(11)
    Shared sfp13DtAdm As New FixedString(8)
    Shared sfp13CatTrab As New FixedString(2)
    Shared sfp13MtFun As New FixedString(11)
    Shared sfp13NCart As New FixedString(7)
    Shared sfp13SCart As New FixedString(5)
    Shared sfp13NoFun As New FixedString(70)
    Shared sfp13CdEmp As New FixedString(14)
    Shared sfp13CdFun As New FixedString(11)
    Shared sfp13CdAlt As New FixedString(3)
    Shared sfp13NvCon As New FixedString(70)
    Shared sfp13Fill2 As New FixedString(94)
    Shared sfp13FinalLin As New FixedString(1)
End Structure
''' <summary>
''' Keeps TD_Sefip413's prefix and its sfp14NrFun, sfp14DtAdm, sfp14CatTrab order, then the 70-wide
''' name. The address-like fields from sfp14Ender to sfp14Estad run from position 157 to 256 before
''' the 103-wide filler.
''' </summary>
Structure TD_Sefip414
    Shared sfp14TpReg As New FixedString(2)
    Shared sfp14TpInscr As New FixedString(1)
    Shared sfp14NrInscr As New FixedString(14)
    Shared sfp14Fill1 As New FixedString(36)
    Shared sfp14NrFun As New FixedString(11)
    Shared sfp14DtAdm As New FixedString(8)
    Shared sfp14CatTrab As New FixedString(2)
    Shared sfp14NoFun As New FixedString(70)
    Shared sfp14NCart As New FixedString(7)
    Shared sfp14SCart As New FixedString(5)
    Shared sfp14Ender As New FixedString(50)
    Shared sfp14Bairr As New FixedString(20)
    Shared sfp14CdCep As New FixedString(8)
    Shared sfp14Cidad As New FixedString(20)
    Shared sfp14Estad As New FixedString(2)
    Shared sfp14Fill2 As New FixedString(103)
    Shared sfp14FinalLin As New FixedString(1)
End Structure
''' <summary>
''' Here the 53 positions are sfp20TpInscr/sfp20NrInscr, then sfp20TpInscrTom/sfp20NrInscrTom and a
''' 21-wide filler (2+1+14+1+14+21). sfp20NoEmpTom therefore starts at 54, as sfp10NoEmp does in
''' TD_Sefip410.
''' </summary>
Structure TD_Sefip420
    Shared sfp20TpReg As New FixedString(2)
    Shared sfp20TpInscr As New FixedString(1)
    Shared sfp20NrInscr As New FixedString(14)
    Shared sfp20TpInscrTom As New FixedString(1)
    Shared sfp20NrInscrTom As New FixedString(14)
    Shared sfp20Fill1 As New FixedString(21)
    Shared sfp20NoEmpTom As New FixedString(40)
    Shared sfp20Lograd As New FixedString(50)
    Shared sfp20Bairro As New FixedString(20)
    Shared sfp20CdCep As New FixedString(8)
    Shared sfp20Cidade As New FixedString(20)
    Shared sfp20UF As New FixedString(2)
    Shared sfp20CodGPS As New FixedString(4)
    Shared sfp20SalFam As New FixedString(15)
    Shared sfp20ContrDesc As New FixedString(15)
    Shared sfp20IdVlrNP As New FixedString(1)
    Shared sfp20VlrDevPrev As New FixedString(14)
    Shared sfp20VlrRetTom As New FixedString(15)
    Shared sfp20VlrFatTom As New FixedString(15)
    Shared sfp20Fill2 As New FixedString(45)
    ''' <summary>
    ''' The two trailing fillers, 45 and 42, cover positions 273 to 359.
    ''' </summary>
    Shared sfp20Fill3 As New FixedString(42)
    Shared sfp20FinalLin As New FixedString(1)
End Structure
''' <summary>
''' Has the same 53-position prefix as TD_Sefip420. Its eight value and period fields end at
''' position 155, and the 204-wide filler runs to 359.
''' </summary>
Structure TD_Sefip421
    Shared sfp21TpReg As New FixedString(2)
    Shared sfp21TpInscr As New FixedString(1)
    Shared sfp21NrInscr As New FixedString(14)
    Shared sfp21TpInscrTom As New FixedString(1)
    Shared sfp21NrInscrTom As New FixedString(14)
    Shared sfp21Fill1 As New FixedString(21)
    Shared sfp21CompValor As New FixedString(15)
    Shared sfp21CompPerIn As New FixedString(6)
    Shared sfp21CompPerFim As New FixedString(6)
    Shared sfp21RecCompAntSeg As New FixedString(15)
    Shared sfp21RecCompAntOutr As New FixedString(15)
    Shared sfp21ParcelFGTSCatA As New FixedString(15)
    Shared sfp21ParcelFGTSCatB As New FixedString(15)
    Shared sfp21ParcelFGTSRec As New FixedString(15)
    Shared sfp21Fill2 As New FixedString(204)
    Shared sfp21FinalLin As New FixedString(1)
End Structure
''' <summary>
''' There is no Fill1 here. The employee fields start at position 33 right after the two key pairs,
''' and sfp30NrFun, sfp30DtAdm and sfp30CatTrab end at 53, so sfp30NoFun still begins at 54.
''' </summary>
Structure TD_Sefip430
    Shared sfp30TpReg As New FixedString(2)
    Shared sfp30TpInscr As New FixedString(1)
    Shared sfp30NrInscr As New FixedString(14)
    Shared sfp30TpInscrTom As New FixedString(1)
    Shared sfp30NrInscrTom As New FixedString(14)
    Shared sfp30NrFun As New FixedString(11)
    Shared sfp30DtAdm As New FixedString(8)
    Shared sfp30CatTrab As New FixedString(2)
    Shared sfp30NoFun As New FixedString(70)
    Shared sfp30MtFun As New FixedString(11)
    Shared sfp30NCart As New FixedString(7)
    Shared sfp30SCart As New FixedString(5)
    Shared sfp30DtOpc As New FixedString(8)
    Shared sfp30DtNas As New FixedString(8)
    ''' <summary>
    ''' sfp30CodCBO is 5 wide, like cgcCBO, while cgcCBO2002 is 6.
    ''' </summary>
    Shared sfp30CodCBO As New FixedString(5)
    ''' <summary>
    ''' The fields from here to sfp30Rem13SalPrevSoc are 15 wide, except the two-character
    ''' sfp30ClasseContr and sfp30Ocorrencia, and they end at position 261. A 98-wide filler
    ''' follows.
    ''' </summary>
    Shared sfp30LantaliaSem13 As New FixedString(15)
    Shared sfp30Lantalia13 As New FixedString(15)
    Shared sfp30ClasseContr As New FixedString(2)
    Shared sfp30Ocorrencia As New FixedString(2)
    Shared sfp30MultVinc As New FixedString(15)
    Shared sfp30RemBsCtrPrev As New FixedString(15)
    Shared sfp30BaseCalc13 As New FixedString(15)
    Shared sfp30Rem13SalPrevSoc As New FixedString(15)
    Shared sfp30Fill2 As New FixedString(98)
    Shared sfp30FinalLin As New FixedString(1)
End Structure
''' <summary>
''' Positions 1 to 123 match TD_Sefip430 field for field, up to the 70-wide name. sfp32CodMov,
''' sfp32DtMov and sfp32IdRecFGTS then take 124 to 134, and the 225-wide filler fills the rest.
''' </summary>
Structure TD_Sefip432
    Shared sfp32TpReg As New FixedString(2)
    Shared sfp32TpInscr As New FixedString(1)
    Shared sfp32NrInscr As New FixedString(14)
    Shared sfp32TpInscrTom As New FixedString(1)
    Shared sfp32NrInscrTom As New FixedString(14)
    Shared sfp32NrFun As New FixedString(11)
    Shared sfp32DtAdm As New FixedString(8)
    Shared sfp32CatTrab As New FixedString(2)
    Shared sfp32NoFun As New FixedString(70)
    Shared sfp32CodMov As New FixedString(2)
    Shared sfp32DtMov As New FixedString(8)
    Shared sfp32IdRecFGTS As New FixedString(1)
    Shared sfp32Fill2 As New FixedString(225)
    Shared sfp32FinalLin As New FixedString(1)
End Structure
''' <summary>
''' Only sfp90TpReg and sfp90MarcaFin carry data. Their 2 + 51 = 53 matches the 400-series prefix,
''' and 306 filler characters plus FinalLin complete the 360.
''' </summary>
Structure TD_Sefip490
    Shared sfp90TpReg As New FixedString(2)
    Shared sfp90MarcaFin As New FixedString(51)
    Shared sfp90Fill2 As New FixedString(306)
    Shared sfp90FinalLin As New FixedString(1)
End Structure
''' <summary>
''' Header of the two-digit family. Type and filler take 51 positions (2+49), and there is no
''' sfp00TpRemessa, so sfp00TpResp is at 52 instead of 55. These same-named fields are separate
''' Shared members of TD_Sefip00, so filling TD_Sefip400 leaves them untouched.
''' </summary>
Structure TD_Sefip00
    Shared sfp00TpReg As New FixedString(2)
    Shared sfp00Fill1 As New FixedString(49)
    Shared sfp00TpResp As New FixedString(1)
    Shared sfp00NrResp As New FixedString(14)
    Shared sfp00EmpResp As New FixedString(30)
    Shared sfp00Contato As New FixedString(20)
    Shared sfp00Lograd As New FixedString(50)
    Shared sfp00Bairro As New FixedString(20)
    Shared sfp00CdCep As New FixedString(8)
    Shared sfp00Cidade As New FixedString(20)
    Shared sfp00UF As New FixedString(2)
    Shared sfp00Telef As New FixedString(12)
    Shared sfp00EMail As New FixedString(60)
    Shared sfp00Compet As New FixedString(6)
    Shared sfp00CodRec As New FixedString(3)
    Shared sfp00IdRecFgts As New FixedString(1)
    Shared sfp00DtRecFgts As New FixedString(8)
    Shared sfp00IdRecGrps As New FixedString(1)
    Shared sfp00DtRecGrps As New FixedString(8)
    Shared sfp00IndiceRecGrps As New FixedString(7)
    Shared sfp00Fill2 As New FixedString(37)
    Shared sfp00FinalLin As New FixedString(1)
End Structure
''' <summary>
''' The prefix is 51 wide (2+1+14+34). Against TD_Sefip410, this layout adds sfp10CdEmp (14) after
''' sfp10CdCen, drops sfp10CodGPS, sfp10IsencaoFilantr and sfp10SalMater through sfp10VlrDevPrev,
''' and widens sfp10SalFam to 17.
''' </summary>
Structure TD_Sefip10
    Shared sfp10TpReg As New FixedString(2)
    Shared sfp10TpInscr As New FixedString(1)
    Shared sfp10NrInscr As New FixedString(14)
    Shared sfp10Fill1 As New FixedString(34)
    Shared sfp10NoEmp As New FixedString(40)
    Shared sfp10Lograd As New FixedString(50)
    Shared sfp10Bairro As New FixedString(20)
    Shared sfp10CdCep As New FixedString(8)
    Shared sfp10Cidade As New FixedString(20)
    Shared sfp10UF As New FixedString(2)
    Shared sfp10Telef As New FixedString(12)
    Shared sfp10IdAltEnder As New FixedString(1)
    Shared sfp10AtvEc As New FixedString(5)
    Shared sfp10IdAltAtvEc As New FixedString(1)
    Shared sfp10AliqSAT As New FixedString(2)
    Shared sfp10CdCen As New FixedString(1)
    Shared sfp10CdEmp As New FixedString(14)
    Shared sfp10Simples As New FixedString(1)
    Shared sfp10FPAS As New FixedString(3)
    Shared sfp10Terc As New FixedString(4)
    Shared sfp10SalFam As New FixedString(17)
    Shared sfp10Banco As New FixedString(3)
    Shared sfp10Agencia As New FixedString(4)
    Shared sfp10CtaCorrente As New FixedString(9)
    Shared sfp10Fill2 As New FixedString(91)
    Shared sfp10FinalLin As New FixedString(1)
End Structure
''' <summary>
''' Values are 17 wide here, 15 in TD_Sefip412. Starting after the 51-position prefix,
''' sfp12Ded13LicMat covers 52 to 68 and so ends where the 412 field does. This layout also adds the
''' 70-wide sfp12Observacoes.
''' </summary>
Structure TD_Sefip12
    Shared sfp12TpReg As New FixedString(2)
    Shared sfp12TpInscr As New FixedString(1)
    Shared sfp12NrInscr As New FixedString(14)
    Shared sfp12Fill1 As New FixedString(34)
    Shared sfp12Ded13LicMat As New FixedString(17)
    Shared sfp12RecEvento As New FixedString(17)
    Shared sfp12IdOrigemRec As New FixedString(1)
    Shared sfp12ComProdRurPF As New FixedString(17)
    Shared sfp12ComProdRurPJ As New FixedString(17)
    Shared sfp12Observacoes As New FixedString(70)
    Shared sfp12OutrInfProc As New FixedString(15)
    Shared sfp12OutrInfVara As New FixedString(5)
    Shared sfp12OutrInfPerIn As New FixedString(6)
    Shared sfp12OutrInfPerFim As New FixedString(6)
    Shared sfp12CompValor As New FixedString(17)
    Shared sfp12CompPerIn As New FixedString(6)
    Shared sfp12CompPerFim As New FixedString(6)
    Shared sfp12RecCompAntSeg As New FixedString(17)
    Shared sfp12RecCompAntEmp As New FixedString(17)
    Shared sfp12RecCompAntTerc As New FixedString(17)
    Shared sfp12RecCompAntDedFPAS As New FixedString(17)
    Shared sfp12RecCompAntPerIn As New FixedString(6)
    Shared sfp12RecCompAntPerFim As New FixedString(6)
    Shared sfp12Fill2 As New FixedString(28)
    Shared sfp12FinalLin As New FixedString(1)
End Structure
''' <summary>
''' Names are 40 wide instead of 70. sfp13CatTrab follows sfp13NoFun at positions 134 to 135,
''' whereas in TD_Sefip413 it follows sfp13DtAdm at 73 to 74, so the same field sits at different
''' offsets in the two families.
''' </summary>
Structure TD_Sefip13
    Shared sfp13TpReg As New FixedString(2)
    Shared sfp13TpInscr As New FixedString(1)
    Shared sfp13NrInscr As New FixedString(14)
    Shared sfp13Fill1 As New FixedString(34)
    Shared sfp13NrFun As New FixedString(11)
    Shared sfp13DtAdm As New FixedString(8)
    Shared sfp13MtFun As New FixedString(11)
    Shared sfp13NCart As New FixedString(7)
    Shared sfp13SCart As New FixedString(5)
    Shared sfp13NoFun As New FixedString(40)
    Shared sfp13CatTrab As New FixedString(2)
    Shared sfp13CdEmp As New FixedString(14)
    Shared sfp13CdFun As New FixedString(11)
    Shared sfp13CdAlt As New FixedString(3)
    Shared sfp13NvCon As New FixedString(40)
    Shared sfp13Fill2 As New FixedString(156)
    Shared sfp13FinalLin As New FixedString(1)
End Structure
''' <summary>
''' sfp14NoFun (40) comes before sfp14CatTrab here, putting sfp14Ender at 125 to 174 instead of 157
''' to 206 as in TD_Sefip414. The 135-wide filler takes up the difference.
''' </summary>
Structure TD_Sefip14
    Shared sfp14TpReg As New FixedString(2)
    Shared sfp14TpInscr As New FixedString(1)
    Shared sfp14NrInscr As New FixedString(14)
    Shared sfp14Fill1 As New FixedString(34)
    Shared sfp14NrFun As New FixedString(11)
    Shared sfp14DtAdm As New FixedString(8)
    Shared sfp14NoFun As New FixedString(40)
    Shared sfp14CatTrab As New FixedString(2)
    Shared sfp14NCart As New FixedString(7)
    Shared sfp14SCart As New FixedString(5)
    Shared sfp14Ender As New FixedString(50)
    Shared sfp14Bairr As New FixedString(20)
    Shared sfp14CdCep As New FixedString(8)
    Shared sfp14Cidad As New FixedString(20)
    Shared sfp14Estad As New FixedString(2)
    Shared sfp14Fill2 As New FixedString(135)
    Shared sfp14FinalLin As New FixedString(1)
End Structure
''' <summary>
''' The 51 positions end with a 19-wide filler after sfp20NrInscrTom (2+1+14+1+14+19). Of the
''' values, only sfp20SalFam (17) remains, and a 70-wide sfp20Observacoes sits before the 81-wide
''' filler.
''' </summary>
Structure TD_Sefip20
    Shared sfp20TpReg As New FixedString(2)
    Shared sfp20TpInscr As New FixedString(1)
    Shared sfp20NrInscr As New FixedString(14)
    Shared sfp20TpInscrTom As New FixedString(1)
    Shared sfp20NrInscrTom As New FixedString(14)
    Shared sfp20Fill1 As New FixedString(19)
    Shared sfp20NoEmpTom As New FixedString(40)
    Shared sfp20Lograd As New FixedString(50)
    Shared sfp20Bairro As New FixedString(20)
    Shared sfp20CdCep As New FixedString(8)
    Shared sfp20Cidade As New FixedString(20)
    Shared sfp20UF As New FixedString(2)
    Shared sfp20SalFam As New FixedString(17)
    Shared sfp20Observacoes As New FixedString(70)
    Shared sfp20Fill2 As New FixedString(81)
    Shared sfp20FinalLin As New FixedString(1)
End Structure
''' <summary>
''' Values are 17 wide. The layout has sfp21RecCompAntEmp, sfp21RecCompAntTerc and
''' sfp21RecCompAntDedFPAS with their own period pair, and ends at position 160 before the 199-wide
''' filler.
''' </summary>
Structure TD_Sefip21
    Shared sfp21TpReg As New FixedString(2)
    Shared sfp21TpInscr As New FixedString(1)
    Shared sfp21NrInscr As New FixedString(14)
    Shared sfp21TpInscrTom As New FixedString(1)
    Shared sfp21NrInscrTom As New FixedString(14)
    Shared sfp21Fill1 As New FixedString(19)
    Shared sfp21CompValor As New FixedString(17)
    Shared sfp21CompPerIn As New FixedString(6)
    Shared sfp21CompPerFim As New FixedString(6)
    Shared sfp21RecCompAntSeg As New FixedString(17)
    Shared sfp21RecCompAntEmp As New FixedString(17)
    Shared sfp21RecCompAntTerc As New FixedString(17)
    Shared sfp21RecCompAntDedFPAS As New FixedString(17)
    Shared sfp21RecCompAntPerIn As New FixedString(6)
    Shared sfp21RecCompAntPerFim As New FixedString(6)
    Shared sfp21Fill2 As New FixedString(199)
    Shared sfp21FinalLin As New FixedString(1)
End Structure
''' <summary>
''' Keeps the 32-position key span of TD_Sefip430 but inserts the 15-wide sfp30UniTr after
''' sfp30DtAdm and moves sfp30CatTrab to 178 to 179, after sfp30ClasseContr. The name is 40 wide,
''' and the last value field ends at 211.
''' </summary>
Structure TD_Sefip30
    Shared sfp30TpReg As New FixedString(2)
    Shared sfp30TpInscr As New FixedString(1)
    Shared sfp30NrInscr As New FixedString(14)
    Shared sfp30TpInscrTom As New FixedString(1)
    Shared sfp30NrInscrTom As New FixedString(14)
    Shared sfp30NrFun As New FixedString(11)
    Shared sfp30DtAdm As New FixedString(8)
    Shared sfp30UniTr As New FixedString(15)
    Shared sfp30NoFun As New FixedString(40)
    Shared sfp30MtFun As New FixedString(11)
    Shared sfp30NCart As New FixedString(7)
    Shared sfp30SCart As New FixedString(5)
    Shared sfp30DtOpc As New FixedString(8)
    Shared sfp30DtNas As New FixedString(8)
    Shared sfp30LantaliaSem13 As New FixedString(15)
    Shared sfp30Lantalia13 As New FixedString(15)
    Shared sfp30ClasseContr As New FixedString(2)
    Shared sfp30CatTrab As New FixedString(2)
    Shared sfp30Ocorrencia As New FixedString(2)
    Shared sfp30MultVinc As New FixedString(15)
    Shared sfp30BaseCalc13 As New FixedString(15)
    Shared sfp30Fill2 As New FixedString(148)
    Shared sfp30FinalLin As New FixedString(1)
End Structure
''' <summary>
''' With no category or name, sfp32CodMov starts at 52 instead of 124 as in TD_Sefip432. The extra
''' sfp32NroDiasDesc takes 63 to 64.
''' </summary>
Structure TD_Sefip32
    Shared sfp32TpReg As New FixedString(2)
    Shared sfp32TpInscr As New FixedString(1)
    Shared sfp32NrInscr As New FixedString(14)
    Shared sfp32TpInscrTom As New FixedString(1)
    Shared sfp32NrInscrTom As New FixedString(14)
    Shared sfp32NrFun As New FixedString(11)
    Shared sfp32DtAdm As New FixedString(8)
    Shared sfp32CodMov As New FixedString(2)
    Shared sfp32DtMov As New FixedString(8)
    Shared sfp32IdRecFGTS As New FixedString(1)
    Shared sfp32NroDiasDesc As New FixedString(2)
    Shared sfp32Fill2 As New FixedString(295)
    Shared sfp32FinalLin As New FixedString(1)
End Structure
''' <summary>
''' 2 + 49 = 51 matches this family's prefix, and the 308-wide filler exceeds TD_Sefip490's 306 by
''' the same two positions.
''' </summary>
Structure TD_Sefip90
    Shared sfp90TpReg As New FixedString(2)
    Shared sfp90MarcaFin As New FixedString(49)
    Shared sfp90Fill2 As New FixedString(308)
    Shared sfp90FinalLin As New FixedString(1)
End Structure
''' <summary>
''' CAGED layouts are 150 wide and end in a filler rather than a FinalLin field. Here cgaTotRegB and
''' cgaTotRegC take positions 139 to 148 and cgaFiller1 the last two.
''' </summary>
Structure TD_Caged_A
    Shared cgaTpReg As New FixedString(1)
    Shared cgaMeio As New FixedString(1)
    Shared cgaConvenio As New FixedString(7)
    ''' <summary>
    ''' cgaMes (2) and cgaAno (4) together take 6 positions, the width of sfp00Compet, where
    ''' Funcionario.Competencia is 7.
    ''' </summary>
    Shared cgaMes As New FixedString(2)
    Shared cgaAno As New FixedString(4)
    Shared cgaAltera As New FixedString(1)
    Shared cgaNumSeq As New FixedString(5)
    Shared cgaTpIdent As New FixedString(1)
    Shared cgaIdentif As New FixedString(14)
    Shared cgaNomEmp As New FixedString(35)
    Shared cgaEndEmp As New FixedString(40)
    Shared cgaCEP As New FixedString(8)
    Shared cgaEstado As New FixedString(2)
    ''' <summary>
    ''' cgaDDD, cgaFone and cgaRamal are separate fields of 4, 8 and 5, occupying 122 to 138.
    ''' </summary>
    Shared cgaDDD As New FixedString(4)
    Shared cgaFone As New FixedString(8)
    Shared cgaRamal As New FixedString(5)
    Shared cgaTotRegB As New FixedString(5)
    Shared cgaTotRegC As New FixedString(5)
    Shared cgaFiller1 As New FixedString(2)
End Structure
''' <summary>
''' cgbTpIdent and cgbIdentif come right after the type at 2 to 16, with cgbNumSeq at 17 to 21. In
''' TD_Caged_A the same pair sits at 22 to 36. cgbNomEmp is 40 wide against cgaNomEmp's 35.
''' </summary>
Structure TD_Caged_B
    Shared cgbTpReg As New FixedString(1)
    Shared cgbTpIdent As New FixedString(1)
    Shared cgbIdentif As New FixedString(14)
    Shared cgbNumSeq As New FixedString(5)
    Shared cgb1aDecla As New FixedString(1)
    Shared cgbAlteracao As New FixedString(1)
    Shared cgbCEP As New FixedString(8)
    Shared cgbAtvEc As New FixedString(5)
    Shared cgbNomEmp As New FixedString(40)
    Shared cgbEndEmp As New FixedString(40)
    Shared cgbBairro As New FixedString(20)
    Shared cgbEstado As New FixedString(2)
    Shared cgb1Dia As New FixedString(5)
    Shared cgbEmprPeqMicro As New FixedString(1)
    Shared cgbAtvEcSubClasse As New FixedString(2)
    Shared cgbFiller1 As New FixedString(4)
End Structure
''' <summary>
''' Begins with the same 21-position block as TD_Caged_B: type, cgcTpIdent, cgcIdentif, cgcNumSeq.
''' Dates are split into day, month and year fields; cgcDiaNasc, cgcMesNasc and cgcAnoNasc take 34
''' to 41.
''' </summary>
Structure TD_Caged_C
    Shared cgcTpReg As New FixedString(1)
    Shared cgcTpIdent As New FixedString(1)
    Shared cgcIdentif As New FixedString(14)
    Shared cgcNumSeq As New FixedString(5)
    Shared cgcPisPasep As New FixedString(11)
    Shared cgcSexo As New FixedString(1)
    Shared cgcDiaNasc As New FixedString(2)
    Shared cgcMesNasc As New FixedString(2)
    Shared cgcAnoNasc As New FixedString(4)
    Shared cgcInstrucao As New FixedString(1)
    ''' <summary>
    ''' cgcCBO is 5 wide at 43 to 47, while the separate cgcCBO2002 is 6 wide at 131 to 136.
    ''' </summary>
    Shared cgcCBO As New FixedString(5)
    Shared cgcRemuneracao As New FixedString(8)
    Shared cgcHorTrab As New FixedString(2)
    Shared cgcAdmDia As New FixedString(2)
    Shared cgcAdmMes As New FixedString(2)
    Shared cgcAdmAno As New FixedString(4)
    Shared cgcTpMovto As New FixedString(2)
    ''' <summary>
    ''' cgcDiaDemis is a 2-wide day (68 to 69) with no month or year field of its own.
    ''' </summary>
    Shared cgcDiaDemis As New FixedString(2)
    Shared cgcNomeFunc As New FixedString(40)
    ''' <summary>
    ''' cgcNrCart (8) and cgcSrCart (4) total 12, as sfp NCart (7) and SCart (5) do, but the split
    ''' between them differs.
    ''' </summary>
    Shared cgcNrCart As New FixedString(8)
    Shared cgcSrCart As New FixedString(4)
    ''' <summary>
    ''' This filler sits mid-record at 122 to 128, so cgcRacaCor through cgcTipoDefic keep fixed
    ''' offsets from 129 to 140.
    ''' </summary>
    Shared cgcFiller1 As New FixedString(7)
    Shared cgcRacaCor As New FixedString(1)
    Shared cgcDeficFisico As New FixedString(1)
    Shared cgcCBO2002 As New FixedString(6)
    Shared cgcAprendiz As New FixedString(1)
    Shared cgcUfCart As New FixedString(2)
    Shared cgcTipoDefic As New FixedString(1)
    Shared cgcFiller2 As New FixedString(10)
End Structure
