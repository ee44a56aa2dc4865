-- Lantalia schema (MariaDB 10.11): the tables the program reads and writes, with the columns it uses.
-- Loaded into a fresh database by db/start.sh (lower_case_table_names=1, NO_BACKSLASH_ESCAPES).
-- Types follow how the code compares and formats each column: quoted codes and texts are VARCHAR of
-- the widths its masks show, competencias (yyyymm) INT, dates DATE, money DECIMAL(15,2), references
-- and factors DECIMAL(15,4), codes compared unquoted INT, flags SMALLINT. Primary keys are the
-- columns the code's UPDATE/DELETE statements use to find one row.
-- The temporary views VIEW_TMP01_<emp>_<est>/VIEW_TMP02_... are created by the program itself.
-- After the tables of the program's SQL come the tables of the maker's libraries, of the outside
-- programs and services, and of the program's own classes, then the rows the program needs to start.

CREATE TABLE BANCO_AGENCIA (
  bcoCodBanco VARCHAR(60),
  bcoCodBancoAgencia VARCHAR(60) NOT NULL,
  bcoHabilitado SMALLINT,
  bcoNomeAgencia VARCHAR(70),
  bcoNomeBanco VARCHAR(70),
  bcoNroAgenciaDigito VARCHAR(60),
  bcoReserva VARCHAR(60),
  bcoTipoBancoAgencia INT,
  PRIMARY KEY (bcoCodBancoAgencia)
);

CREATE TABLE BANCO_AGRUPAMENTO (
  bcaCodAgrup INT,
  bcaDenominacao VARCHAR(70)
);

CREATE TABLE BANCO_GRUPO (
  bcgCodAgrup INT
);

CREATE TABLE BANCO_HORAS (
  crbCodEmpresa VARCHAR(3),
  crbDataCompet INT,
  crbCodPessoa INT,
  crbNroFilial INT,
  crbCodLotacao VARCHAR(17),
  crbCodCargo VARCHAR(8),
  crbTipoPessoa VARCHAR(2),
  crbNroMatrExterno INT,
  crbTotalSub1 DECIMAL(15,4),
  crbTotalSub2 DECIMAL(15,4),
  crbTotalSub3 DECIMAL(15,4),
  crbTotalSub4 DECIMAL(15,4)
);

CREATE TABLE BASE (
  basCodEmpresa VARCHAR(3) NOT NULL,
  basCodigoRubricaBase INT NOT NULL,
  basCodigoRubricaIncid INT NOT NULL,
  basFatorDivisao DECIMAL(15,4),
  basFatorMultipl DECIMAL(15,4),
  basOperacao INT,
  basReferValor SMALLINT,
  PRIMARY KEY (basCodEmpresa, basCodigoRubricaBase, basCodigoRubricaIncid)
);

CREATE TABLE BENEFICIO (
  bnfCodBeneficio VARCHAR(8),
  bnfCodEmpresa VARCHAR(3),
  bnfCodPrestador VARCHAR(8),
  bnfDenominacao VARCHAR(70),
  bnfHabilitado SMALLINT
);

CREATE TABLE BENEFICIO_TIPODEPEND (
  btdCodBeneficio VARCHAR(8),
  btdCodEmpresa VARCHAR(3),
  btdIdadeInicio INT,
  btdIdadeLimite INT,
  btdTipoBeneficiario VARCHAR(10)
);

CREATE TABLE BNF_BENEFICIO_PLANO (
  bnpCodBeneficio VARCHAR(8),
  bnpCodEmpresa VARCHAR(3),
  bnpCodPlano VARCHAR(8),
  bnpDenominacao VARCHAR(70)
);

CREATE TABLE BNF_OPCAO_PESSOA (
  bopCodBeneficio VARCHAR(8),
  bopCodPessoa INT,
  bopCodPlano VARCHAR(8),
  bopNroDependente INT,
  bopNroFaixa INT,
  bopTipoBeneficiario VARCHAR(10)
);

CREATE TABLE BNF_PLANO_VALOR (
  bpvCodBeneficio VARCHAR(8),
  bpvCodEmpresa VARCHAR(3),
  bpvCodPlano VARCHAR(8),
  bpvNroFaixa INT,
  bpvTipoBeneficiario VARCHAR(10)
);

CREATE TABLE BXDBENEF (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE BXD_BAIXADA (
  CodPessoa INT
);

CREATE TABLE BXD_BAIXADA_DET (
  CodPessoa INT
);

CREATE TABLE BXD_HIST_BAIXADA (
  CodPessoa INT
);

CREATE TABLE CAD_AREA (
  CodArea VARCHAR(17),
  CodEmpresa VARCHAR(3),
  Denominacao VARCHAR(70)
);

CREATE TABLE CAD_AREA_LOTACAO (
  CodArea VARCHAR(17),
  CodEmpresa VARCHAR(3),
  CodLotacao VARCHAR(17)
);

CREATE TABLE CAD_ATIV_CTRL (
  CodAtividade VARCHAR(10) NOT NULL,
  CodAtivMitadex VARCHAR(10),
  DenAtividade VARCHAR(50),
  DiaPrevistoAtiv VARCHAR(2),
  Habilitado SMALLINT,
  PRIMARY KEY (CodAtividade)
);

CREATE TABLE CAD_ATIV_EXEC (
  AtivRealizada SMALLINT,
  CodAtividade VARCHAR(10) NOT NULL,
  CodEmpresa VARCHAR(3) NOT NULL,
  CodUsuario VARCHAR(20),
  Competencia INT NOT NULL,
  DataPrevista DATE,
  DataRealizacao DATE,
  TipoControle INT NOT NULL,
  PRIMARY KEY (CodEmpresa, Competencia, TipoControle, CodAtividade)
);

CREATE TABLE CAD_ATIV_EXEC_LOG (
  AtivRealizada SMALLINT,
  CodAtividade VARCHAR(10),
  CodEmpresa VARCHAR(3),
  CodUsuario VARCHAR(20),
  Competencia INT,
  DataOperacao DATE,
  DataPrevista DATE,
  DataRealizacao DATE,
  HoraOperacao VARCHAR(20),
  TipoControle INT
);

CREATE TABLE CAGEDRES (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE CATEGTRA (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE CATTRAES (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE CAUSARES (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70),
  cadCodFGTS VARCHAR(10),
  cadCodRAIS VARCHAR(10),
  cadCodCAGED VARCHAR(10),
  cadCodHomologNet VARCHAR(10),
  cadCodESocial VARCHAR(10)
);

CREATE TABLE CDRETIR (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE CENTRO_CUSTO (
  ccuCodCentroCusto VARCHAR(17),
  ccuCodEmpresa VARCHAR(3),
  ccuDenominacao VARCHAR(70),
  ccuHabilitado SMALLINT,
  escCentrCusDenominacao VARCHAR(70),
  escCentrCusNroSeql INT,
  iecCodIndicEconomico VARCHAR(8),
  iecDenominacao VARCHAR(70)
);

CREATE TABLE CENTRO_RESULTADO (
  crsCodCentroResultado VARCHAR(17),
  crsCodEmpresa VARCHAR(3),
  crsDenominacao VARCHAR(70)
);

CREATE TABLE CES_CARGO (
  CodCargo VARCHAR(8),
  CodCBO VARCHAR(10),
  CodEmpresa VARCHAR(3),
  Denominacao VARCHAR(70),
  Habilitado SMALLINT
);

CREATE TABLE CES_CLASSE (
  CodClasse VARCHAR(10),
  CodEmpresa VARCHAR(3),
  CodGrupo VARCHAR(10),
  PontosInferior INT,
  PontosSuperior INT
);

CREATE TABLE CES_CLASSE_CARGO (
  CodCargo VARCHAR(8) NOT NULL,
  CodClasse VARCHAR(10) NOT NULL,
  CodEmpresa VARCHAR(3) NOT NULL,
  CodGrupo VARCHAR(10) NOT NULL,
  PRIMARY KEY (CodEmpresa, CodGrupo, CodClasse, CodCargo)
);

CREATE TABLE CES_GRUPO_ATIVIDADE (
  CodEmpresa VARCHAR(3),
  CodGrupo VARCHAR(10),
  Denominacao VARCHAR(70)
);

CREATE TABLE CES_SALARIO_ALTPROG (
  CodCargoAtual VARCHAR(8),
  CodCargoProposto VARCHAR(8),
  CodClasseAtual VARCHAR(10),
  CodClasseProposta VARCHAR(10),
  CodEmpresa VARCHAR(3),
  CodGrupoAtual VARCHAR(10),
  CodGrupoProposto VARCHAR(10),
  CodMotivo VARCHAR(60),
  CodPessoa INT NOT NULL,
  CodServico INT NOT NULL,
  CodTabelaAtual VARCHAR(8),
  CodTabelaProposta VARCHAR(8),
  Competencia INT NOT NULL,
  DataVigenciaAtual DATE,
  DataVigenciaProposta DATE,
  Executado SMALLINT,
  FormaDoReajuste SMALLINT,
  NroNivelAtual INT,
  NroNivelProposto INT,
  PercOuValorReajuste DECIMAL(15,4),
  SalarioAtual DECIMAL(15,2),
  SalarioProposto DECIMAL(15,2),
  PRIMARY KEY (CodPessoa, Competencia, CodServico)
);

CREATE TABLE CES_TABSAL_HEADER (
  BaseValor SMALLINT,
  CodEmpresa VARCHAR(3) NOT NULL,
  CodGrupo VARCHAR(10) NOT NULL,
  CodSindicato VARCHAR(3),
  CodTabela VARCHAR(8) NOT NULL,
  Denominacao VARCHAR(70),
  PRIMARY KEY (CodEmpresa, CodGrupo, CodTabela)
);

CREATE TABLE CES_TABSAL_NIVEL (
  CodClasse VARCHAR(10),
  CodEmpresa VARCHAR(3),
  CodGrupo VARCHAR(10),
  CodTabela VARCHAR(8),
  DataVigencia DATE,
  NroNivel INT,
  ValorNivel DECIMAL(15,2)
);

CREATE TABLE CES_TABSAL_VIGENCIA (
  Ativa SMALLINT,
  CodEmpresa VARCHAR(3) NOT NULL,
  CodGrupo VARCHAR(10) NOT NULL,
  CodTabela VARCHAR(8) NOT NULL,
  DataVigencia DATE NOT NULL,
  PRIMARY KEY (CodEmpresa, CodGrupo, CodTabela, DataVigencia)
);

CREATE TABLE CHEQUE_PAGTO (
  chqCaracFolha INT,
  chqCodEmpresa VARCHAR(3),
  chqCodPessoa INT,
  chqDataCompet INT,
  chqDataPagto DATE,
  chqDataPagtoOrig DATE,
  chqDtFimVigencia DATE,
  chqDtInicVigencia DATE,
  chqExtenso VARCHAR(255),
  chqNroCheque INT,
  chqNroSeq INT,
  chqTipoFolha VARCHAR(4),
  chqTipoFolhaSecund VARCHAR(4),
  chqValorMonetario DECIMAL(15,2)
);

CREATE TABLE CODRECEB (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE COMPOSICAO_CEDULAR (
  cceCodIndicEconomico VARCHAR(8),
  cceValorFacial DECIMAL(15,2)
);

CREATE TABLE COMP_CED_BCOCX (
  ccxCedula DECIMAL(15,2),
  ccxCodBancoAgencia VARCHAR(60),
  ccxCodEmpresa VARCHAR(3),
  ccxCodPessoa INT,
  ccxNroCedulas INT
);

CREATE TABLE CONSIGALINX_INFORME_HEADER (
  IPHCODEMPRESA VARCHAR(3),
  IPHCOMPETENCIA INT,
  iphIdLote VARCHAR(60),
  iphTotalPrevisto DECIMAL(15,2)
);

CREATE TABLE CONTA_ESTRUTURA (
  cstCodContaEstrutMestra VARCHAR(60),
  cstCodEmpresa VARCHAR(3),
  cstCodPlanoContas VARCHAR(60)
);

CREATE TABLE DEPENDENTE (
  depCodPessoa INT,
  depDataNascDep DATE,
  depNomeDepend VARCHAR(70),
  depNroDepend INT,
  depTipoBeneficiario VARCHAR(10),
  depTipoDepend VARCHAR(2)
);

CREATE TABLE DEPENDENTE_SAL_FAMILIA (
  dsfCodPessoa INT,
  dsfDtBaixa DATE,
  dsfDtReinSF DATE,
  dsfDtSuspSF DATE,
  dsfNroDepend INT
);

CREATE TABLE EML_AVISO (
  emlCodAviso INT NOT NULL,
  emlCodPessoa INT NOT NULL,
  emlDataEnvio DATE,
  PRIMARY KEY (emlCodAviso, emlCodPessoa)
);

CREATE TABLE EMPRESA (
  empCodEmpresa VARCHAR(3),
  empRazaoSocial VARCHAR(70),
  empTipoEmpresa SMALLINT
);

CREATE TABLE EMPRESA_DESCRITOR (
  dcrCodEmpBenef VARCHAR(3),
  dcrCodEmpCargo VARCHAR(3),
  dcrCodEmpLotac VARCHAR(3),
  dcrCodEmpPlnContbl VARCHAR(3),
  dcrCodEmpPrest VARCHAR(3),
  dcrCodEmpresa VARCHAR(3),
  dcrCodEmpRubrica VARCHAR(3),
  dcrCodEmpTpFolha VARCHAR(3),
  dcrCodEmpHorar VARCHAR(3),
  dcrCodEmpCCusto VARCHAR(3),
  dcrCodEmpTabSalar VARCHAR(3),
  dcrCodEmpEquip VARCHAR(3),
  dcrCodEmpExMed VARCHAR(3)
);

CREATE TABLE ESO_PROCESSO_ESOCIAL (
  eprCodEmpresa VARCHAR(3),
  eprHabilitado SMALLINT,
  eprNrProcesso VARCHAR(21),
  eprTpProcesso SMALLINT
);

CREATE TABLE ESO_S1010_TAB_RUBRICA (
  extDecisaoCP8 VARCHAR(60)
);

CREATE TABLE ESTCIVIL (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE ESTRUTURA_CENTRO_CUSTO (
  escCentrCusDenominacao VARCHAR(70),
  escCentrCusNroSeql INT,
  escCentrCusNroPosicoes SMALLINT
);

CREATE TABLE ESTRUTURA_LOTACAO (
  eslLotacaoDenominacao VARCHAR(70),
  eslLotacaoNroSeql INT,
  eslLotacaoNroPosicoes SMALLINT
);

CREATE TABLE ESTRUT_CAMPO_USUARIO (
  ecuUsuNomeCampo VARCHAR(70),
  ecuUsuNroSeql INT
);

CREATE TABLE FGCAURES (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE FICHAFINANC_DETALHE (
  FichaMediaSalarioLiquido DECIMAL(15,2),
  FichaSalarioLiquido DECIMAL(15,2),
  finCaracFolha INT NOT NULL,
  finCodigoRubrica INT NOT NULL,
  finCodPessoa INT NOT NULL,
  finDataCompet INT NOT NULL,
  finDtFimVigencia DATE,
  finDtInicVigencia DATE NOT NULL,
  finProcMovIntFin INT,
  finTipoFolha VARCHAR(4) NOT NULL,
  finTipoFolhaSecund VARCHAR(4) NOT NULL,
  finValorMonetario DECIMAL(15,2),
  finValorReferencia DECIMAL(15,4),
  QtdCompetenciaMedia INT,
  SomaSalarioLiquidoMedia DECIMAL(15,2),
  SomaSalarioLiquidoMesAnterior DECIMAL(15,2),
  PRIMARY KEY (finCodPessoa, finTipoFolha, finTipoFolhaSecund, finDataCompet, finDtInicVigencia, finCaracFolha, finCodigoRubrica)
);

CREATE TABLE FICHAFINANC_HEADER (
  fihCaracFolha INT NOT NULL,
  fihCodAgrupMatr VARCHAR(10),
  fihCodCargo VARCHAR(8),
  fihCodCargoOrig VARCHAR(8),
  fihCodClasse VARCHAR(10),
  fihCodEmpresa VARCHAR(3),
  fihCodEmpresaOrig VARCHAR(3),
  fihCodGPSOrig INT,
  fihCodGRPS INT,
  fihCodHorario VARCHAR(60),
  fihCodLotacao VARCHAR(17),
  fihCodLotacaoOrig VARCHAR(17),
  fihCodMaoObra VARCHAR(10),
  fihCodPessoa INT NOT NULL,
  fihCodRecebimento VARCHAR(10),
  fihCodSindCategProf VARCHAR(3),
  fihCodSindicato VARCHAR(3),
  fihCodTabSal VARCHAR(8),
  fihCodTime VARCHAR(17),
  fihDataCompet INT NOT NULL,
  fihDataInicioATS DATE,
  fihDataPagto DATE,
  fihDepIRRF INT,
  fihDepSalFamilia INT,
  fihDtFimVigencia DATE,
  fihDtInicVigencia DATE NOT NULL,
  fihDtInicVigenciaOrig DATE,
  fihDtVigTabSal DATE,
  fihESCodCateg VARCHAR(3),
  fihESCodCategOrig VARCHAR(3),
  fihESGrauExp SMALLINT,
  fihESGrauExpOrig SMALLINT,
  fihESIndMV SMALLINT,
  fihESIndMVOrig SMALLINT,
  fihESIndSimples SMALLINT,
  fihESIndSimplesOrig SMALLINT,
  fihESremunSuc SMALLINT,
  fihHorasDia DECIMAL(15,4),
  fihHorasFisicas DECIMAL(15,4),
  fihMultiContrato SMALLINT,
  fihNivel INT,
  fihNomeExtenso VARCHAR(70),
  fihNroFilial INT,
  fihNroFilialOrig INT,
  fihNroMatrExterno INT,
  fihNroMatrExternoOrig INT,
  fihNroMltContr INT,
  fihNroRegistro INT,
  fihSalario DECIMAL(15,2),
  fihTipoBeneficiario VARCHAR(10),
  fihTipoFolha VARCHAR(4) NOT NULL,
  fihTipoFolhaSecund VARCHAR(4) NOT NULL,
  fihTipoPessoa VARCHAR(2),
  fihTipoSalario VARCHAR(10),
  fihUltSituacao VARCHAR(2),
  PRIMARY KEY (fihCodPessoa, fihTipoFolha, fihTipoFolhaSecund, fihDataCompet, fihDtInicVigencia, fihCaracFolha)
);

CREATE TABLE FILIAL (
  filCEINumero VARCHAR(60),
  filCGCCompleto VARCHAR(60),
  filCodEmpresa VARCHAR(3),
  filCodTipoLogradouro VARCHAR(10),
  filEndBairro VARCHAR(60),
  filEndCEP VARCHAR(60),
  filEndCidade VARCHAR(60),
  filEndComplem VARCHAR(60),
  filEndEstado VARCHAR(60),
  filEndNumero VARCHAR(60),
  filEndRua VARCHAR(60),
  filHabilitado SMALLINT,
  filNomeFilial VARCHAR(70),
  filNroFilial INT
);

CREATE TABLE FIN_CALENDARIO_CORES (
  CodigoDaCor INT,
  TipoDaCor SMALLINT NOT NULL,
  PRIMARY KEY (TipoDaCor)
);

CREATE TABLE FIN_CALEND_DETALHE (
  CodCalend VARCHAR(10) NOT NULL,
  Dia DATE NOT NULL,
  TipoOcorrencia SMALLINT,
  PRIMARY KEY (CodCalend, Dia)
);

CREATE TABLE FIN_CALEND_HEADER (
  Abrangencia SMALLINT,
  CodCalend VARCHAR(10) NOT NULL,
  CodEmpresa VARCHAR(3),
  Descricao VARCHAR(70),
  Habilitado SMALLINT,
  NroFilial INT,
  PRIMARY KEY (CodCalend)
);

CREATE TABLE FOLHA_RESUMO (
  CampoAux VARCHAR(60),
  CodCargo VARCHAR(8),
  CodEmpresa VARCHAR(3),
  CodLotacao VARCHAR(17),
  CodPessoa INT,
  CodRelatorio VARCHAR(10),
  CodRubrica1 INT,
  CodRubrica2 INT,
  CodRubrica3 INT,
  DataAdmissao DATE,
  DepIRRF INT,
  DepSalFamilia INT,
  Matricula INT,
  NomeColaborador VARCHAR(70),
  NroEstacao INT,
  NroFilial INT,
  NroSequencia INT,
  Referencia1 DECIMAL(15,4),
  Referencia2 DECIMAL(15,4),
  Referencia3 DECIMAL(15,4),
  Salario DECIMAL(15,2),
  TipoQuebraLotacao SMALLINT,
  TIpoQuebraRelatorio SMALLINT,
  TipoSecao SMALLINT,
  TotColab INT,
  UltimaSituacao VARCHAR(2),
  Valor1 DECIMAL(15,2),
  Valor2 DECIMAL(15,2),
  Valor3 DECIMAL(15,2)
);

CREATE TABLE GPRS (
  bcaCodAgrup INT,
  bcaDenominacao VARCHAR(70),
  eslLotacaoDenominacao VARCHAR(70),
  eslLotacaoNroSeql INT,
  grpCodEmpresa VARCHAR(3),
  grpCodGRPS INT,
  grpDenominacao VARCHAR(70),
  grpHabilitado SMALLINT,
  grpTipoRecolhimento SMALLINT,
  grpCodFPAS VARCHAR(3)
);

CREATE TABLE GRAF_FINANCEIRO (
  CodEmpresa VARCHAR(3),
  CodRelatorio VARCHAR(10),
  NroEstacao INT,
  TipoRelatorio SMALLINT,
  TipoQuebraRelatorio SMALLINT,
  TipoQuebraLotacao SMALLINT,
  CodQuebra INT,
  DenomQuebra VARCHAR(70),
  NroFilial INT,
  CodLotacao VARCHAR(17),
  CodArea VARCHAR(17),
  CodGPS INT,
  CodPessoa INT,
  Competencia INT,
  ValorFinanc DECIMAL(15,2),
  ValorInteiro INT
);

CREATE TABLE GRFP_FGTSANT (
  grfCodEmpresa VARCHAR(3),
  grfCodPessoa INT,
  grfFGTS DECIMAL(15,2),
  grfRem13Sal DECIMAL(15,2),
  grfRemSem13 DECIMAL(15,2)
);

CREATE TABLE GRL_INFOR_ALVO_N (
  griCodInfAlvo VARCHAR(60),
  griDenominacao VARCHAR(70),
  griTipoBanco INT,
  griPropSentenca SMALLINT
);

CREATE TABLE GRRF (
  grrAdmissao VARCHAR(60),
  grrAgrupReg INT,
  grrCategTrab VARCHAR(60),
  grrCodEmpresa VARCHAR(3),
  grrInscr VARCHAR(60),
  grrInscrTom VARCHAR(60),
  grrNrReg VARCHAR(60),
  grrParte1 VARCHAR(250),
  grrParte2 VARCHAR(110),
  grrPisPasep VARCHAR(60),
  grrTpEmp INT,
  grrTpReg VARCHAR(60),
  grrTpTom INT
);

CREATE TABLE GRRF_OCORR (
  groCodEmpresa VARCHAR(3),
  groCodPessoa INT,
  groCodTipoPessoa VARCHAR(2),
  groFaseProc INT,
  groNroFilial INT,
  groNroFilialAtu INT,
  groNroMatrExterno INT,
  groNroSeql INT,
  groOcorrencia VARCHAR(255)
);

CREATE TABLE GRUPAMENTO (
  gsgCodEmpresa VARCHAR(3) NOT NULL,
  gsgCodGrupamento VARCHAR(10),
  gsgCodGrupo INT NOT NULL,
  gsgCodSubGrupo INT NOT NULL,
  gsgDenomGrupamento VARCHAR(70),
  gsgReserva VARCHAR(60),
  PRIMARY KEY (gsgCodEmpresa, gsgCodGrupo, gsgCodSubGrupo)
);

CREATE TABLE GRUPAMENTO_CONTABILIZACAO (
  gcoCodContaEstrutMestra VARCHAR(60),
  gcoCodEmpresa VARCHAR(3),
  gcoCodGrupo INT,
  gcoCodPlanoContas VARCHAR(60),
  gcoCodSubGrupo INT
);

CREATE TABLE GRUPAMENTO_RUBRICA (
  grrCodEmpresa VARCHAR(3) NOT NULL,
  grrCodGrupo INT NOT NULL,
  grrCodigoRubrica INT NOT NULL,
  grrCodSubGrupo INT NOT NULL,
  grrFatorDivisao DECIMAL(15,4),
  grrFatorMultipl DECIMAL(15,4),
  grrReferValor SMALLINT,
  grrReserva VARCHAR(60),
  PRIMARY KEY (grrCodEmpresa, grrCodGrupo, grrCodSubGrupo, grrCodigoRubrica)
);

CREATE TABLE GRUPO (
  escCentrCusDenominacao VARCHAR(70),
  escCentrCusNroSeql INT,
  grpCodEmpresa VARCHAR(3) NOT NULL,
  grpCodGrupo INT NOT NULL,
  grpDenominacao VARCHAR(70),
  grpReserva VARCHAR(60),
  PRIMARY KEY (grpCodEmpresa, grpCodGrupo)
);

CREATE TABLE HIST_AFASTAMENTO (
  hafCodEmpresa VARCHAR(3),
  hafCodPessoa INT NOT NULL,
  hafDataInicioAfast DATE NOT NULL,
  hafDataRetorno DATE,
  hafNroFilial INT,
  hafNroMatrExterno INT,
  hafTipoAfastamento VARCHAR(2) NOT NULL,
  PRIMARY KEY (hafCodPessoa, hafDataInicioAfast, hafTipoAfastamento)
);

CREATE TABLE HIST_CHEFIAS (
  CodEmpresaSuperv VARCHAR(3),
  CodPessoa INT NOT NULL,
  CodPessoaSuperv INT NOT NULL,
  DataAlteracao DATE NOT NULL,
  NroFilialSuperv INT,
  PRIMARY KEY (CodPessoa, CodPessoaSuperv, DataAlteracao)
);

CREATE TABLE HIST_FERIAS_AQS (
  hfaCodPessoa INT,
  hfaDiasAntecipacao INT,
  hfaDiasSaldo INT,
  hfaFimPerAquisitivo DATE,
  hfaInicPerAquisitivo DATE,
  hfaQtdeDiasDireito INT
);

CREATE TABLE HIST_FERIAS_GOZO (
  hfgAbonoPecuniario INT,
  hfgAdto13Salario SMALLINT,
  hfgCodPessoa INT NOT NULL,
  hfgDataPagamento DATE,
  hfgDataRetorno DATE,
  hfgDiasGozados INT,
  hfgFimPerAquisitivo DATE,
  hfgFimUsofruicao DATE,
  hfgInicPerAquisitivo DATE NOT NULL,
  hfgInicUsofruicao DATE,
  hfgNroPeriodoGozo INT NOT NULL,
  hfgReserva VARCHAR(60),
  PRIMARY KEY (hfgCodPessoa, hfgInicPerAquisitivo, hfgNroPeriodoGozo)
);

CREATE TABLE HIST_LIC_PREMIO_GOZO (
  hlgAbonoPecuniario INT,
  hlgAlteracaoManual SMALLINT,
  hlgCodPessoa INT NOT NULL,
  hlgCompetPagamento INT,
  hlgDataPagamento DATE,
  hlgFimPerAquisitivo DATE,
  hlgFimUsofruicao DATE,
  hlgInicPerAquisitivo DATE NOT NULL,
  hlgInicUsofruicao DATE,
  hlgNroDias INT,
  hlgNroPeriodoGozo INT,
  hlgNroSeq INT NOT NULL,
  hlgObservacao VARCHAR(255),
  hlgSituacao SMALLINT,
  hlgStatus SMALLINT,
  hlgTipoLicenca SMALLINT,
  PRIMARY KEY (hlgCodPessoa, hlgNroSeq, hlgInicPerAquisitivo)
);

CREATE TABLE HIST_LIC_PREMIO_GOZO_TEMP (
  ABONOPECUNIARIO INT,
  ALTERACAOMANUAL INT,
  CODPESSOA INT,
  COMPETPAGAMENTO INT,
  FIMPERAQUISITIVO DATE,
  FIMUSOFRUICAO DATE,
  INICPERAQUISITIVO DATE,
  INICUSOFRUICAO DATE,
  NRODIAS INT,
  NroEstacao INT,
  OBSERVACAO VARCHAR(255),
  STATUS VARCHAR(60),
  TIPOLICENCA VARCHAR(60),
  SITUACAO INT
);

CREATE TABLE HORAS_EXTRAS (
  hexCodCargo VARCHAR(8),
  hexCodEmpresa VARCHAR(3),
  hexCodLotacao VARCHAR(17),
  hexCodPessoa INT,
  hexCompetencia INT,
  hexNroFilial INT,
  hexNroMatrExterno INT,
  hexQtdHoras DECIMAL(15,4),
  hexTipoPessoa VARCHAR(2),
  hexVlrHoras DECIMAL(15,2)
);

CREATE TABLE INDIC_ECONOMICO (
  iecCodIndicEconomico VARCHAR(8),
  iecDenominacao VARCHAR(70)
);

CREATE TABLE LOG_RUBFIXA (
  lrfCodEmpresa VARCHAR(3),
  lrfCodRubrica INT,
  lrfCriCodCargo VARCHAR(8),
  lrfCriCodEmpresa VARCHAR(3),
  lrfCriCodLotacao VARCHAR(17),
  lrfCriCodPessoa INT,
  lrfCriCodSindicato VARCHAR(3),
  lrfCriNroFilial INT,
  lrfDtInicioVigencia DATE
);

CREATE TABLE LOTACAO (
  eslLotacaoDenominacao VARCHAR(70),
  eslLotacaoNroSeql INT,
  lotCodEmpresa VARCHAR(3),
  lotCodlotacao VARCHAR(17),
  lotDenominacao VARCHAR(70),
  lotHabilitado SMALLINT
);

CREATE TABLE MAOOBRA (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE MAPA_CUSTO (
  mapCodCentroCusto VARCHAR(17),
  mapCodEmpresa VARCHAR(3),
  mapCodlotacao VARCHAR(17)
);

CREATE TABLE MATRICULA_EXTERNA (
  mteCandidato SMALLINT NOT NULL,
  mteCodAgrupMatr VARCHAR(10) NOT NULL,
  mteCodEmpresa VARCHAR(3) NOT NULL,
  mteCodPessoa INT NOT NULL,
  mteNomeExtenso VARCHAR(70),
  mteNroFilial INT NOT NULL,
  mteNroMatrExterno INT,
  mteUltSituacao VARCHAR(2),
  PRIMARY KEY (mteCodEmpresa, mteNroFilial, mteCodAgrupMatr, mteCandidato, mteCodPessoa)
);

CREATE TABLE MEMORIA_CALCULO (
  memCaracFolha INT,
  memDataCompet INT,
  memDtFimVigencia DATE,
  memDtInicVigencia DATE,
  MEMRUBRICAPRINCIPAL INT,
  memTipoFolhaSecund VARCHAR(4)
);

CREATE TABLE MOTVOSAI (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE MOVIMENTO (
  movCodEmpresa VARCHAR(3),
  movCodPessoa INT,
  movCodRubrica INT,
  movDataCompetencia INT,
  movDtFimVigencia DATE,
  movDtInicVigencial DATE,
  movDtLancamento DATE,
  movIdentProces VARCHAR(10),
  movNroMatrExterno INT,
  movReferencia DECIMAL(15,4),
  movTipoFolhaSecund VARCHAR(4),
  movValor DECIMAL(15,2),
  movTipoFolha VARCHAR(4),
  movNroSequencial SMALLINT,
  movCodLotacao VARCHAR(17),
  movCodCentroCusto VARCHAR(17),
  movNroFilial INT,
  movNroRegistro INT,
  movReserva VARCHAR(90)
);

CREATE TABLE MOVIM_LOTE (
  mvlCodEmpresa VARCHAR(3),
  mvlCodLote VARCHAR(10),
  mvlDataCompetencia INT,
  mvlDenomLote VARCHAR(30),
  mvlDtFimVigencia DATE,
  mvlDtInicVigencia DATE,
  mvlQtdeCalc INT,
  mvlQtdeLancamento INT,
  mvlTipoFolha VARCHAR(4),
  mvlTipoFolhaSecund VARCHAR(4),
  mvlTotalCalc DECIMAL(15,2),
  mvlTotalLote DECIMAL(15,2)
);

CREATE TABLE MULTI_CONTRATO (
  mltCodMltContrato INT,
  mltCodPessoaInterno INT,
  mltNomeExtenso VARCHAR(70),
  mltNroMatrExterno INT
);

CREATE TABLE PARAMCALC (
  pclCaracFolha INT,
  pclCodEmpresa VARCHAR(3),
  pclCodFolha VARCHAR(4),
  pclDataCompetencia INT,
  pclDataPagto DATE,
  pclDtFimVigencia DATE,
  pclDtInicVigencia DATE,
  pclReserva VARCHAR(60),
  pclValidFolha SMALLINT,
  pclCodFolhaAprop VARCHAR(4),
  pclDataCompetComplem DATE,
  pclESCodFolhaCons VARCHAR(4),
  pclESDataCompetenciaCons INT,
  pclESInicVigenciaCons DATE,
  pclESCaracFolhaCons SMALLINT,
  pclESValidFolhaCons SMALLINT,
  pclESTpAcordo SMALLINT,
  pclESDtAcordo DATE,
  pclEScompAcConv VARCHAR(10),
  pclESDtEfAcConv DATE,
  pclESDscAcConv VARCHAR(255),
  pclESremunSuc SMALLINT,
  pclESSindAcordo VARCHAR(20),
  pclESNrLei VARCHAR(20),
  pclESDtLei DATE,
  pclESDtEfLei DATE,
  pclESCodFolhaCons1 VARCHAR(4),
  pclESDataCompetenciaCons1 INT,
  pclESInicVigenciaCons1 DATE,
  pclESCaracFolhaCons1 SMALLINT,
  pclESValidFolhaCons1 SMALLINT,
  pclESTpAcordo1 SMALLINT,
  pclESDtAcordo1 DATE,
  pclEScompAcConv1 VARCHAR(10),
  pclESDtEfAcConv1 DATE,
  pclESDscAcConv1 VARCHAR(255),
  pclESremunSuc1 SMALLINT,
  pclESSindAcordo1 VARCHAR(20),
  pclESNrLei1 VARCHAR(20),
  pclESDtLei1 DATE,
  pclESDtEfLei1 DATE,
  pclESCodFolhaCons2 VARCHAR(4),
  pclESDataCompetenciaCons2 INT,
  pclESInicVigenciaCons2 DATE,
  pclESCaracFolhaCons2 SMALLINT,
  pclESValidFolhaCons2 SMALLINT,
  pclESTpAcordo2 SMALLINT,
  pclESDtAcordo2 DATE,
  pclEScompAcConv2 VARCHAR(10),
  pclESDtEfAcConv2 DATE,
  pclESDscAcConv2 VARCHAR(255),
  pclESremunSuc2 SMALLINT,
  pclESSindAcordo2 VARCHAR(20),
  pclESNrLei2 VARCHAR(20),
  pclESDtLei2 DATE,
  pclESDtEfLei2 DATE
);

CREATE TABLE PARAMETRO_EMPRESA (
  parEmpCodEmpresa VARCHAR(3),
  parEmpConteudoParam VARCHAR(255),
  parEmpNroSequencial INT
);

CREATE TABLE PARAMETRO_FILIAL (
  parFilCodEmpresa VARCHAR(3),
  parFilConteudoParam VARCHAR(255),
  parFilNroFilial INT,
  parFilNroSequencial INT
);

CREATE TABLE PARAMETRO_INSTALACAO (
  parInsNroSequencial INT,
  parInsNomeParametro VARCHAR(60),
  parInsConteudoParam VARCHAR(255)
);

CREATE TABLE PESSOA_FISICA (
  pfiCodPessoa INT,
  pfiCPFNumeroDigito VARCHAR(60),
  pfiCTPSEstado VARCHAR(60),
  pfiCTPSNumero VARCHAR(60),
  pfiCTPSSerie VARCHAR(60),
  pfiDataNascim DATE,
  pfiDINumero VARCHAR(60),
  pfiDIOrgaoEmissor VARCHAR(60),
  pfiEstadoCivil VARCHAR(10),
  pfiGrauInstrucao VARCHAR(2),
  pfiNomeMae VARCHAR(70),
  pfiPISNumeroDigito VARCHAR(60),
  pfiSexo SMALLINT,
  pfiDeficienteFisico SMALLINT,
  pfiCTPSDataExpedicao DATE
);

CREATE TABLE PESSOA_FIS_FUNC (
  pffAvisoIndenizado SMALLINT,
  pffCausaResc VARCHAR(10),
  pffCodCargo VARCHAR(8),
  pffCodClasse VARCHAR(10),
  pffCodHorario VARCHAR(60),
  pffCodPessoa INT NOT NULL,
  pffCodSindicato VARCHAR(3),
  pffCodTabSalarial VARCHAR(8),
  pffDataInicioATS DATE,
  pffDtAvisoPrevio DATE,
  pffDtRescisao DATE,
  pffDtVigTabSal DATE,
  pffFGTSCausaResc VARCHAR(10),
  pffFGTSDtOpcao DATE,
  pffMultiContrato SMALLINT,
  pffNivelSalarial INT,
  pffNroChapeira INT,
  pffNroMltContr INT,
  pffNroRegistro INT,
  pffPerAquisitivo DATE,
  pffPerAquisitivoLP DATE,
  pffTipoBeneficiario VARCHAR(10),
  pffValorSalario DECIMAL(15,2),
  pffCodSindCategProf VARCHAR(3),
  pffRegraOIT SMALLINT,
  PRIMARY KEY (pffCodPessoa)
);

CREATE TABLE PESSOA_FUNC (
  pfuCategTrab VARCHAR(10),
  pfuCodBancoPgto VARCHAR(60),
  pfuCodGRPS INT,
  pfuCodLotacao VARCHAR(17),
  pfuCodMaoObra VARCHAR(10),
  pfuCodPessoa INT,
  pfuCodPessoaSuperv INT,
  pfuCodRecebimento VARCHAR(10),
  pfuCodTime VARCHAR(17),
  pfuDtInicioContrato DATE,
  pfuDtTerminoContrato DATE,
  pfuDtTermProrrogContr DATE,
  pfuESCodCateg VARCHAR(3),
  pfuESGrauExp SMALLINT,
  pfuESIndMV SMALLINT,
  pfuESIndSimples SMALLINT,
  pfuIDFuncionario VARCHAR(60),
  pfuIDFuncionarioData DATE,
  pfuNroDigCCorrente VARCHAR(60),
  pfuOcorrencia VARCHAR(2),
  pfuTipoSalario VARCHAR(10),
  pfuTipoVincRAIS VARCHAR(2),
  pfuTipoContrato VARCHAR(10)
);

CREATE TABLE PESSOA_PESS (
  pesCodPessoa INT,
  pesEmail VARCHAR(100),
  pesEmailPessoal VARCHAR(100),
  pesEndBairro VARCHAR(60),
  pesEndCEP VARCHAR(60),
  pesEndCidade VARCHAR(60),
  pesEndComplem VARCHAR(60),
  pesEndEstado VARCHAR(60),
  pesEndNumero VARCHAR(60),
  pesEndRua VARCHAR(60),
  PESESEndTpLogradouro VARCHAR(10),
  pesMatrExterna INT,
  pesNomeExtenso VARCHAR(70),
  pesNomeReduzido VARCHAR(70),
  pesNroFilial INT,
  pesTelCelular VARCHAR(60),
  pesTelefone VARCHAR(60),
  pesTipoPessoa VARCHAR(2)
);

CREATE TABLE PRESTADOR_BENEFICIO (
  prsCodEmpresa VARCHAR(3),
  prsCodPrestador VARCHAR(8),
  prsRazaoSocial VARCHAR(70)
);

CREATE TABLE PRESTADOR_VINC_BNF_GRP_RUB (
  CodGrupo INT,
  CodPrestador VARCHAR(8),
  CodSubGrupo INT,
  Denominacao VARCHAR(70),
  P_EmpPrest VARCHAR(3),
  P_EmpRubrica VARCHAR(3),
  Tipo_Beneficio VARCHAR(60)
);

CREATE TABLE PRESTADOR_VINC_LOCAL_EFL (
  CodEmpresa VARCHAR(3),
  Codlotacao VARCHAR(17),
  CodPrestador VARCHAR(8),
  NroFilial INT,
  P_EmpPrest VARCHAR(3)
);

CREATE TABLE PROGFER_CONSOL (
  cprCodCargo VARCHAR(8) NOT NULL,
  cprCodEmpresa VARCHAR(3) NOT NULL,
  cprCodLotacao VARCHAR(17) NOT NULL,
  cprCodPessoa INT NOT NULL,
  cprColabProgr INT,
  cprDataCompet INT NOT NULL,
  cprNroFilial INT NOT NULL,
  cprTotalColab INT,
  PRIMARY KEY (cprCodEmpresa, cprNroFilial, cprCodLotacao, cprCodCargo, cprCodPessoa, cprDataCompet)
);

CREATE TABLE PROGRAMACAO_FERIAS (
  prfCodPessoa INT NOT NULL,
  prfCompetFerias INT,
  prfDiasAbono INT,
  prfDiasAntecipacao INT,
  prfDiasGozados INT,
  prfDiasSaldo INT,
  prfFimPerAquisitivo DATE,
  prfInicPerAquisitivo DATE NOT NULL,
  prfInicUsoFruicao DATE,
  prfNroPeriodoGozo INT NOT NULL,
  prfNroRegistro INT,
  prfIdSelecao VARCHAR(10),
  prfDataFimEstabilidade DATE,
  prfFimUsoFruicao DATE,
  prfDataPagamento DATE,
  prfDataRetorno DATE,
  prfAbonoPecuniario SMALLINT,
  prfAdto13Salario SMALLINT,
  prfStatus SMALLINT,
  PRIMARY KEY (prfCodPessoa, prfInicPerAquisitivo, prfNroPeriodoGozo)
);

CREATE TABLE PROGRAMACAO_LIC_PREMIO (
  plpAbonoPecuniario INT,
  plpCodEmpresa VARCHAR(3),
  plpCodPessoa INT NOT NULL,
  plpCompetLP INT,
  plpCompetPagamento INT,
  plpDataPagamento DATE,
  plpDiasAbono INT,
  plpDiasGozados INT,
  plpFimPerAquisitivo DATE,
  plpFimUsofruicao DATE,
  plpInicPerAqsFerias DATE,
  plpInicPerAquisitivo DATE NOT NULL,
  plpInicUsofruicao DATE,
  plpNroDias INT,
  plpNroFilial INT,
  plpNroMatrExterno INT,
  plpNroPeriodoGozo INT,
  plpNroSeq INT NOT NULL,
  plpObservacao VARCHAR(255),
  plpSituacao INT,
  plpStatus INT,
  plpTipoLicenca INT,
  plpIdSelecao VARCHAR(10),
  PRIMARY KEY (plpCodPessoa, plpNroSeq, plpInicPerAquisitivo)
);

CREATE TABLE PROJETO_TIME (
  CodTime VARCHAR(17),
  Denominacao VARCHAR(70),
  escCentrCusDenominacao VARCHAR(70),
  escCentrCusNroSeql INT,
  eslLotacaoDenominacao VARCHAR(70),
  eslLotacaoNroSeql INT,
  Habilitado SMALLINT
);

CREATE TABLE RACAURES (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE RBSOCIAL (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE REGIONAL (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE RELDOC_DETAL (
  rldCodDetal VARCHAR(60),
  rldCodIdent VARCHAR(10),
  rldDenominacao VARCHAR(70),
  rldNomeArquivo VARCHAR(100)
);

CREATE TABLE REL_ADICIONAIS (
  radAcm1 DECIMAL(15,2),
  radAcm2 DECIMAL(15,2),
  radAcm3 DECIMAL(15,2),
  radAcm4 DECIMAL(15,2),
  radAcm5 DECIMAL(15,2),
  radCodAcm INT,
  radCodEmpresa VARCHAR(3),
  radCodPessoa INT,
  radCompet INT,
  radDataOcr DATE,
  radNomeAcm1 VARCHAR(70),
  radNomeAcm2 VARCHAR(70),
  radNomeAcm3 VARCHAR(70),
  radNomeAcm4 VARCHAR(70),
  radNomeAcm5 VARCHAR(70),
  radNroRegr INT,
  radRubr INT,
  radSecaoRel INT,
  radTextoSecao VARCHAR(255),
  radTipoAdic INT,
  radTipoRel INT,
  radTpAcm1 SMALLINT,
  radTpAcm2 SMALLINT,
  radTpAcm3 SMALLINT,
  radTpAcm4 SMALLINT,
  radTpAcm5 SMALLINT
);

CREATE TABLE REM_REGRA (
  regCodRegra VARCHAR(60),
  regDenominacao VARCHAR(70),
  regTipo SMALLINT
);

CREATE TABLE REM_SOLICITACAO_ADTO13 (
  CodAprovador INT,
  CodEmpresa VARCHAR(3) NOT NULL,
  CodPessoaAdto13 INT,
  CodSolicitante INT,
  DataAprovacao DATE,
  DataInclusao DATE,
  DataPagamento DATE,
  Justificativa1 VARCHAR(255),
  Justificativa2 VARCHAR(255),
  Justificativa3 VARCHAR(255),
  Justificativa4 VARCHAR(255),
  NroSolicitacao INT NOT NULL,
  OrigemSolicitacao SMALLINT,
  PercentualAdto13 INT,
  Status SMALLINT,
  PRIMARY KEY (CodEmpresa, NroSolicitacao)
);

CREATE TABLE REM_SOLICITACAO_RESCISAO (
  CodAprovador INT,
  CodCausaRescisao VARCHAR(10),
  CodEmpresa VARCHAR(3) NOT NULL,
  CodMotivoSaida VARCHAR(10),
  CodPessoaRescisao INT,
  CodSolicitante INT,
  DataAprovacao DATE,
  DataInclusao DATE,
  DataInicioAviso DATE,
  DataPagamento DATE,
  DataRescisao DATE,
  Justificativa1 VARCHAR(255),
  Justificativa2 VARCHAR(255),
  Justificativa3 VARCHAR(255),
  Justificativa4 VARCHAR(255),
  NroSolicitacao INT NOT NULL,
  ObservacaoAprov1 VARCHAR(255),
  ObservacaoAprov2 VARCHAR(255),
  ObservacaoAprov3 VARCHAR(255),
  ObservacaoAprov4 VARCHAR(255),
  ObservacaoSolic1 VARCHAR(255),
  ObservacaoSolic2 VARCHAR(255),
  ObservacaoSolic3 VARCHAR(255),
  ObservacaoSolic4 VARCHAR(255),
  OrigemSolicitacao SMALLINT,
  Situacao SMALLINT,
  TipoAvisoPrevio SMALLINT,
  PRIMARY KEY (CodEmpresa, NroSolicitacao)
);

CREATE TABLE RGL_GRUPO_HORARIO (
  CHSemanal DECIMAL(15,4),
  CodEmpresa VARCHAR(3),
  CodGrupo VARCHAR(60),
  CHMensal DECIMAL(15,4),
  CHDiaria DECIMAL(15,4),
  DiasValeTransporte INT,
  DiasValeRefeicao INT
);

CREATE TABLE RGL_HISTORICO_SALARIAL (
  CodMotivo VARCHAR(60),
  CodPessoa INT,
  DataAlteracao DATE,
  DataUltimoAumento DATE,
  CodEmpresa VARCHAR(3),
  NroFilial INT,
  NroMatricula INT,
  NroRegistro INT,
  CodEmpresaCargo VARCHAR(3),
  CodCargo VARCHAR(8),
  Denominacao VARCHAR(70),
  CodGrupo VARCHAR(10),
  CodClasse VARCHAR(10),
  CodTabela VARCHAR(8),
  DataVigencia DATE,
  NroNivel SMALLINT,
  ValorSalario DECIMAL(15,2),
  VariacaoPercentual DECIMAL(9,2)
);

CREATE TABLE RGL_HORARIO (
  CodEmpresa VARCHAR(3),
  CodGrupo VARCHAR(60),
  CodHorario VARCHAR(60),
  Descricao VARCHAR(70),
  Habilitado SMALLINT,
  TipoJornada SMALLINT
);

CREATE TABLE RHL_HORARIO_CALENDARIO (
  CodEmpresa VARCHAR(3),
  CodGrupo VARCHAR(60),
  Dia DATE,
  TipoOcorrencia SMALLINT,
  hclTipoOcorrencia SMALLINT
);

CREATE TABLE RUBHOMLG (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE RUBRICA (
  rubAutoComplem INT,
  rubCodEmpresa VARCHAR(3) NOT NULL,
  rubCodigoRegra VARCHAR(60),
  rubCodigoRubrica INT NOT NULL,
  rubCompHorNormal INT,
  rubComposicao VARCHAR(60),
  rubDenominacao VARCHAR(70),
  rubESAlimFator INT,
  rubESAlimVlUnit INT,
  rubESCompEvento SMALLINT,
  rubESContrSind INT,
  rubESCPRP INT,
  rubESCPRPProc INT,
  rubESFator DECIMAL(15,4),
  rubESFGTS INT,
  rubESindApurIR INT,
  rubESInformativa SMALLINT,
  rubESINSS INT,
  rubESIRRF INT,
  rubESNatRub INT,
  rubESObservacao VARCHAR(255),
  rubESRefDivCHDia INT,
  rubESRep13S INT,
  rubESRepDSR INT,
  rubESRepFerias INT,
  rubESRepResc INT,
  rubEStetoLantalia INT,
  rubESVlUnit INT,
  rubGravaFicha INT,
  rubHabilitada SMALLINT,
  RUBINDIMPRESSAO INT,
  rubNomeReduzido VARCHAR(70),
  rubOrdemEmissao INT,
  rubParticipaRateio INT,
  rubPrioridade INT,
  rubRateioRubrBase INT,
  rubReferMaxima DECIMAL(15,4),
  rubReferMinima DECIMAL(15,4),
  rubTipo VARCHAR(60),
  rubTipoReferencia VARCHAR(60),
  rubValorMaximo DECIMAL(15,2),
  rubValorMinimo DECIMAL(15,2),
  rubValorUnitario DECIMAL(15,2),
  rubVinculacao VARCHAR(60),
  PRIMARY KEY (rubCodEmpresa, rubCodigoRubrica)
);

CREATE TABLE RUBRICA_ESOCIAL_PROCESSOS (
  rubCodEmpLocal VARCHAR(3) NOT NULL,
  rubCodEmpresa VARCHAR(3) NOT NULL,
  rubCodigoRubrica INT NOT NULL,
  rubESExtDecProcesso10INSS INT,
  rubESExtDecProcesso11INSS INT,
  rubESExtDecProcesso12INSS INT,
  rubESExtDecProcesso13INSS INT,
  rubESExtDecProcesso14INSS INT,
  rubESExtDecProcesso15INSS INT,
  rubESExtDecProcesso1INSS INT,
  rubESExtDecProcesso1RPPS INT,
  rubESExtDecProcesso2INSS INT,
  rubESExtDecProcesso2RPPS INT,
  rubESExtDecProcesso3INSS INT,
  rubESExtDecProcesso3RPPS INT,
  rubESExtDecProcesso4INSS INT,
  rubESExtDecProcesso4RPPS INT,
  rubESExtDecProcesso5INSS INT,
  rubESExtDecProcesso5RPPS INT,
  rubESExtDecProcesso6INSS INT,
  rubESExtDecProcesso6RPPS INT,
  rubESExtDecProcesso7INSS INT,
  rubESExtDecProcesso7RPPS INT,
  rubESExtDecProcesso8INSS INT,
  rubESExtDecProcesso8RPPS INT,
  rubESExtDecProcesso9INSS INT,
  rubESExtDecProcesso9RPPS INT,
  rubESExtDecProcessoINSS INT,
  rubESExtDecProcessoRPPS INT,
  rubESNroProcesso10INSS VARCHAR(21),
  rubESNroProcesso11INSS VARCHAR(21),
  rubESNroProcesso12INSS VARCHAR(21),
  rubESNroProcesso13INSS VARCHAR(21),
  rubESNroProcesso14INSS VARCHAR(21),
  rubESNroProcesso15INSS VARCHAR(21),
  rubESNroProcesso1FGTS VARCHAR(21),
  rubESNroProcesso1INSS VARCHAR(21),
  rubESNroProcesso1IRRF VARCHAR(21),
  rubESNroProcesso1RPPS VARCHAR(21),
  rubESNroProcesso1SIND VARCHAR(21),
  rubESNroProcesso2FGTS VARCHAR(21),
  rubESNroProcesso2INSS VARCHAR(21),
  rubESNroProcesso2IRRF VARCHAR(21),
  rubESNroProcesso2RPPS VARCHAR(21),
  rubESNroProcesso2SIND VARCHAR(21),
  rubESNroProcesso3FGTS VARCHAR(21),
  rubESNroProcesso3INSS VARCHAR(21),
  rubESNroProcesso3IRRF VARCHAR(21),
  rubESNroProcesso3RPPS VARCHAR(21),
  rubESNroProcesso3SIND VARCHAR(21),
  rubESNroProcesso4FGTS VARCHAR(21),
  rubESNroProcesso4INSS VARCHAR(21),
  rubESNroProcesso4IRRF VARCHAR(21),
  rubESNroProcesso4RPPS VARCHAR(21),
  rubESNroProcesso4SIND VARCHAR(21),
  rubESNroProcesso5FGTS VARCHAR(21),
  rubESNroProcesso5INSS VARCHAR(21),
  rubESNroProcesso5IRRF VARCHAR(21),
  rubESNroProcesso5RPPS VARCHAR(21),
  rubESNroProcesso5SIND VARCHAR(21),
  rubESNroProcesso6FGTS VARCHAR(21),
  rubESNroProcesso6INSS VARCHAR(21),
  rubESNroProcesso6IRRF VARCHAR(21),
  rubESNroProcesso6RPPS VARCHAR(21),
  rubESNroProcesso6SIND VARCHAR(21),
  rubESNroProcesso7FGTS VARCHAR(21),
  rubESNroProcesso7INSS VARCHAR(21),
  rubESNroProcesso7IRRF VARCHAR(21),
  rubESNroProcesso7RPPS VARCHAR(21),
  rubESNroProcesso7SIND VARCHAR(21),
  rubESNroProcesso8FGTS VARCHAR(21),
  rubESNroProcesso8INSS VARCHAR(21),
  rubESNroProcesso8IRRF VARCHAR(21),
  rubESNroProcesso8RPPS VARCHAR(21),
  rubESNroProcesso8SIND VARCHAR(21),
  rubESNroProcesso9FGTS VARCHAR(21),
  rubESNroProcesso9INSS VARCHAR(21),
  rubESNroProcesso9IRRF VARCHAR(21),
  rubESNroProcesso9RPPS VARCHAR(21),
  rubESNroProcesso9SIND VARCHAR(21),
  rubESNroProcessoFGTS VARCHAR(21),
  rubESNroProcessoINSS VARCHAR(21),
  rubESNroProcessoIRRF VARCHAR(21),
  rubESNroProcessoRPPS VARCHAR(21),
  rubESNroProcessoSIND VARCHAR(21),
  rubESTipoProcesso10INSS INT,
  rubESTipoProcesso11INSS INT,
  rubESTipoProcesso12INSS INT,
  rubESTipoProcesso13INSS INT,
  rubESTipoProcesso14INSS INT,
  rubESTipoProcesso15INSS INT,
  rubESTipoProcesso1FGTS INT,
  rubESTipoProcesso1INSS INT,
  rubESTipoProcesso1IRRF INT,
  rubESTipoProcesso1RPPS INT,
  rubESTipoProcesso1SIND INT,
  rubESTipoProcesso2FGTS INT,
  rubESTipoProcesso2INSS INT,
  rubESTipoProcesso2IRRF INT,
  rubESTipoProcesso2RPPS INT,
  rubESTipoProcesso2SIND INT,
  rubESTipoProcesso3FGTS INT,
  rubESTipoProcesso3INSS INT,
  rubESTipoProcesso3IRRF INT,
  rubESTipoProcesso3RPPS INT,
  rubESTipoProcesso3SIND INT,
  rubESTipoProcesso4FGTS INT,
  rubESTipoProcesso4INSS INT,
  rubESTipoProcesso4IRRF INT,
  rubESTipoProcesso4RPPS INT,
  rubESTipoProcesso4SIND INT,
  rubESTipoProcesso5FGTS INT,
  rubESTipoProcesso5INSS INT,
  rubESTipoProcesso5IRRF INT,
  rubESTipoProcesso5RPPS INT,
  rubESTipoProcesso5SIND INT,
  rubESTipoProcesso6FGTS INT,
  rubESTipoProcesso6INSS INT,
  rubESTipoProcesso6IRRF INT,
  rubESTipoProcesso6RPPS INT,
  rubESTipoProcesso6SIND INT,
  rubESTipoProcesso7FGTS INT,
  rubESTipoProcesso7INSS INT,
  rubESTipoProcesso7IRRF INT,
  rubESTipoProcesso7RPPS INT,
  rubESTipoProcesso7SIND INT,
  rubESTipoProcesso8FGTS INT,
  rubESTipoProcesso8INSS INT,
  rubESTipoProcesso8IRRF INT,
  rubESTipoProcesso8RPPS INT,
  rubESTipoProcesso8SIND INT,
  rubESTipoProcesso9FGTS INT,
  rubESTipoProcesso9INSS INT,
  rubESTipoProcesso9IRRF INT,
  rubESTipoProcesso9RPPS INT,
  rubESTipoProcesso9SIND INT,
  rubESTipoProcessoFGTS INT,
  rubESTipoProcessoINSS INT,
  rubESTipoProcessoIRRF INT,
  rubESTipoProcessoRPPS INT,
  rubESTipoProcessoSIND INT,
  rubNroFilLocal INT NOT NULL,
  PRIMARY KEY (rubCodEmpresa, rubCodigoRubrica, rubCodEmpLocal, rubNroFilLocal)
);

CREATE TABLE RUBRICA_FIXA (
  rfxCodEmpresa VARCHAR(3) NOT NULL,
  rfxCodigoRubrica INT NOT NULL,
  rfxContDesc INT,
  rfxCriCodCargo VARCHAR(8) NOT NULL,
  rfxCriCodEmpresa VARCHAR(3) NOT NULL,
  rfxCriCodLotacao VARCHAR(17) NOT NULL,
  rfxCriCodPessoa INT NOT NULL,
  rfxCriCodSindicato VARCHAR(3) NOT NULL,
  rfxCriNroFilial INT NOT NULL,
  rfxDataDesconto DATE,
  rfxDataPagamento DATE,
  rfxDtFimVigencia DATE,
  rfxDtInicioVigencia DATE NOT NULL,
  rfxHabilitado VARCHAR(1),
  rfxMatrizAcesso VARCHAR(6),
  rfxNroRubSequencial INT NOT NULL,
  rfxNroSequencial INT,
  rfxNroVezes INT,
  rfxPrioridade INT,
  rfxReferencia DECIMAL(15,4),
  rfxValor DECIMAL(15,2),
  PRIMARY KEY (rfxCodEmpresa, rfxCodigoRubrica, rfxNroRubSequencial, rfxDtInicioVigencia, rfxCriCodEmpresa, rfxCriNroFilial, rfxCriCodLotacao, rfxCriCodSindicato, rfxCriCodCargo, rfxCriCodPessoa)
);

CREATE TABLE SAU_CIPA_MEMBRO (
  cipCodPessoa INT,
  cipDataFimMandato DATE
);

CREATE TABLE SEG_DESEMPR (
  sdeApMes VARCHAR(60),
  sdeApSal VARCHAR(60),
  sdeCodEmpresa VARCHAR(3),
  sdeCodPessoa INT,
  sdeCodSindicato VARCHAR(3),
  sdePeMes VARCHAR(60),
  sdePeSal VARCHAR(60),
  sdeSomaUltSal VARCHAR(60),
  sdeUl36Meses VARCHAR(60),
  sdeul6Meses SMALLINT,
  sdeUlMes VARCHAR(60),
  sdeUlSal VARCHAR(60)
);

CREATE TABLE SELECAO_RESCISAO (
  rscAvisoIndenizado SMALLINT,
  rscAvos13Salario INT,
  rscAvosFeriasProp INT,
  rscAvosFeriasVenc INT,
  rscCodigoSaque VARCHAR(3),
  rscCodPessoa INT,
  rscCompetRescisao INT,
  rscDataRescisao DATE,
  rscDtHomologDissidio DATE,
  rscDtInicPerAquisitivo DATE,
  rscFimAvisoPrevio DATE,
  rscIdRecMesAnt SMALLINT,
  rscIdSelecao VARCHAR(10),
  rscInicAvisoPrevio DATE,
  rscNroDiasAviso INT,
  rscReposVaga SMALLINT,
  rscDataPagamento DATE,
  rscCausaRescisao VARCHAR(10),
  rscCausaRscFGTS VARCHAR(10),
  rscCausaRscRAIS VARCHAR(10),
  rscCausaRscCAGED VARCHAR(10),
  rscCausaRscHomologNet VARCHAR(10),
  rscTipoContrTRCT VARCHAR(10),
  rscCodMotivoSaida VARCHAR(10),
  rscTempoServico VARCHAR(20),
  rscIdRecMesAtu SMALLINT,
  rscIdRefDissidio SMALLINT,
  rscDiasAteFimContrato SMALLINT,
  rscComplementar SMALLINT,
  rscForCalcMed13 SMALLINT,
  rscForApurBase13 SMALLINT,
  rscQtdeMeses13 DECIMAL(15,4),
  rscMaioresMeses13 DECIMAL(15,4),
  rscForCalcMedFer SMALLINT,
  rscForApurBaseFer SMALLINT,
  rscQtdeMesesFer DECIMAL(15,4),
  rscMaioresMesesFer DECIMAL(15,4),
  rscForCalcMedAvPrv SMALLINT,
  rscQtdeMesesAvPrv DECIMAL(15,4),
  rscMaioresMesesAvPrv DECIMAL(15,4),
  rscJorSemAfastCumpr SMALLINT,
  rscJorSabCumprSemAfast SMALLINT,
  rscComprovNovoEmpr SMALLINT,
  rscDispCumprAvPrevio SMALLINT,
  rscContrTempoParcial SMALLINT,
  rscTipoTrabUrbanoRural SMALLINT,
  rscSalMesAntPago SMALLINT,
  rscESCausaRscESocial VARCHAR(10),
  rscESTpAvisoPrevio SMALLINT,
  rscESindCumprAvPrevio SMALLINT,
  rscESTpAvisoPrevioObs VARCHAR(255),
  rscESDtReciboAviso DATE,
  rscESDtFimQuarentena DATE,
  rscESNrProcTrabalhista VARCHAR(20),
  rscESNrAtestadoObito VARCHAR(30),
  rscESDiretorNaoEmpregado SMALLINT,
  rscESMotivoCancelamento SMALLINT,
  rscESDtCancelamento DATE,
  rscESMotivoCancelamentoObs VARCHAR(255),
  rscESNrInscricaoSucessao VARCHAR(14),
  rscConsInsConsig VARCHAR(30),
  rscConsNrContr VARCHAR(30),
  rscConsInsConsig1 VARCHAR(30),
  rscConsNrContr1 VARCHAR(30),
  rscConsInsConsig2 VARCHAR(30),
  rscConsNrContr2 VARCHAR(30),
  rscConsInsConsig3 VARCHAR(30),
  rscConsNrContr3 VARCHAR(30),
  rscPartFolEsp SMALLINT,
  rscDtIniCalcDesligado DATE,
  rscDtFimCalcDesligado DATE,
  rscConsIdConsig SMALLINT,
  rscGeracaoGRRF SMALLINT
);

CREATE TABLE SINDICATO (
  sinCGCCompleto VARCHAR(60),
  sinCodigoSindical VARCHAR(60),
  sinCodSindicato VARCHAR(3) NOT NULL,
  sinDataDissidio DATE,
  sinDirigenteSindical VARCHAR(60),
  sinEndBairro VARCHAR(60),
  sinEndCEP VARCHAR(60),
  sinEndCidade VARCHAR(60),
  sinEndComplem VARCHAR(60),
  sinEndEstado VARCHAR(60),
  sinEndNumero VARCHAR(60),
  sinEndRua VARCHAR(60),
  sinEstabilDirSindic INT,
  sinEstabilLicMater INT,
  sinFax VARCHAR(60),
  sinForApurBase13 INT,
  sinForApurBaseAvPrv INT,
  sinForApurBaseFer INT,
  sinForCalcMed13 INT,
  sinForCalcMedAvPrv INT,
  sinForCalcMedFer INT,
  sinHabilitado SMALLINT,
  sinMaioresMeses13 INT,
  sinMaioresMesesAvPrv INT,
  sinMaioresMesesFer INT,
  sinMesContribSind INT,
  sinNomeSindicato VARCHAR(70),
  sinQtdeMeses13 INT,
  sinQtdeMesesAvPrv INT,
  sinQtdeMesesFer INT,
  sinRamal VARCHAR(60),
  sinReserva VARCHAR(60),
  sinTelefone VARCHAR(60),
  PRIMARY KEY (sinCodSindicato)
);

CREATE TABLE SINDICATO_DIAS_EXCL_FCOLET (
  sdeCodSindicato VARCHAR(3)
);

CREATE TABLE SIS_PERFIL_EMPRESA (
  CodEmpresa VARCHAR(3),
  CodPerfil VARCHAR(20)
);

CREATE TABLE SIS_PERFIL_FILIAL (
  CodEmpresa VARCHAR(3),
  CodPerfil VARCHAR(20),
  NroFilial INT
);

CREATE TABLE SIS_PERFIL_FOLHA (
  CodPerfil VARCHAR(20),
  CodFolha VARCHAR(4)
);

CREATE TABLE SIS_PERFIL_LOTACAO (
  CodEmpresa VARCHAR(3),
  CodLotacao VARCHAR(17),
  CodPerfil VARCHAR(20),
  NroFilial INT
);

CREATE TABLE SIS_RESTRICAO_EFL_USR (
  CodEmpresa VARCHAR(3),
  CodEmpresaLocal VARCHAR(3),
  CodLotacao VARCHAR(17),
  NroEstacaoLocal INT,
  NroFilial INT
);

CREATE TABLE SIS_USUARIO_PERFIL (
  CodPerfil VARCHAR(20),
  CodUsuario VARCHAR(20)
);

CREATE TABLE SIS_VERSAO_PROGRAMA (
  vpgDataHora VARCHAR(60),
  vpgNomePrograma VARCHAR(8) NOT NULL,
  vpgTamanho INT,
  vpgVersao VARCHAR(60),
  PRIMARY KEY (vpgNomePrograma)
);

CREATE TABLE SITUACAO (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE SITUACAO_PESSOA (
  sitCodPessoa INT NOT NULL,
  sitCodSituacao VARCHAR(2),
  sitDataFim DATE,
  sitDataInicio DATE NOT NULL,
  PRIMARY KEY (sitCodPessoa, sitDataInicio)
);

CREATE TABLE TABELA_FAIXA (
  tbfCodEmpresa VARCHAR(3) NOT NULL,
  tbfCodTabela VARCHAR(8) NOT NULL,
  tbfDtFimVigencia DATE,
  tbfDtInicVigencia DATE NOT NULL,
  tbfFatorDivisao DECIMAL(15,4),
  tbfFatorMultiplic DECIMAL(15,4),
  tbfNomeFaixa VARCHAR(70),
  tbfNroFaixa INT NOT NULL,
  tbfReservaDados VARCHAR(60),
  tbfTeto DECIMAL(15,2),
  tbfValorDeduzir DECIMAL(15,2),
  tbfValorLimiteSup DECIMAL(15,2),
  tbfValorSoma DECIMAL(15,2),
  PRIMARY KEY (tbfCodEmpresa, tbfCodTabela, tbfDtInicVigencia, tbfNroFaixa)
);

CREATE TABLE TABELA_HEADER (
  tabCodEmpresa VARCHAR(3) NOT NULL,
  tabCodTabela VARCHAR(8) NOT NULL,
  tabDenominacao VARCHAR(70),
  PRIMARY KEY (tabCodEmpresa, tabCodTabela)
);

CREATE TABLE TABOCESO (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE TABOCOR (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE TERMO_RESC_DETALHE (
  trdCodEmpresa VARCHAR(3) NOT NULL,
  trdCodPessoa INT NOT NULL,
  trdCodRubrica1 INT,
  trdCodRubrica2 INT,
  trdCodRubrica3 INT,
  trdDenRubrica1 VARCHAR(70),
  trdDenRubrica2 VARCHAR(70),
  trdDenRubrica3 VARCHAR(70),
  trdNroEstacao INT NOT NULL,
  trdNroLinha INT NOT NULL,
  trdNroPagina INT NOT NULL,
  trdReferencia1 DECIMAL(15,4),
  trdReferencia2 DECIMAL(15,4),
  trdReferencia3 DECIMAL(15,4),
  trdTituloQuadro VARCHAR(70),
  trdValor1 DECIMAL(15,2),
  trdValor2 DECIMAL(15,2),
  trdValor3 DECIMAL(15,2),
  PRIMARY KEY (trdNroEstacao, trdCodEmpresa, trdCodPessoa, trdNroPagina, trdNroLinha)
);

CREATE TABLE TERMO_RESC_HEADER (
  trhCodEmpresa VARCHAR(3) NOT NULL,
  trhCodPessoa INT NOT NULL,
  trhNroEstacao INT NOT NULL,
  trhPensaoAlim DECIMAL(15,2),
  trhPensaoAlimFGTS DECIMAL(15,2),
  trhRemFinsResc DECIMAL(15,2),
  trhTipoSal SMALLINT,
  trhTotDesc DECIMAL(15,2),
  trhTotLiq DECIMAL(15,2),
  trhTotPag INT,
  trhTotProv DECIMAL(15,2),
  trhValor1 DECIMAL(15,2),
  trhValor2 DECIMAL(15,2),
  trhValor3 DECIMAL(15,2),
  trhValor4 DECIMAL(15,2),
  trhValor5 DECIMAL(15,2),
  PRIMARY KEY (trhNroEstacao, trhCodEmpresa, trhCodPessoa)
);

CREATE TABLE TIPBENEF (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE TIPCONTR (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE TIPOFOLHA (
  tflCodEmpresa VARCHAR(3),
  tflCodFolha VARCHAR(4),
  tflDenominRotina VARCHAR(70),
  tflFolhaConsolidadora SMALLINT,
  tflHabilitado SMALLINT,
  tflIdFolha4 SMALLINT,
  tflTipoFolha SMALLINT,
  tflLiqZero SMALLINT,
  tflTipoRegPrev SMALLINT,
  tflProcessos VARCHAR(20),
  tflDenominFolha VARCHAR(60),
  tflTipoFolhaESocial SMALLINT,
  tflTipoBenPrev VARCHAR(10),
  tflCodManad VARCHAR(1),
  tflNaoEmiteRecibo SMALLINT,
  tflPartRescisao SMALLINT,
  tflFolhaBeneficios SMALLINT,
  tflFolhaAutonomos SMALLINT
);

CREATE TABLE TIPOFOLHA_APROPR (
  tpaCodEmpresa VARCHAR(3) NOT NULL,
  tpaCodFolha VARCHAR(4) NOT NULL,
  tpaCodFolhaAprop VARCHAR(4) NOT NULL,
  PRIMARY KEY (tpaCodEmpresa, tpaCodFolha, tpaCodFolhaAprop)
);

CREATE TABLE TIPOFOLHA_CODRECEB (
  ttcCodEmpresa VARCHAR(3) NOT NULL,
  ttcCodRecebimento VARCHAR(10) NOT NULL,
  ttcTipoFolha VARCHAR(4) NOT NULL,
  PRIMARY KEY (ttcCodEmpresa, ttcTipoFolha, ttcCodRecebimento)
);

CREATE TABLE TIPOFOLHA_RELAT (
  tfrCodEmpresa VARCHAR(3),
  tfrCodVinculo VARCHAR(10),
  tfrDescricaoVinculo VARCHAR(70),
  tfrNroOcorr INT,
  tfrNroVinc INT,
  tfrTipoFolha VARCHAR(4)
);

CREATE TABLE TIPOFOLHA_RUBRICA (
  ttrCodEmpresa VARCHAR(3) NOT NULL,
  ttrCodigoRubrica INT NOT NULL,
  ttrTipoFolha VARCHAR(4) NOT NULL,
  PRIMARY KEY (ttrCodEmpresa, ttrCodigoRubrica, ttrTipoFolha)
);

CREATE TABLE TIPOFOLHA_SITUACAO (
  tttCodEmpresa VARCHAR(3) NOT NULL,
  tttTipoFolha VARCHAR(4) NOT NULL,
  tttTipoSituacao VARCHAR(10) NOT NULL,
  PRIMARY KEY (tttCodEmpresa, tttTipoFolha, tttTipoSituacao)
);

CREATE TABLE TIPOFOLHA_TIPOPESSOA (
  ttpCodEmpresa VARCHAR(3) NOT NULL,
  ttpTipoFolha VARCHAR(4) NOT NULL,
  ttpTipoPessoa VARCHAR(2) NOT NULL,
  PRIMARY KEY (ttpCodEmpresa, ttpTipoFolha, ttpTipoPessoa)
);

CREATE TABLE TIPOFOLHA_TIPOSALARIO (
  ttsCodEmpresa VARCHAR(3) NOT NULL,
  ttsTipoFolha VARCHAR(4) NOT NULL,
  ttsTipoSalario VARCHAR(10) NOT NULL,
  PRIMARY KEY (ttsCodEmpresa, ttsTipoFolha, ttsTipoSalario)
);

CREATE TABLE TIPOSAL (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE TIPO_AFASTAMENTO (
  tafDenominacao VARCHAR(70),
  tafTipoAfastamento VARCHAR(2),
  tafSuspContrato SMALLINT,
  tafPerdeFerias SMALLINT,
  tafDiasEstabilidade INT
);

CREATE TABLE TIPO_DEPEND (
  tdpDescTpDepend VARCHAR(70),
  tdpIRRFLimiteIdade INT,
  tdpSFLimiteIdade INT,
  tdpTipoDepend VARCHAR(2),
  tdpValidoIRRF SMALLINT,
  tdpValidoSF SMALLINT
);

CREATE TABLE TIPO_PESSOA (
  TPPCODRETENCAO VARCHAR(10),
  tppCodTipoPessoa VARCHAR(2),
  tppDenominacao VARCHAR(70),
  tppPesFisCadastro SMALLINT,
  tppTipoFisJur SMALLINT,
  tppCodAgrupMatr VARCHAR(5)
);

CREATE TABLE TIPO_PLANO (
  tplCodEmpresa VARCHAR(3),
  tplCodPlanoContas VARCHAR(60),
  tplDenominacao VARCHAR(70),
  tplHabilitado SMALLINT
);

CREATE TABLE TPAFHNET (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE TPBNPRPP (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE TPCTTRCT (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE TPLOGRAD (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE TPREFER (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE TPRSESOC (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE UNIDADE_NEGOCIO (
  CodEmpresaLotacao VARCHAR(3),
  CodUnidade VARCHAR(17),
  Denominacao VARCHAR(70)
);

CREATE TABLE UNIDADE_NEGOCIO_X_LOTACAO (
  CodEmpresaLotacao VARCHAR(3),
  CODEMPRESALOTACAOUNIDADE VARCHAR(3),
  CodLotacao VARCHAR(17),
  CODUNIDADE VARCHAR(17)
);

CREATE TABLE VINCULO (
  cadCodDetAssunto VARCHAR(10),
  cadDenominacao VARCHAR(70)
);

CREATE TABLE VINC_CENTRO_RESULTADO (
  vccCodCentroResultado VARCHAR(17)
);

CREATE TABLE WEB_APROVACAO_STATUS (
  CodPessoaAprov INT,
  DataAprov DATE
);

CREATE TABLE WEB_PROGRAMACAO_FERIAS (
  Total INT,
  prfCodPessoa INT,
  prfInicPerAquisitivo DATE,
  prfNroPeriodoGozo INT
);

-- Tables of the maker's libraries (the stand-ins in stubs/)

-- Users (CR77LibLogin.CR_f77Login, oLogin). Senha = SHA-256 of the password, lower-case hex;
-- NULL or '' = no password. Nivel 0 = administrator (every privilege, no restriction).
CREATE TABLE SIS_USUARIO (
  CodUsuario          VARCHAR(20)  NOT NULL,
  NomeUsuario         VARCHAR(60)  NULL,
  Senha               VARCHAR(64)  NULL,
  Nivel               SMALLINT     NOT NULL DEFAULT 1,
  NomeNivel           VARCHAR(40)  NULL,
  PrivilegioNivel     VARCHAR(20)  NULL,
  Habilitado          SMALLINT     NOT NULL DEFAULT 1,
  TempoMaxInatividade INT          NOT NULL DEFAULT 0,
  RestricaoHorario    SMALLINT     NOT NULL DEFAULT 0,
  PRIMARY KEY (CodUsuario)
);

-- Resources of each module (CRSegMgr80.RecursoSistema, CR77Lib.CR_f76BuscaPrivilegios).
CREATE TABLE SIS_RECURSO (
  NroModulo  INT          NOT NULL,
  CodRecurso VARCHAR(30)  NOT NULL,
  Descricao  VARCHAR(80)  NULL,
  PRIMARY KEY (NroModulo, CodRecurso)
);

-- Privileges of a profile on a resource: letters L read, I insert, A alter, E delete,
-- R reports/printing, X execute, S supervisor (e.g. 'LIAER').
CREATE TABLE SIS_PERFIL_RECURSO (
  CodPerfil  VARCHAR(20)  NOT NULL,
  NroModulo  INT          NOT NULL,
  CodRecurso VARCHAR(30)  NOT NULL,
  Privilegio VARCHAR(10)  NULL,
  PRIMARY KEY (CodPerfil, NroModulo, CodRecurso)
);

-- Audit trail (CR77Lib.oAudit.CR_Registra).
CREATE TABLE SIS_TRILHA_AUDITORIA (
  trlId          INT          NOT NULL AUTO_INCREMENT,
  trlDataHora    DATETIME     NOT NULL,
  trlCodUsuario  VARCHAR(20)  NULL,
  trlCodEmpresa  VARCHAR(10)  NULL,
  trlNroModulo   INT          NULL,
  trlNroEstacao  INT          NULL,
  trlNomeEstacao VARCHAR(60)  NULL,
  trlDescricao   VARCHAR(255) NULL,
  PRIMARY KEY (trlId)
);

-- Module table (CR77Lib.CR_vModulo: CR_vModulo(n).Nome).
CREATE TABLE SIS_MODULO (
  modNroModulo INT NOT NULL,
  modNome      VARCHAR(60) NULL,
  modSigla     VARCHAR(10) NULL,
  PRIMARY KEY (modNroModulo)
);

-- Module options (CROpcMgr80.CRGerenciadorOpcoes, oFAD.CR_fGetOpcaoModulo, the Opções dialog).
CREATE TABLE SIS_OPCAO_MODULO (
  opmNroModulo   INT NOT NULL,
  opmNroOpcao    INT NOT NULL,
  opmDenominacao VARCHAR(100) NULL,
  opmValor       VARCHAR(255) NULL,
  PRIMARY KEY (opmNroModulo, opmNroOpcao)
);

-- The payroll each user last selected in each company (CR_sSetIniParamCalc / CR_sGetIniParamCalc);
-- the payroll itself is read back from PARAMCALC.
CREATE TABLE SIS_PARAMCALC_USUARIO (
  pcuCodUsuario      VARCHAR(20) NOT NULL,
  pcuCodEmpresa      VARCHAR(3)  NOT NULL,
  pcuCodFolha        VARCHAR(4)  NULL,
  pcuDataCompetencia INT         NULL,
  pcuDtInicVigencia  DATE        NULL,
  pcuCaracFolha      SMALLINT    NULL,
  pcuTipoFolhaApr    VARCHAR(4)  NULL,
  pcuDtInicVigOrig   DATE        NULL,
  PRIMARY KEY (pcuCodUsuario, pcuCodEmpresa)
);

-- Customisations shown in the Customização menu (CR_f77CarregaCustomizacoes / CR_s77ExecutaCustomizacao):
-- cusCustomID '' = every customer; cusComando = program (and arguments) in the installation folder.
CREATE TABLE SIS_CUSTOMIZACAO (
  cusNroModulo   INT          NOT NULL,
  cusNroOpcao    INT          NOT NULL,
  cusCustomID    VARCHAR(10)  NULL,
  cusDenominacao VARCHAR(60)  NULL,
  cusComando     VARCHAR(255) NULL,
  PRIMARY KEY (cusNroModulo, cusNroOpcao)
);

-- Edit masks of fields (oModObj.CR_fGetMascEdicao): field 2 bank account, 3 agency, 4 CNPJ, 5 CEI,
-- 6 CPF, 9 cost centre, 10 department, 14 PIS; key 'global' or a bank/agency code.
CREATE TABLE SIS_MASCARA_EDICAO (
  mscNroCampo INT         NOT NULL,
  mscChave    VARCHAR(20) NOT NULL,
  mscMascara  VARCHAR(40) NULL,
  mscFormato  VARCHAR(40) NULL,
  PRIMARY KEY (mscNroCampo, mscChave)
);

-- Database version and service pack (oModObj.CR_f76GetDBVersao, fGetNroPackAtual).
CREATE TABLE SIS_VERSAO_BD (
  vbdVersao      VARCHAR(20) NOT NULL,
  vbdServicePack INT         NOT NULL,
  vbdDataHora    DATETIME    NULL,
  PRIMARY KEY (vbdVersao, vbdServicePack)
);

-- eSocial parameters (oModObj.CR_fGetParamGlobalESocial: level 0; CR_f77GetParamEmpESocial: level 1).
CREATE TABLE ESO_PARAMETRO (
  epaNivel        SMALLINT     NOT NULL,
  epaCodEmpresa   VARCHAR(3)   NOT NULL DEFAULT '',
  epaNroParametro INT          NOT NULL,
  epaConteudo     VARCHAR(255) NULL,
  PRIMARY KEY (epaNivel, epaCodEmpresa, epaNroParametro)
);

-- GPS values per workstation for the summaries (oModObj.CR_f76InicializaValoresGPS / CR_f76AtualizaValoresGPS).
CREATE TABLE REL_VALORES_GPS (
  rvgNroEstacao   VARCHAR(10) NOT NULL,
  rvgCodEmpresa   VARCHAR(3)  NOT NULL,
  rvgNroFilial    INT         NOT NULL,
  rvgCodGRPS      INT         NULL,
  rvgCompetencia  INT         NOT NULL,
  rvgQtdePessoas  INT         NULL,
  rvgValor        DECIMAL(15,2) NULL
);

-- Values of the user-defined person fields of ESTRUT_CAMPO_USUARIO (oModObj.CR_fGetCampoUsuario).
CREATE TABLE CAMPO_USUARIO_PESSOA (
  cupCodPessoa INT          NOT NULL,
  cupNroSeql   INT          NOT NULL,
  cupConteudo  VARCHAR(255) NULL,
  PRIMARY KEY (cupCodPessoa, cupNroSeql)
);

-- Access hours of users with a time-of-day restriction (oModObj.CR_f77VerificaRestrHorario):
-- uhrDiaSemana 0 = every day, 1 = Sunday .. 7 = Saturday; hours as 'HH:MM'.
CREATE TABLE SIS_USUARIO_HORARIO (
  uhrCodUsuario VARCHAR(20) NOT NULL,
  uhrDiaSemana  SMALLINT    NOT NULL,
  uhrHoraInicio VARCHAR(5)  NOT NULL,
  uhrHoraFim    VARCHAR(5)  NOT NULL
);

-- Tables of the outside programs and services (the calculation engine, ConsigaLinx)

-- One row per station: the request the calculation dialog writes (SetControle) and the progress /
-- end state the engine writes (Status: 0 waiting, 1 EmProcesso, 2 cancel requested by the
-- dialog, 3 ConcluidoSucesso, 4 ConcluidoErro, 5 ConcluidoCancel). f77DialogoCalculoSelEmp shows its
-- "matrículas específicas" tab only when the column SelMatriculas01 exists.
CREATE TABLE REM_CONTROLE_CALCULO (
  NroEstacao INT NOT NULL,
  CodUsuario VARCHAR(30) NULL,
  Operacao SMALLINT NOT NULL DEFAULT 0,
  ModoChamada SMALLINT NOT NULL DEFAULT 0,
  CodEmpresa VARCHAR(10) NULL,
  Empresas VARCHAR(2000) NULL,
  CodFolha VARCHAR(10) NULL,
  Competencia INT NULL,
  NroFilial SMALLINT NOT NULL DEFAULT 0,
  TipoPessoa VARCHAR(10) NULL,
  CodAgrupMatr VARCHAR(10) NULL,
  Depura SMALLINT NOT NULL DEFAULT 0,
  SelTipoCalculo SMALLINT NOT NULL DEFAULT 0,
  SelDtInicio VARCHAR(10) NULL,
  SelDtFinal VARCHAR(10) NULL,
  SelMatrInicial INT NOT NULL DEFAULT 0,
  SelMatrFinal INT NOT NULL DEFAULT 0,
  SelCodCargo VARCHAR(20) NULL,
  SelCodSindicato VARCHAR(20) NULL,
  SelCodLotacao VARCHAR(60) NULL,
  SelCodGPS INT NOT NULL DEFAULT 0,
  SelFeriasColetivas SMALLINT NOT NULL DEFAULT 0,
  SelTemAbono SMALLINT NOT NULL DEFAULT 0,
  SelTem13Sal SMALLINT NOT NULL DEFAULT 0,
  SelIdRescColetiva VARCHAR(30) NULL,
  SelIdFeriasMassa VARCHAR(30) NULL,
  SelMatriculas01 VARCHAR(1000) NULL,
  Status SMALLINT NOT NULL DEFAULT 0,
  ProgFase VARCHAR(200) NULL,
  ProgProcesso VARCHAR(200) NULL,
  ProgPercLocal SMALLINT NOT NULL DEFAULT 0,
  ProgPercGlobal SMALLINT NOT NULL DEFAULT 0,
  ErroCodigo INT NOT NULL DEFAULT 0,
  ErroMensagem VARCHAR(1000) NULL,
  ErroOndeOcorreu VARCHAR(200) NULL,
  ErroTipo SMALLINT NOT NULL DEFAULT 0,
  DataSolicitacao DATETIME NULL,
  DataAtualizacao DATETIME NULL,
  PRIMARY KEY (NroEstacao)
);

-- ConsigaLinx: what the (absent) service knows of each employee.
CREATE TABLE CONSIGALINX_COLABORADOR (
  clbCodPessoa INT NOT NULL,
  clbIdConsigaLinx VARCHAR(60) NULL,
  clbDataUltimoEnvio DATETIME NULL,
  clbOutroConsignado SMALLINT NOT NULL DEFAULT 0,
  PRIMARY KEY (clbCodPessoa)
);

CREATE TABLE CONSIGALINX_INFORME_PARCELA (
  ipdIdLote VARCHAR(60) NOT NULL,
  ipdIdParcela VARCHAR(60) NOT NULL,
  ipdCodPessoa INT NOT NULL,
  ipdIdContrato VARCHAR(60) NULL,
  ipdDataVencimento DATE NULL,
  ipdValor DECIMAL(15,2) NOT NULL DEFAULT 0,
  ipdValorIncluidoNaFolha DECIMAL(15,2) NOT NULL DEFAULT 0,
  ipdStatusDesconto SMALLINT NOT NULL DEFAULT 0,
  ipdStatusNotifRepasse SMALLINT NULL,
  ipdDataRepasse DATETIME NULL,
  PRIMARY KEY (ipdIdLote, ipdIdParcela)
);

-- Tables of the program's own classes

-- Scheduled benefit changes (o76BenefAltProgramada), the counterpart of CES_SALARIO_ALTPROG.
CREATE TABLE BNF_BENEFICIO_ALTPROG (
  CodEmpresa VARCHAR(10) NOT NULL,
  CodPessoa INT NOT NULL,
  CodBeneficio VARCHAR(10) NOT NULL,
  CompetVigencia INT NOT NULL,
  CodPlanoAtual VARCHAR(10) NULL,
  CodPlanoProposto VARCHAR(10) NULL,
  NroFaixaProposta SMALLINT NULL,
  Executado SMALLINT NOT NULL DEFAULT 0,
  PRIMARY KEY (CodEmpresa, CodPessoa, CodBeneficio, CompetVigencia)
);

-- Numbered vacation parameters (oParamFerias): parameter number + occurrence, text value, limit.
CREATE TABLE PARAMETRO_FERIAS (
  parFerNroParametro SMALLINT NOT NULL,
  parFerNroOcorPar SMALLINT NOT NULL,
  parFerDescricao VARCHAR(70),
  parFerValor VARCHAR(60),
  parFerLimite DECIMAL(15,4),
  PRIMARY KEY (parFerNroParametro, parFerNroOcorPar)
);

-- Queue of e-mail notices (o77EmlControleAviso); EML_AVISO keeps one "last sent" row per notice
-- and person and cannot hold several pending notices of one kind.
CREATE TABLE EML_CONTROLE_AVISO (
  ecaNroAviso INT NOT NULL AUTO_INCREMENT,
  ecaTipoAviso SMALLINT,
  ecaCodPessoa INT,
  ecaCodUsuario VARCHAR(30),
  ecaSituacao SMALLINT,
  ecaTextoMens VARCHAR(1000),
  ecaDataInclusao DATETIME,
  PRIMARY KEY (ecaNroAviso)
);

-- Management hierarchy per person (o77EstrutChefias): chain of supervisors, 20 slots of 12 digits.
CREATE TABLE ESTRUTURA_CHEFIAS (
  CodPessoa INT NOT NULL,
  CodEmpresa VARCHAR(3),
  NroFilial INT,
  CodEmpLotac VARCHAR(3),
  CodLotacao VARCHAR(17),
  NivelChefia SMALLINT,
  EstrutEspecifica VARCHAR(240),
  EstrutNavegacao VARCHAR(240),
  PRIMARY KEY (CodPessoa)
);

-- Values of the user-defined register fields (ESTRUT_CAMPO_USUARIO) per person
-- (oEstrCmpUsr, o76EstrutExtCadastro; the same values CR_fGetCampoUsuario reads).
CREATE TABLE VALOR_CAMPO_USUARIO (
  vcuCodPessoa INT NOT NULL,
  vcuUsuNroSeql INT NOT NULL,
  vcuString VARCHAR(255),
  vcuValorInt INT,
  vcuValorDbl DECIMAL(15,4),
  PRIMARY KEY (vcuCodPessoa, vcuUsuNroSeql)
);

-- GRRF workers (oGrrfTrab; the grt* columns f77Grrf reads)
CREATE TABLE GRRF_TRAB (
  grtCodEmpresa VARCHAR(3),
  grtNroFilial INT,
  grtCodPessoa INT,
  grtTpInscrTom SMALLINT,
  grtInscrTom VARCHAR(14)
);

-- Values and conversion factors of the economic indexes of INDIC_ECONOMICO (o77IndiceFator)
CREATE TABLE INDICE_FATOR (
  ifaCodIndicEconomico VARCHAR(8) NOT NULL,
  ifaDtInicVigencia DATE NOT NULL,
  ifaValorIndice DECIMAL(18,6),
  ifaFatorMultiplicacao DECIMAL(18,6),
  ifaFatorDivisao DECIMAL(18,6),
  PRIMARY KEY (ifaCodIndicEconomico, ifaDtInicVigencia)
);

CREATE TABLE GRL_INFOR_ALVO_CLAUS_N (
  grcTipoBanco INT NOT NULL,
  grcCodInfAlvo VARCHAR(60) NOT NULL,
  grcPropSentenca SMALLINT NOT NULL,
  grcCodClausula SMALLINT NOT NULL,
  grcNroSegmento SMALLINT NOT NULL,
  grcTextoSegmento VARCHAR(255),
  PRIMARY KEY (grcTipoBanco, grcCodInfAlvo, grcPropSentenca, grcCodClausula, grcNroSegmento)
);

-- Rows the program needs to start

-- Seed: the administrator (level 0, no password) and the resources of module 6 (REM) that
-- F_REM.F_fVerificaAcesso and f76SelFolhaEdita ask for.
INSERT INTO SIS_USUARIO (CodUsuario, NomeUsuario, Senha, Nivel, NomeNivel, PrivilegioNivel, Habilitado, TempoMaxInatividade, RestricaoHorario)
VALUES ('ADMIN', 'Administrador', NULL, 0, 'Administrador', 'LIAERXS', 1, 0, 0);

INSERT INTO SIS_RECURSO (NroModulo, CodRecurso, Descricao) VALUES
(6, 'ALTSITCOL', 'Alteração de situação de colaborador'),
(6, 'CADASTRO', 'Cadastros'),
(6, 'RUBRICA', 'Cadastros - Rubricas'),
(6, 'RUBFIXA', 'Cadastros - Rubricas fixas'),
(6, 'GRUPO', 'Cadastros - Grupos'),
(6, 'CADFOLHA', 'Cadastros - Folhas'),
(6, 'TABVAL', 'Tabelas de faixas anuais'),
(6, 'PAGTO', 'Mensalidades'),
(6, 'SELFOLHA', 'Mensalidades - Seleção de folhas'),
(6, 'MOVIMENTO', 'Mensalidades - Lançamentos'),
(6, 'IMPMOVIM', 'Mensalidades - Importação'),
(6, 'FERIAS', 'Férias'),
(6, 'FERPARAM', 'Férias - Parâmetros do período'),
(6, 'FERPROG', 'Férias - Programação'),
(6, 'FERCALC', 'Férias - Cálculo individual'),
(6, 'FERRELAT', 'Férias - Relatórios'),
(6, 'RESCISAO', 'Rescisão do contrato de trabalho'),
(6, 'RSCSELEC', 'Rescisões - Seleção de colaboradores'),
(6, 'RSCCALC', 'Rescisões - Cálculo individual'),
(6, 'RSCRELAT', 'Rescisões - Relatórios'),
(6, 'FOLHA', 'Cálculo da folha de pagamento'),
(6, 'FOLCALC', 'Folha - Cálculo individual'),
(6, 'FOLRELAT', 'Folha - Relatórios'),
(6, 'FOLCRED', 'Folha - Créditos bancários'),
(6, 'FOLCHQ', 'Folha - Cheques'),
(6, 'EXEMONIT', 'Execução de monitores'),
(6, 'FICHAFIN', 'Fichas financeiras'),
(6, 'RELAT', 'Relatórios'),
(6, 'RELRESUMO', 'Relatórios - Resumo de folha por congêneres'),
(6, 'RELGPS', 'Relatórios - Previdenciários'),
(6, 'RELIRRF', 'Relatórios - IRRF'),
(6, 'RELRUBCOL', 'Relatórios - Rubricas x colaborador'),
(6, 'RELSIND', 'Relatórios - Sindicatos'),
(6, 'RELFICHA', 'Relatórios - Ficha financeira simplificada'),
(6, 'RELRESFIN', 'Relatórios - Resumo financeiro'),
(6, 'RSGRPRUB', 'Relatórios - Grupos de rubricas'),
(6, 'RELADC', 'Relatórios - Listagem de ADC'),
(6, 'RELFPGRES', 'Relatórios - Resumo de folha de pagamento'),
(6, 'RELFFSIMP', 'Relatórios - Ficha financeira simplificada'),
(6, 'RELCPMEN', 'Relatórios - Comprovante mensal de rendimentos'),
(6, 'CTRHREXT', 'Opções - Controle de horas extras'),
(6, 'BCOHORAS', 'Opções - Lançamento de horas, benefícios e serviços'),
(6, 'EXPFICHA', 'Opções - Exportação da ficha financeira'),
(6, 'GRAFFIN', 'Opções - Histórico gráfico financeiro'),
(6, 'RELESP', 'Relatórios - Específicos de clientes'),
(6, 'OPCOES', 'Opções'),
(6, 'DEMCTBL', 'Opções - Demonstrativo contábil'),
(6, 'RESCOL', 'Opções - Seleção de colaborador'),
(6, 'FOLRESCOL', 'Folha - Ressincronização de colaboradores'),
(6, 'CTRLATIV', 'Cadastros - Controle de atividades'),
(6, 'CALPAGTO', 'Cadastros - Calendário de pagamento'),
(6, 'LICP', 'Licença prêmio'),
(6, 'LICPPARAM', 'Licença prêmio - Parâmetros do período'),
(6, 'LICPPROG', 'Licença prêmio - Programação'),
(6, 'LICPCALC', 'Licença prêmio - Cálculo individual'),
(6, 'LICPRELAT', 'Licença prêmio - Relatórios'),
(6, 'M06.02.005.005', 'Seleção de folha - autorização do processo');

-- The module (CR_vModulo(6).Nome, shown in the options dialog and messages).
INSERT INTO SIS_MODULO (modNroModulo, modNome, modSigla) VALUES
(6, 'Remuneração', 'REM');

-- A company with one enabled branch (filHabilitado 0 = enabled), and the companies whose tables it
-- uses (all its own).
INSERT INTO EMPRESA (empCodEmpresa, empRazaoSocial, empTipoEmpresa) VALUES
('001', 'Empresa Modelo Ltda', 1);

INSERT INTO FILIAL (filCodEmpresa, filNroFilial, filNomeFilial, filHabilitado, filCGCCompleto, filCEINumero,
  filCodTipoLogradouro, filEndRua, filEndNumero, filEndComplem, filEndBairro, filEndCidade, filEndEstado, filEndCEP) VALUES
('001', 1, 'Matriz', 0, '12345678000195', '', '1', 'Central', '100', '', 'Centro', 'São Paulo', 'SP', '01000000');

INSERT INTO EMPRESA_DESCRITOR (dcrCodEmpresa, dcrCodEmpRubrica, dcrCodEmpTpFolha, dcrCodEmpLotac, dcrCodEmpCargo,
  dcrCodEmpBenef, dcrCodEmpPrest, dcrCodEmpPlnContbl, dcrCodEmpHorar, dcrCodEmpCCusto, dcrCodEmpTabSalar,
  dcrCodEmpEquip, dcrCodEmpExMed) VALUES
('001', '001', '001', '001', '001', '001', '001', '001', '001', '001', '001', '001', '001');

-- The administrator's profile and its company (CR_f76CarregaEmpresasUsuario, CR_f77IniciaEmpresa).
INSERT INTO SIS_USUARIO_PERFIL (CodUsuario, CodPerfil) VALUES ('ADMIN', 'ADMIN');

INSERT INTO SIS_PERFIL_EMPRESA (CodPerfil, CodEmpresa) VALUES ('ADMIN', '001');

INSERT INTO SIS_PERFIL_FILIAL (CodPerfil, CodEmpresa, NroFilial) VALUES ('ADMIN', '001', 1);

-- Parameters read at start: installation 1 (registration numbers unique per company: 1 = yes),
-- installation 3 (minute fractions, used when company parameter 29 is blank), company 1 (as
-- installation 1), company 29 (minute fractions of the company; blank = use installation 3).
INSERT INTO PARAMETRO_INSTALACAO (parInsNroSequencial, parInsNomeParametro, parInsConteudoParam) VALUES
(1, 'Numeração de matrícula única por empresa', '1'),
(3, 'Tratamento de frações de minuto', '0');

INSERT INTO PARAMETRO_EMPRESA (parEmpCodEmpresa, parEmpNroSequencial, parEmpConteudoParam) VALUES
('001', 1, '1'),
('001', 29, '');

-- Database version: the main window shows reports 022/023 from service pack 20 on.
INSERT INTO SIS_VERSAO_BD (vbdVersao, vbdServicePack, vbdDataHora) VALUES ('8.0', 24, '2024-01-01 00:00:00');

-- Options of module 6 read by F_REM.F_sCarregaOpcoes (0..16); a blank value of options 0-3, 7, 9
-- and 10 would mean "on", so each has its value.
INSERT INTO SIS_OPCAO_MODULO (opmNroModulo, opmNroOpcao, opmDenominacao, opmValor) VALUES
(6, 0, 'Desprezar movimento original na importação (0 = não, 1 = sim)', '0'),
(6, 1, 'Permitir lançamento futuro sem parâmetro de cálculo (0 = não, 1 = sim)', '0'),
(6, 2, 'Deduzir do período aquisitivo as férias perdidas (0 = não, 1 = sim)', '0'),
(6, 3, 'Gerar informações de folha encerrada para a GFIP (0 = não, 1 = sim)', '0'),
(6, 4, 'Código de rubrica na importação (1 = sim)', '0'),
(6, 5, 'Permitir rescisão apropriada no cálculo (1 = sim)', '0'),
(6, 6, 'Permitir exclusão de alterações programadas sem cancelamento (1 = sim)', '0'),
(6, 7, 'Retenção de GRPS na competência (0) ou no cenário (1)', '0'),
(6, 8, 'Método de rateio de VT, VR e VA (1 ou 2)', '1'),
(6, 9, 'Avisar pessoas com lançamentos duplicados (0 = não, 1 = sim)', '0'),
(6, 10, 'Vincular espelho de ponto ao tipo de folha do usuário (0 = não, 1 = sim)', '0'),
(6, 11, 'Dias de antecedência do aviso de vencimento de férias (0 = sem aviso)', '0'),
(6, 12, 'Tipos de pessoa do aviso de vencimento de férias (separados por vírgula)', ''),
(6, 13, 'Tipo de rateio por projeto (0, 1 ou 2)', '0'),
(6, 14, 'Situações do aviso de vencimento de férias (separadas por vírgula)', ''),
(6, 15, 'Utilizar rubricas pré-determinadas no processamento de férias (1 = sim)', '0'),
(6, 16, 'Grupo de rubricas pré-determinadas no processamento de férias', '0');

-- Edit masks the reports ask for with the key 'global'.
INSERT INTO SIS_MASCARA_EDICAO (mscNroCampo, mscChave, mscMascara, mscFormato) VALUES
(2, 'global', '##########-#', '@@@@@@@@@@-@'),
(3, 'global', '####-#', '@@@@-@'),
(4, 'global', '##.###.###/####-##', '@@.@@@.@@@/@@@@-@@'),
(5, 'global', '##.###.#####/##', '@@.@@@.@@@@@/@@'),
(6, 'global', '###.###.###-##', '@@@.@@@.@@@-@@'),
(9, 'global', '##.##.###', '@@.@@.@@@'),
(10, 'global', '##.##.###', '@@.@@.@@@'),
(14, 'global', '###.#####.##-#', '@@@.@@@@@.@@-@');
