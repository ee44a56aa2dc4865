Option Strict Off
Option Explicit On

''' <summary>
''' Seleção de rescisão (SELECAO_RESCISAO): a programação da rescisão de uma pessoa, com causas,
''' aviso prévio, avos, médias do sindicato, dados do eSocial e consignados. MontaSetSelColet /
''' LeProximoSelColet selecionam os colaboradores candidatos da rescisão coletiva conforme os
''' filtros da tela. Datas como texto dd/mm/aaaa.
''' Retorno: 0 - registro carregado, 1 - nenhum registro (ou fim da série), 2 - erro.
''' </summary>
Friend Class o77SelecRescisaoNew
    Implements IDisposable

    ''' <summary>
    ''' Connection received through BD. The class only runs commands on it and never opens or closes
    ''' it.
    ''' </summary>
    Private mvarCn As ADODB.Connection
    ''' <summary>
    ''' Set opened by MontaSet: the selections of one person, newest competência first. MontaSet
    ''' releases only this one, so it can run while the collective list in mvarDsetSel is still
    ''' being walked.
    ''' </summary>
    Private mvarDset As ADODB.Recordset
    ''' <summary>
    ''' Set of collective-dismissal candidates, opened by MontaSetSelColet and advanced by
    ''' LeProximoSelColet. It is released only by a new MontaSetSelColet or by Dispose.
    ''' </summary>
    Private mvarDsetSel As ADODB.Recordset
    ''' <summary>
    ''' 0 means a row was copied into the fields, 1 means nothing was loaded or the end was reached,
    ''' 2 means an error. The constructor starts it at 1.
    ''' </summary>
    Private mvarRetorno As Short
    ''' <summary>
    ''' Decides whether MontaSet restricts by NroFilial and CodAgrupMatric. Setting BD also turns it
    ''' on.
    ''' </summary>
    Private mvarTotalSet As Boolean
    Private mvarTipoBanco As Short

    'Colunas da tabela
    Private mrscCodPessoa As Integer
    ''' <summary>
    ''' Together with CodPessoa, this is the key that BuscaInfFolhaResc uses to reread the same
    ''' selection row.
    ''' </summary>
    Private mrscCompetRescisao As Integer
    ''' <summary>
    ''' The rescisão dates are kept as text, filled through fLeData, and start as "" in the
    ''' constructor.
    ''' </summary>
    Private mrscDataRescisao As String
    Private mrscDataPagamento As String
    Private mrscCausaRescisao As String
    Private mrscCausaRscFGTS As String
    Private mrscCausaRscRAIS As String
    Private mrscCausaRscCAGED As String
    Private mrscCausaRscHomologNet As String
    Private mrscTipoContrTRCT As String
    Private mrscCodMotivoSaida As String
    Private mrscCodigoSaque As String
    Private mrscAvisoIndenizado As Short
    Private mrscInicAvisoPrevio As String
    Private mrscFimAvisoPrevio As String
    Private mrscNroDiasAviso As Short
    Private mrscTempoServico As String
    Private mrscAvosFeriasVenc As Short
    Private mrscAvosFeriasProp As Short
    Private mrscAvos13Salario As Short
    Private mrscDtInicPerAquisitivo As String
    Private mrscIdRecMesAtu As Short
    Private mrscIdRecMesAnt As Short
    Private mrscIdRefDissidio As Short
    Private mrscDiasAteFimContrato As Short
    Private mrscComplementar As Short
    Private mrscReposVaga As Short
    Private mrscDtHomologDissidio As String
    Private mrscForCalcMed13 As Short
    Private mrscForApurBase13 As Short
    Private mrscQtdeMeses13 As Double
    Private mrscMaioresMeses13 As Double
    Private mrscForCalcMedFer As Short
    Private mrscForApurBaseFer As Short
    Private mrscQtdeMesesFer As Double
    Private mrscMaioresMesesFer As Double
    Private mrscForCalcMedAvPrv As Short
    Private mrscQtdeMesesAvPrv As Double
    Private mrscMaioresMesesAvPrv As Double
    Private mrscJorSemAfastCumpr As Short
    Private mrscJorSabCumprSemAfast As Short
    Private mrscComprovNovoEmpr As Short
    Private mrscDispCumprAvPrevio As Short
    Private mrscContrTempoParcial As Short
    Private mrscTipoTrabUrbanoRural As Short
    Private mrscSalMesAntPago As Short
    Private mrscESCausaRscESocial As String
    Private mrscESTpAvisoPrevio As Short
    Private mrscESindCumprAvPrevio As Short
    Private mrscESTpAvisoPrevioObs As String
    Private mrscESDtReciboAviso As String
    Private mrscESDtFimQuarentena As String
    Private mrscESNrProcTrabalhista As String
    Private mrscESNrAtestadoObito As String
    Private mrscESDiretorNaoEmpregado As Short
    Private mrscESMotivoCancelamento As Short
    Private mrscESDtCancelamento As String
    Private mrscESMotivoCancelamentoObs As String
    Private mrscESNrInscricaoSucessao As String
    Private mrscConsInsConsig As String
    Private mrscConsNrContr As String
    Private mrscConsInsConsig1 As String
    Private mrscConsNrContr1 As String
    Private mrscConsInsConsig2 As String
    Private mrscConsNrContr2 As String
    Private mrscConsInsConsig3 As String
    Private mrscConsNrContr3 As String
    Private mrscPartFolEsp As Short
    Private mrscDtIniCalcDesligado As String
    Private mrscDtFimCalcDesligado As String

    'Dados da matrícula
    Private mvarNroFilial As Short
    ''' <summary>
    ''' Works as a filter for MontaSet and MontaSetSelColet, and as an output of sMoveDados, which
    ''' overwrites it with the row's agrupamento.
    ''' </summary>
    Private mvarCodAgrupMatric As String
    ''' <summary>
    ''' Filled only by the read routines; there is no setter, so callers cannot change it.
    ''' </summary>
    Private mvarNroMatrExterno As Integer
    Private mvarNomeExtenso As String
    Private mvarDataAdmissao As String
    Private mvarUltSituacao As String
    ''' <summary>
    ''' Decides whether sMoveDados reads the consignado columns, which the select brings in through
    ''' SELECAO_RESCISAO.* only when the database has them.
    ''' </summary>
    Private mvarIdEmprConsig As Short

    'Filtros da seleção coletiva
    Private mvarCondicao As Short
    Private mvarDtAdmissaoCol As String
    Private mvarTpContrato As String
    Private mvarLotacI As String
    Private mvarLotacF As String
    Private mvarCargoI As String
    Private mvarCargoF As String
    Private mvarCodGPS As Short
    Private mvarCodArea As String

#Region "Propriedades da tabela"
    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mrscCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mrscCodPessoa = Value
        End Set
    End Property

    Public Property CompetRescisao() As Integer
        Get
            CompetRescisao = mrscCompetRescisao
        End Get
        Set(ByVal Value As Integer)
            mrscCompetRescisao = Value
        End Set
    End Property

    Public Property DataRescisao() As String
        Get
            DataRescisao = mrscDataRescisao
        End Get
        Set(ByVal Value As String)
            mrscDataRescisao = Value
        End Set
    End Property

    Public Property DataPagamento() As String
        Get
            DataPagamento = mrscDataPagamento
        End Get
        Set(ByVal Value As String)
            mrscDataPagamento = Value
        End Set
    End Property

    Public Property CausaRescisao() As String
        Get
            CausaRescisao = mrscCausaRescisao
        End Get
        Set(ByVal Value As String)
            mrscCausaRescisao = Value
        End Set
    End Property

    Public Property CausaRscFGTS() As String
        Get
            CausaRscFGTS = mrscCausaRscFGTS
        End Get
        Set(ByVal Value As String)
            mrscCausaRscFGTS = Value
        End Set
    End Property

    Public Property CausaRscRAIS() As String
        Get
            CausaRscRAIS = mrscCausaRscRAIS
        End Get
        Set(ByVal Value As String)
            mrscCausaRscRAIS = Value
        End Set
    End Property

    Public Property CausaRscCAGED() As String
        Get
            CausaRscCAGED = mrscCausaRscCAGED
        End Get
        Set(ByVal Value As String)
            mrscCausaRscCAGED = Value
        End Set
    End Property

    Public Property CausaRscHomologNet() As String
        Get
            CausaRscHomologNet = mrscCausaRscHomologNet
        End Get
        Set(ByVal Value As String)
            mrscCausaRscHomologNet = Value
        End Set
    End Property

    Public Property TipoContrTRCT() As String
        Get
            TipoContrTRCT = mrscTipoContrTRCT
        End Get
        Set(ByVal Value As String)
            mrscTipoContrTRCT = Value
        End Set
    End Property

    Public Property CodMotivoSaida() As String
        Get
            CodMotivoSaida = mrscCodMotivoSaida
        End Get
        Set(ByVal Value As String)
            mrscCodMotivoSaida = Value
        End Set
    End Property

    Public Property CodigoSaque() As String
        Get
            CodigoSaque = mrscCodigoSaque
        End Get
        Set(ByVal Value As String)
            mrscCodigoSaque = Value
        End Set
    End Property

    Public Property AvisoIndenizado() As Short
        Get
            AvisoIndenizado = mrscAvisoIndenizado
        End Get
        Set(ByVal Value As Short)
            mrscAvisoIndenizado = Value
        End Set
    End Property

    Public Property InicAvisoPrevio() As String
        Get
            InicAvisoPrevio = mrscInicAvisoPrevio
        End Get
        Set(ByVal Value As String)
            mrscInicAvisoPrevio = Value
        End Set
    End Property

    Public Property FimAvisoPrevio() As String
        Get
            FimAvisoPrevio = mrscFimAvisoPrevio
        End Get
        Set(ByVal Value As String)
            mrscFimAvisoPrevio = Value
        End Set
    End Property

    Public Property NroDiasAviso() As Short
        Get
            NroDiasAviso = mrscNroDiasAviso
        End Get
        Set(ByVal Value As Short)
            mrscNroDiasAviso = Value
        End Set
    End Property

    Public Property TempoServico() As String
        Get
            TempoServico = mrscTempoServico
        End Get
        Set(ByVal Value As String)
            mrscTempoServico = Value
        End Set
    End Property

    Public Property AvosFeriasVenc() As Short
        Get
            AvosFeriasVenc = mrscAvosFeriasVenc
        End Get
        Set(ByVal Value As Short)
            mrscAvosFeriasVenc = Value
        End Set
    End Property

    Public Property AvosFeriasProp() As Short
        Get
            AvosFeriasProp = mrscAvosFeriasProp
        End Get
        Set(ByVal Value As Short)
            mrscAvosFeriasProp = Value
        End Set
    End Property

    Public Property Avos13Salario() As Short
        Get
            Avos13Salario = mrscAvos13Salario
        End Get
        Set(ByVal Value As Short)
            mrscAvos13Salario = Value
        End Set
    End Property

    Public Property DtInicPerAquisitivo() As String
        Get
            DtInicPerAquisitivo = mrscDtInicPerAquisitivo
        End Get
        Set(ByVal Value As String)
            mrscDtInicPerAquisitivo = Value
        End Set
    End Property

    Public Property IdRecMesAtu() As Short
        Get
            IdRecMesAtu = mrscIdRecMesAtu
        End Get
        Set(ByVal Value As Short)
            mrscIdRecMesAtu = Value
        End Set
    End Property

    Public Property IdRecMesAnt() As Short
        Get
            IdRecMesAnt = mrscIdRecMesAnt
        End Get
        Set(ByVal Value As Short)
            mrscIdRecMesAnt = Value
        End Set
    End Property

    Public Property IdRefDissidio() As Short
        Get
            IdRefDissidio = mrscIdRefDissidio
        End Get
        Set(ByVal Value As Short)
            mrscIdRefDissidio = Value
        End Set
    End Property

    Public Property DiasAteFimContrato() As Short
        Get
            DiasAteFimContrato = mrscDiasAteFimContrato
        End Get
        Set(ByVal Value As Short)
            mrscDiasAteFimContrato = Value
        End Set
    End Property

    Public Property Complementar() As Short
        Get
            Complementar = mrscComplementar
        End Get
        Set(ByVal Value As Short)
            mrscComplementar = Value
        End Set
    End Property

    Public Property ReposVaga() As Short
        Get
            ReposVaga = mrscReposVaga
        End Get
        Set(ByVal Value As Short)
            mrscReposVaga = Value
        End Set
    End Property

    Public Property DtHomologDissidio() As String
        Get
            DtHomologDissidio = mrscDtHomologDissidio
        End Get
        Set(ByVal Value As String)
            mrscDtHomologDissidio = Value
        End Set
    End Property

    Public Property ForCalcMed13() As Short
        Get
            ForCalcMed13 = mrscForCalcMed13
        End Get
        Set(ByVal Value As Short)
            mrscForCalcMed13 = Value
        End Set
    End Property

    Public Property ForApurBase13() As Short
        Get
            ForApurBase13 = mrscForApurBase13
        End Get
        Set(ByVal Value As Short)
            mrscForApurBase13 = Value
        End Set
    End Property

    Public Property QtdeMeses13() As Double
        Get
            QtdeMeses13 = mrscQtdeMeses13
        End Get
        Set(ByVal Value As Double)
            mrscQtdeMeses13 = Value
        End Set
    End Property

    Public Property MaioresMeses13() As Double
        Get
            MaioresMeses13 = mrscMaioresMeses13
        End Get
        Set(ByVal Value As Double)
            mrscMaioresMeses13 = Value
        End Set
    End Property

    Public Property ForCalcMedFer() As Short
        Get
            ForCalcMedFer = mrscForCalcMedFer
        End Get
        Set(ByVal Value As Short)
            mrscForCalcMedFer = Value
        End Set
    End Property

    Public Property ForApurBaseFer() As Short
        Get
            ForApurBaseFer = mrscForApurBaseFer
        End Get
        Set(ByVal Value As Short)
            mrscForApurBaseFer = Value
        End Set
    End Property

    Public Property QtdeMesesFer() As Double
        Get
            QtdeMesesFer = mrscQtdeMesesFer
        End Get
        Set(ByVal Value As Double)
            mrscQtdeMesesFer = Value
        End Set
    End Property

    Public Property MaioresMesesFer() As Double
        Get
            MaioresMesesFer = mrscMaioresMesesFer
        End Get
        Set(ByVal Value As Double)
            mrscMaioresMesesFer = Value
        End Set
    End Property

    Public Property ForCalcMedAvPrv() As Short
        Get
            ForCalcMedAvPrv = mrscForCalcMedAvPrv
        End Get
        Set(ByVal Value As Short)
            mrscForCalcMedAvPrv = Value
        End Set
    End Property

    Public Property QtdeMesesAvPrv() As Double
        Get
            QtdeMesesAvPrv = mrscQtdeMesesAvPrv
        End Get
        Set(ByVal Value As Double)
            mrscQtdeMesesAvPrv = Value
        End Set
    End Property

    Public Property MaioresMesesAvPrv() As Double
        Get
            MaioresMesesAvPrv = mrscMaioresMesesAvPrv
        End Get
        Set(ByVal Value As Double)
            mrscMaioresMesesAvPrv = Value
        End Set
    End Property

    Public Property JorSemAfastCumpr() As Short
        Get
            JorSemAfastCumpr = mrscJorSemAfastCumpr
        End Get
        Set(ByVal Value As Short)
            mrscJorSemAfastCumpr = Value
        End Set
    End Property

    Public Property JorSabCumprSemAfast() As Short
        Get
            JorSabCumprSemAfast = mrscJorSabCumprSemAfast
        End Get
        Set(ByVal Value As Short)
            mrscJorSabCumprSemAfast = Value
        End Set
    End Property

    Public Property ComprovNovoEmpr() As Short
        Get
            ComprovNovoEmpr = mrscComprovNovoEmpr
        End Get
        Set(ByVal Value As Short)
            mrscComprovNovoEmpr = Value
        End Set
    End Property

    Public Property DispCumprAvPrevio() As Short
        Get
            DispCumprAvPrevio = mrscDispCumprAvPrevio
        End Get
        Set(ByVal Value As Short)
            mrscDispCumprAvPrevio = Value
        End Set
    End Property

    Public Property ContrTempoParcial() As Short
        Get
            ContrTempoParcial = mrscContrTempoParcial
        End Get
        Set(ByVal Value As Short)
            mrscContrTempoParcial = Value
        End Set
    End Property

    Public Property TipoTrabUrbanoRural() As Short
        Get
            TipoTrabUrbanoRural = mrscTipoTrabUrbanoRural
        End Get
        Set(ByVal Value As Short)
            mrscTipoTrabUrbanoRural = Value
        End Set
    End Property

    Public Property SalMesAntPago() As Short
        Get
            SalMesAntPago = mrscSalMesAntPago
        End Get
        Set(ByVal Value As Short)
            mrscSalMesAntPago = Value
        End Set
    End Property

    Public Property ESCausaRscESocial() As String
        Get
            ESCausaRscESocial = mrscESCausaRscESocial
        End Get
        Set(ByVal Value As String)
            mrscESCausaRscESocial = Value
        End Set
    End Property

    Public Property ESTpAvisoPrevio() As Short
        Get
            ESTpAvisoPrevio = mrscESTpAvisoPrevio
        End Get
        Set(ByVal Value As Short)
            mrscESTpAvisoPrevio = Value
        End Set
    End Property

    Public Property ESindCumprAvPrevio() As Short
        Get
            ESindCumprAvPrevio = mrscESindCumprAvPrevio
        End Get
        Set(ByVal Value As Short)
            mrscESindCumprAvPrevio = Value
        End Set
    End Property

    Public Property ESTpAvisoPrevioObs() As String
        Get
            ESTpAvisoPrevioObs = mrscESTpAvisoPrevioObs
        End Get
        Set(ByVal Value As String)
            mrscESTpAvisoPrevioObs = Value
        End Set
    End Property

    Public Property ESDtReciboAviso() As String
        Get
            ESDtReciboAviso = mrscESDtReciboAviso
        End Get
        Set(ByVal Value As String)
            mrscESDtReciboAviso = Value
        End Set
    End Property

    Public Property ESDtFimQuarentena() As String
        Get
            ESDtFimQuarentena = mrscESDtFimQuarentena
        End Get
        Set(ByVal Value As String)
            mrscESDtFimQuarentena = Value
        End Set
    End Property

    Public Property ESNrProcTrabalhista() As String
        Get
            ESNrProcTrabalhista = mrscESNrProcTrabalhista
        End Get
        Set(ByVal Value As String)
            mrscESNrProcTrabalhista = Value
        End Set
    End Property

    Public Property ESNrAtestadoObito() As String
        Get
            ESNrAtestadoObito = mrscESNrAtestadoObito
        End Get
        Set(ByVal Value As String)
            mrscESNrAtestadoObito = Value
        End Set
    End Property

    Public Property ESDiretorNaoEmpregado() As Short
        Get
            ESDiretorNaoEmpregado = mrscESDiretorNaoEmpregado
        End Get
        Set(ByVal Value As Short)
            mrscESDiretorNaoEmpregado = Value
        End Set
    End Property

    Public Property ESMotivoCancelamento() As Short
        Get
            ESMotivoCancelamento = mrscESMotivoCancelamento
        End Get
        Set(ByVal Value As Short)
            mrscESMotivoCancelamento = Value
        End Set
    End Property

    Public Property ESDtCancelamento() As String
        Get
            ESDtCancelamento = mrscESDtCancelamento
        End Get
        Set(ByVal Value As String)
            mrscESDtCancelamento = Value
        End Set
    End Property

    Public Property ESMotivoCancelamentoObs() As String
        Get
            ESMotivoCancelamentoObs = mrscESMotivoCancelamentoObs
        End Get
        Set(ByVal Value As String)
            mrscESMotivoCancelamentoObs = Value
        End Set
    End Property

    Public Property ESNrInscricaoSucessao() As String
        Get
            ESNrInscricaoSucessao = mrscESNrInscricaoSucessao
        End Get
        Set(ByVal Value As String)
            mrscESNrInscricaoSucessao = Value
        End Set
    End Property

#End Region

#Region "Consignados (lidos quando IdEmprConsig = 1)"
    Public Property ConsInsConsig() As String
        Get
            ConsInsConsig = mrscConsInsConsig
        End Get
        Set(ByVal Value As String)
            mrscConsInsConsig = Value
        End Set
    End Property

    Public Property ConsNrContr() As String
        Get
            ConsNrContr = mrscConsNrContr
        End Get
        Set(ByVal Value As String)
            mrscConsNrContr = Value
        End Set
    End Property

    Public Property ConsInsConsig1() As String
        Get
            ConsInsConsig1 = mrscConsInsConsig1
        End Get
        Set(ByVal Value As String)
            mrscConsInsConsig1 = Value
        End Set
    End Property

    Public Property ConsNrContr1() As String
        Get
            ConsNrContr1 = mrscConsNrContr1
        End Get
        Set(ByVal Value As String)
            mrscConsNrContr1 = Value
        End Set
    End Property

    Public Property ConsInsConsig2() As String
        Get
            ConsInsConsig2 = mrscConsInsConsig2
        End Get
        Set(ByVal Value As String)
            mrscConsInsConsig2 = Value
        End Set
    End Property

    Public Property ConsNrContr2() As String
        Get
            ConsNrContr2 = mrscConsNrContr2
        End Get
        Set(ByVal Value As String)
            mrscConsNrContr2 = Value
        End Set
    End Property

    Public Property ConsInsConsig3() As String
        Get
            ConsInsConsig3 = mrscConsInsConsig3
        End Get
        Set(ByVal Value As String)
            mrscConsInsConsig3 = Value
        End Set
    End Property

    Public Property ConsNrContr3() As String
        Get
            ConsNrContr3 = mrscConsNrContr3
        End Get
        Set(ByVal Value As String)
            mrscConsNrContr3 = Value
        End Set
    End Property

#End Region

#Region "Folha de rescisão (BuscaInfFolhaResc)"
    Public Property PartFolEsp() As Short
        Get
            PartFolEsp = mrscPartFolEsp
        End Get
        Set(ByVal Value As Short)
            mrscPartFolEsp = Value
        End Set
    End Property

    Public Property DtIniCalcDesligado() As String
        Get
            DtIniCalcDesligado = mrscDtIniCalcDesligado
        End Get
        Set(ByVal Value As String)
            mrscDtIniCalcDesligado = Value
        End Set
    End Property

    Public Property DtFimCalcDesligado() As String
        Get
            DtFimCalcDesligado = mrscDtFimCalcDesligado
        End Get
        Set(ByVal Value As String)
            mrscDtFimCalcDesligado = Value
        End Set
    End Property

#End Region

#Region "Matrícula, filtros e controle"
    Public Property NroFilial() As Short
        Get
            NroFilial = mvarNroFilial
        End Get
        Set(ByVal Value As Short)
            mvarNroFilial = Value
        End Set
    End Property

    Public Property CodAgrupMatric() As String
        Get
            CodAgrupMatric = mvarCodAgrupMatric
        End Get
        Set(ByVal Value As String)
            mvarCodAgrupMatric = Value
        End Set
    End Property

    Public ReadOnly Property NroMatrExterno() As Integer
        Get
            NroMatrExterno = mvarNroMatrExterno
        End Get
    End Property

    Public ReadOnly Property NomeExtenso() As String
        Get
            NomeExtenso = mvarNomeExtenso
        End Get
    End Property

    Public ReadOnly Property DataAdmissao() As String
        Get
            DataAdmissao = mvarDataAdmissao
        End Get
    End Property

    Public ReadOnly Property UltSituacao() As String
        Get
            UltSituacao = mvarUltSituacao
        End Get
    End Property

    ''' <summary>1 quando a base tem as colunas de consignados (rscConsIdConsig); 0 não as lê.</summary>
    Public Property IdEmprConsig() As Short
        Get
            IdEmprConsig = mvarIdEmprConsig
        End Get
        Set(ByVal Value As Short)
            mvarIdEmprConsig = Value
        End Set
    End Property

    ''' <summary>Índice da condição sobre a data de admissão: 0 =, 1 &gt;, 2 &lt;, 3 &gt;=, 4 &lt;=, 5 &lt;&gt;.</summary>
    Public WriteOnly Property Condicao() As Short
        Set(ByVal Value As Short)
            mvarCondicao = Value
        End Set
    End Property

    Public WriteOnly Property DtAdmissaoCol() As String
        Set(ByVal Value As String)
            mvarDtAdmissaoCol = Value
        End Set
    End Property

    Public WriteOnly Property TpContrato() As String
        Set(ByVal Value As String)
            mvarTpContrato = Value
        End Set
    End Property

    Public WriteOnly Property LotacI() As String
        Set(ByVal Value As String)
            mvarLotacI = Value
        End Set
    End Property

    Public WriteOnly Property LotacF() As String
        Set(ByVal Value As String)
            mvarLotacF = Value
        End Set
    End Property

    ''' <summary>Cargo inicial da faixa; "" ou "0" nos dois extremos = sem filtro de cargo.</summary>
    Public WriteOnly Property CargoI() As String
        Set(ByVal Value As String)
            mvarCargoI = Value
        End Set
    End Property

    Public WriteOnly Property CargoF() As String
        Set(ByVal Value As String)
            mvarCargoF = Value
        End Set
    End Property

    ''' <summary>GPS; 0 = sem filtro.</summary>
    Public WriteOnly Property CodGPS() As Short
        Set(ByVal Value As Short)
            mvarCodGPS = Value
        End Set
    End Property

    Public WriteOnly Property CodArea() As String
        Set(ByVal Value As String)
            mvarCodArea = Value
        End Set
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
            ' Assigning a connection also switches TotalSet on. To have MontaSet apply the filial
            ' and agrupamento filters, TotalSet = False must be set after BD, not before.
            mvarTotalSet = True
        End Set
    End Property

    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property

    ''' <summary>
    ''' False: MontaSet lê a seleção de CodPessoa restrita à filial NroFilial e ao agrupamento
    ''' CodAgrupMatric quando informados. True: lê a seleção de CodPessoa em qualquer filial e
    ''' agrupamento da empresa.
    ''' </summary>
    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal Value As Boolean)
            mvarTotalSet = Value
        End Set
    End Property

    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Lê a seleção de rescisão de CodPessoa na empresa pCodEmpresa (a de competência mais recente)
    ''' com a matrícula (NroFilial, NroMatrExterno, NomeExtenso) e a data de admissão.
    ''' </summary>
    Public Sub MontaSet(ByVal pCodEmpresa As String)
        On Error GoTo Err_MontaSet
        Dim sSql As String
        ' Values are collected in the same order as the ? markers are appended to sSql, and
        ' fComandoBD receives them in that order.
        Dim vPar As New System.Collections.Generic.List(Of Object)

        If mvarCn Is Nothing Then
            ' Unlike the other failures, a missing connection shows a message box to the user
            ' before returning 2.
            VBLibrary.VB6Methods.MsgBox6("o77SelecRescisaoNew:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If

        ' Only the single-person set is released; a collective list being walked in mvarDsetSel is
        ' kept.
        CR77Lib.CR_ReleaseObject(mvarDset)

        ' SELECAO_RESCISAO.* brings every rsc column that sMoveDados reads, including the
        ' consignado columns when they exist, plus the matrícula and admission columns it copies.
        sSql = "SELECT SELECAO_RESCISAO.*, mteNroFilial, mteCodAgrupMatr, mteNroMatrExterno, mteNomeExtenso, mteUltSituacao, pfuDtInicioContrato"
        sSql = sSql & " FROM (SELECAO_RESCISAO"
        ' The INNER JOIN drops selections of a person with no matrícula. The LEFT JOIN keeps the
        ' selection even without a PESSOA_FUNC row, in which case the admission date comes back
        ' null.
        sSql = sSql & " INNER JOIN MATRICULA_EXTERNA ON mteCodPessoa = rscCodPessoa)"
        sSql = sSql & " LEFT JOIN PESSOA_FUNC ON pfuCodPessoa = rscCodPessoa"
        ' mteCandidato = 0 leaves candidate matrículas out.
        sSql = sSql & " WHERE mteCodEmpresa = ? AND mteCandidato = 0 AND rscCodPessoa = ?"
        vPar.Add(pCodEmpresa)
        ' CodPessoa must be set, or loaded by a previous read, before the call. Its default is 0.
        vPar.Add(mrscCodPessoa)
        If Not mvarTotalSet Then
            ' NroFilial 0 means every filial. A negative value also adds no filter.
            If mvarNroFilial > 0 Then
                sSql = sSql & " AND mteNroFilial = ?"
                vPar.Add(mvarNroFilial)
            End If
            ' A blank or all-space agrupamento adds no filter; otherwise the trimmed value is
            ' sent.
            If Trim(mvarCodAgrupMatric) <> "" Then
                sSql = sSql & " AND mteCodAgrupMatr = ?"
                vPar.Add(Trim(mvarCodAgrupMatric))
            End If
        End If
        ' Newest competência first, so the row loaded is the latest programming. Example:
        ' selections in 202403 and 202406 load 202406. Among rows of the same competência, such as
        ' one per matrícula when no filial filter applies, the database chooses the order.
        sSql = sSql & " ORDER BY rscCompetRescisao DESC"

        ' The list becomes the positional parameter array for the command built on the connection.
        mvarDset = fComandoBD(mvarCn, sSql, vPar.ToArray()).Execute()

        ' With no row, Retorno is 1 and every field keeps its previous value, including CodPessoa.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        ' Only the first row, the most recent competência, is copied into the fields.
        sMoveDados()
        Exit Sub

Err_MontaSet:
        ' Errors from building or running the query end here with Retorno 2. Fields copied before
        ' the error keep their new values.
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o77SelecRescisaoNew - Método: MontaSet")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Lê as informações da folha de rescisão da seleção carregada (CodPessoa e CompetRescisao):
    ''' participação em folha especial e o período de cálculo de desligados.
    ''' </summary>
    Public Sub BuscaInfFolhaResc()
        On Error GoTo Err_Busca
        Dim rs As ADODB.Recordset
        Dim sSql As String

        ' The three values are reset first, so a person with no matching row ends with 0 and ""
        ' instead of the previous person's values.
        mrscPartFolEsp = 0
        mrscDtIniCalcDesligado = ""
        mrscDtFimCalcDesligado = ""

        sSql = "SELECT rscPartFolEsp, rscDtIniCalcDesligado, rscDtFimCalcDesligado FROM SELECAO_RESCISAO"
        sSql = sSql & " WHERE rscCodPessoa = ? AND rscCompetRescisao = ?"
        ' Uses the CodPessoa and CompetRescisao held at the moment, normally loaded by MontaSet. A
        ' missing connection or a failing query goes to the error handler.
        rs = fComandoBD(mvarCn, sSql, mrscCodPessoa, mrscCompetRescisao).Execute()
        If Not rs.EOF Then
            With rs
                mrscPartFolEsp = CShort(fLeNumero(.Fields("rscPartFolEsp").Value))
                mrscDtIniCalcDesligado = fLeData(.Fields("rscDtIniCalcDesligado").Value)
                mrscDtFimCalcDesligado = fLeData(.Fields("rscDtFimCalcDesligado").Value)
            End With
        End If
        ' Reached only when the query ran. The recordset is local, so it is closed before
        ' returning.
        rs.Close()
        Exit Sub

Err_Busca:
        ' This method never changes Retorno, on success or on failure; callers cannot tell from it
        ' whether the read worked.
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o77SelecRescisaoNew - Método: BuscaInfFolhaResc")
    End Sub

    ''' <summary>
    ''' Seleciona os colaboradores da empresa pCodEmpresa candidatos à rescisão coletiva: não
    ''' demitidos, com os filtros de filial, agrupamento, admissão, tipo de contrato, faixas de
    ''' lotação e cargo, GPS e área. Cada linha traz CodPessoa, NroMatrExterno, NomeExtenso e
    ''' UltSituacao.
    ''' </summary>
    Public Sub MontaSetSelColet(ByVal pCodEmpresa As String)
        On Error GoTo Err_Sel
        Dim sSql As String
        Dim vPar As New System.Collections.Generic.List(Of Object)

        If mvarCn Is Nothing Then
            ' Same rule as MontaSet: without a connection a message is shown, Retorno is 2, and
            ' any open candidate list stays.
            VBLibrary.VB6Methods.MsgBox6("o77SelecRescisaoNew:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSetSelColet")
            mvarRetorno = 2
            Exit Sub
        End If

        ' Only the candidate list is replaced; a set loaded by MontaSet is untouched.
        CR77Lib.CR_ReleaseObject(mvarDsetSel)

        sSql = "SELECT mteCodPessoa, mteNroFilial, mteNroMatrExterno, mteNomeExtenso, mteUltSituacao, pfuDtInicioContrato"
        sSql = sSql & " FROM (MATRICULA_EXTERNA"
        ' Both joins are INNER, so a matrícula without a PESSOA_FUNC or PESSOA_FIS_FUNC row is
        ' never a candidate.
        sSql = sSql & " INNER JOIN PESSOA_FUNC ON pfuCodPessoa = mteCodPessoa)"
        sSql = sSql & " INNER JOIN PESSOA_FIS_FUNC ON pffCodPessoa = mteCodPessoa"
        sSql = sSql & " WHERE mteCodEmpresa = ?"
        vPar.Add(pCodEmpresa)
        sSql = sSql & " AND mteCandidato = 0"
        ' A null situação is kept, and only the value '3' is excluded. Comparing with the text '3'
        ' matches the column's stored text.
        sSql = sSql & " AND (mteUltSituacao IS NULL OR mteUltSituacao <> '3')"
        ' A person with a rescisão date already recorded is not offered again.
        sSql = sSql & " AND pffDtRescisao IS NULL"

        ' Unlike MontaSet, these filial and agrupamento filters do not depend on TotalSet.
        ' NroFilial 0 or a blank agrupamento adds nothing.
        If mvarNroFilial > 0 Then
            sSql = sSql & " AND mteNroFilial = ?"
            vPar.Add(mvarNroFilial)
        End If
        If Trim(mvarCodAgrupMatric) <> "" Then
            sSql = sSql & " AND mteCodAgrupMatr = ?"
            vPar.Add(Trim(mvarCodAgrupMatric))
        End If
        ' The admission filter is added only when fDataSql gives a non-null value for the typed
        ' date. The operator text is spliced in from fOperador(Condicao), while the date itself is
        ' sent as a parameter.
        If Not IsDBNull(fDataSql(mvarDtAdmissaoCol)) Then
            sSql = sSql & " AND pfuDtInicioContrato " & fOperador(mvarCondicao) & " ?"
            vPar.Add(fDataSql(mvarDtAdmissaoCol))
        End If
        ' A blank contract type adds no filter; otherwise the trimmed code must match exactly.
        If Trim(mvarTpContrato) <> "" Then
            sSql = sSql & " AND pfuTipoContrato = ?"
            vPar.Add(Trim(mvarTpContrato))
        End If
        ' fFiltroLotacaoCargo receives vPar so that values for any markers in its returned text
        ' enter the list at the same position. Moving this call before or after another filter
        ' step would misalign markers and values.
        sSql = sSql & fFiltroLotacaoCargo(vPar, mvarLotacI, mvarLotacF, mvarCargoI, mvarCargoF)
        ' A CodGPS of 0 or less adds no filter.
        If mvarCodGPS > 0 Then
            sSql = sSql & " AND pfuCodGRPS = ?"
            vPar.Add(mvarCodGPS)
        End If
        ' The area restriction follows the same rule as the lotação and cargo step: its values go
        ' into vPar at the point its text is appended.
        sSql = sSql & fFiltroAreaRestricao(vPar, mvarCodArea)
        ' Ordering by external number, then CodPessoa, gives a stable order even when two
        ' matrículas share a number.
        sSql = sSql & " ORDER BY mteNroMatrExterno ASC, mteCodPessoa ASC"

        mvarDsetSel = fComandoBD(mvarCn, sSql, vPar.ToArray()).Execute()

        ' No candidate gives Retorno 1; the fields are left as they were.
        If mvarDsetSel.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        ' Copies the first candidate, so after a successful call the fields already describe the
        ' first row.
        sMoveDadosSel()
        Exit Sub

Err_Sel:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o77SelecRescisaoNew - Método: MontaSetSelColet")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Advances the candidate list. Retorno becomes 0 with the next row loaded, or 1 when the list
    ''' was never opened or is exhausted.
    ''' </summary>
    Public Sub LeProximoSelColet()
        On Error Resume Next
        If mvarDsetSel Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        ' The EOF test comes before MoveNext, so a call after the last row returns 1 at once
        ' instead of attempting a move past the end.
        If mvarDsetSel.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        mvarDsetSel.MoveNext()
        If mvarDsetSel.EOF Then
            mvarRetorno = 1
        Else
            sMoveDadosSel()
        End If
    End Sub

    ''' <summary>
    ''' Copies the whole current row of mvarDset into the fields. Each read goes through fLeNumero,
    ''' fLeData or fLeTexto, so null columns reach the fields as the values those helpers give.
    ''' </summary>
    Private Sub sMoveDados()
        On Error GoTo Err_MoveDados

        If mvarDset Is Nothing OrElse mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        With mvarDset
            ' The numeric columns are narrowed with CInt or CShort. A value outside the target
            ' range raises an error, so the handler sets Retorno 2 and later fields keep their old
            ' values.
            mrscCodPessoa = CInt(fLeNumero(.Fields("rscCodPessoa").Value))
            mrscCompetRescisao = CInt(fLeNumero(.Fields("rscCompetRescisao").Value))
            mrscDataRescisao = fLeData(.Fields("rscDataRescisao").Value)
            mrscDataPagamento = fLeData(.Fields("rscDataPagamento").Value)
            mrscCausaRescisao = fLeTexto(.Fields("rscCausaRescisao").Value)
            mrscCausaRscFGTS = fLeTexto(.Fields("rscCausaRscFGTS").Value)
            mrscCausaRscRAIS = fLeTexto(.Fields("rscCausaRscRAIS").Value)
            mrscCausaRscCAGED = fLeTexto(.Fields("rscCausaRscCAGED").Value)
            mrscCausaRscHomologNet = fLeTexto(.Fields("rscCausaRscHomologNet").Value)
            mrscTipoContrTRCT = fLeTexto(.Fields("rscTipoContrTRCT").Value)
            mrscCodMotivoSaida = fLeTexto(.Fields("rscCodMotivoSaida").Value)
            mrscCodigoSaque = fLeTexto(.Fields("rscCodigoSaque").Value)
            mrscAvisoIndenizado = CShort(fLeNumero(.Fields("rscAvisoIndenizado").Value))
            mrscInicAvisoPrevio = fLeData(.Fields("rscInicAvisoPrevio").Value)
            mrscFimAvisoPrevio = fLeData(.Fields("rscFimAvisoPrevio").Value)
            mrscNroDiasAviso = CShort(fLeNumero(.Fields("rscNroDiasAviso").Value))
            mrscTempoServico = fLeTexto(.Fields("rscTempoServico").Value)
            mrscAvosFeriasVenc = CShort(fLeNumero(.Fields("rscAvosFeriasVenc").Value))
            mrscAvosFeriasProp = CShort(fLeNumero(.Fields("rscAvosFeriasProp").Value))
            mrscAvos13Salario = CShort(fLeNumero(.Fields("rscAvos13Salario").Value))
            mrscDtInicPerAquisitivo = fLeData(.Fields("rscDtInicPerAquisitivo").Value)
            mrscIdRecMesAtu = CShort(fLeNumero(.Fields("rscIdRecMesAtu").Value))
            mrscIdRecMesAnt = CShort(fLeNumero(.Fields("rscIdRecMesAnt").Value))
            mrscIdRefDissidio = CShort(fLeNumero(.Fields("rscIdRefDissidio").Value))
            mrscDiasAteFimContrato = CShort(fLeNumero(.Fields("rscDiasAteFimContrato").Value))
            mrscComplementar = CShort(fLeNumero(.Fields("rscComplementar").Value))
            mrscReposVaga = CShort(fLeNumero(.Fields("rscReposVaga").Value))
            mrscDtHomologDissidio = fLeData(.Fields("rscDtHomologDissidio").Value)
            mrscForCalcMed13 = CShort(fLeNumero(.Fields("rscForCalcMed13").Value))
            mrscForApurBase13 = CShort(fLeNumero(.Fields("rscForApurBase13").Value))
            ' Month quantities are stored as Double, so they are assigned without narrowing.
            mrscQtdeMeses13 = fLeNumero(.Fields("rscQtdeMeses13").Value)
            mrscMaioresMeses13 = fLeNumero(.Fields("rscMaioresMeses13").Value)
            mrscForCalcMedFer = CShort(fLeNumero(.Fields("rscForCalcMedFer").Value))
            mrscForApurBaseFer = CShort(fLeNumero(.Fields("rscForApurBaseFer").Value))
            mrscQtdeMesesFer = fLeNumero(.Fields("rscQtdeMesesFer").Value)
            mrscMaioresMesesFer = fLeNumero(.Fields("rscMaioresMesesFer").Value)
            mrscForCalcMedAvPrv = CShort(fLeNumero(.Fields("rscForCalcMedAvPrv").Value))
            mrscQtdeMesesAvPrv = fLeNumero(.Fields("rscQtdeMesesAvPrv").Value)
            mrscMaioresMesesAvPrv = fLeNumero(.Fields("rscMaioresMesesAvPrv").Value)
            mrscJorSemAfastCumpr = CShort(fLeNumero(.Fields("rscJorSemAfastCumpr").Value))
            mrscJorSabCumprSemAfast = CShort(fLeNumero(.Fields("rscJorSabCumprSemAfast").Value))
            mrscComprovNovoEmpr = CShort(fLeNumero(.Fields("rscComprovNovoEmpr").Value))
            mrscDispCumprAvPrevio = CShort(fLeNumero(.Fields("rscDispCumprAvPrevio").Value))
            mrscContrTempoParcial = CShort(fLeNumero(.Fields("rscContrTempoParcial").Value))
            mrscTipoTrabUrbanoRural = CShort(fLeNumero(.Fields("rscTipoTrabUrbanoRural").Value))
            mrscSalMesAntPago = CShort(fLeNumero(.Fields("rscSalMesAntPago").Value))
            mrscESCausaRscESocial = fLeTexto(.Fields("rscESCausaRscESocial").Value)
            mrscESTpAvisoPrevio = CShort(fLeNumero(.Fields("rscESTpAvisoPrevio").Value))
            mrscESindCumprAvPrevio = CShort(fLeNumero(.Fields("rscESindCumprAvPrevio").Value))
            mrscESTpAvisoPrevioObs = fLeTexto(.Fields("rscESTpAvisoPrevioObs").Value)
            mrscESDtReciboAviso = fLeData(.Fields("rscESDtReciboAviso").Value)
            mrscESDtFimQuarentena = fLeData(.Fields("rscESDtFimQuarentena").Value)
            mrscESNrProcTrabalhista = fLeTexto(.Fields("rscESNrProcTrabalhista").Value)
            mrscESNrAtestadoObito = fLeTexto(.Fields("rscESNrAtestadoObito").Value)
            mrscESDiretorNaoEmpregado = CShort(fLeNumero(.Fields("rscESDiretorNaoEmpregado").Value))
            mrscESMotivoCancelamento = CShort(fLeNumero(.Fields("rscESMotivoCancelamento").Value))
            mrscESDtCancelamento = fLeData(.Fields("rscESDtCancelamento").Value)
            mrscESMotivoCancelamentoObs = fLeTexto(.Fields("rscESMotivoCancelamentoObs").Value)
            mrscESNrInscricaoSucessao = fLeTexto(.Fields("rscESNrInscricaoSucessao").Value)
            ' The consignado columns are read only when IdEmprConsig is 1. Otherwise these fields
            ' keep their earlier values: "" from the constructor, or a previous row read with the
            ' flag on.
            If mvarIdEmprConsig = 1 Then
                mrscConsInsConsig = fLeTexto(.Fields("rscConsInsConsig").Value)
                mrscConsNrContr = fLeTexto(.Fields("rscConsNrContr").Value)
                mrscConsInsConsig1 = fLeTexto(.Fields("rscConsInsConsig1").Value)
                mrscConsNrContr1 = fLeTexto(.Fields("rscConsNrContr1").Value)
                mrscConsInsConsig2 = fLeTexto(.Fields("rscConsInsConsig2").Value)
                mrscConsNrContr2 = fLeTexto(.Fields("rscConsNrContr2").Value)
                mrscConsInsConsig3 = fLeTexto(.Fields("rscConsInsConsig3").Value)
                mrscConsNrContr3 = fLeTexto(.Fields("rscConsNrContr3").Value)
            End If
            ' NroFilial and CodAgrupMatric are overwritten with the row's values, and MontaSet and
            ' MontaSetSelColet also read them as filters. Reset them before a search with
            ' different filters.
            mvarNroFilial = CShort(fLeNumero(.Fields("mteNroFilial").Value))
            mvarCodAgrupMatric = fLeTexto(.Fields("mteCodAgrupMatr").Value)
            mvarNroMatrExterno = CInt(fLeNumero(.Fields("mteNroMatrExterno").Value))
            mvarNomeExtenso = fLeTexto(.Fields("mteNomeExtenso").Value)
            mvarUltSituacao = fLeTexto(.Fields("mteUltSituacao").Value)
            ' The admission date comes from PESSOA_FUNC through the LEFT JOIN, so it may be null
            ' for a selection whose person has no PESSOA_FUNC row.
            mvarDataAdmissao = fLeData(.Fields("pfuDtInicioContrato").Value)
        End With
        mvarRetorno = 0
        Exit Sub

Err_MoveDados:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o77SelecRescisaoNew - Método: MoveDados")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Copies only the matrícula columns of the current candidate. The rsc fields, and
    ''' CodAgrupMatric, keep their values from the last MontaSet or the constructor.
    ''' </summary>
    Private Sub sMoveDadosSel()
        On Error GoTo Err_MoveDados

        If mvarDsetSel Is Nothing OrElse mvarDsetSel.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        With mvarDsetSel
            ' CodPessoa becomes the candidate's, so calling MontaSet next reads that person's
            ' selection. If no selection exists, Retorno 1 leaves the older rsc fields in place.
            mrscCodPessoa = CInt(fLeNumero(.Fields("mteCodPessoa").Value))
            mvarNroFilial = CShort(fLeNumero(.Fields("mteNroFilial").Value))
            mvarNroMatrExterno = CInt(fLeNumero(.Fields("mteNroMatrExterno").Value))
            mvarNomeExtenso = fLeTexto(.Fields("mteNomeExtenso").Value)
            mvarUltSituacao = fLeTexto(.Fields("mteUltSituacao").Value)
            mvarDataAdmissao = fLeData(.Fields("pfuDtInicioContrato").Value)
        End With
        ' Retorno 0 means the candidate's six values were copied; it says nothing about the rsc
        ' fields.
        mvarRetorno = 0
        Exit Sub

Err_MoveDados:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o77SelecRescisaoNew - Método: MoveDadosSel")
        mvarRetorno = 2
    End Sub

    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarDset = Nothing
        mvarDsetSel = Nothing
        mvarTipoBanco = -1
        ' Retorno starts at 1, so an object that has read nothing reports "no record".
        mvarRetorno = 1
        ' Text fields start as "", so their properties return an empty string and not Nothing
        ' before the first read, and when the consignado columns are skipped.
        mrscDataRescisao = ""
        mrscDataPagamento = ""
        mrscCausaRescisao = ""
        mrscCausaRscFGTS = ""
        mrscCausaRscRAIS = ""
        mrscCausaRscCAGED = ""
        mrscCausaRscHomologNet = ""
        mrscTipoContrTRCT = ""
        mrscCodMotivoSaida = ""
        mrscCodigoSaque = ""
        mrscInicAvisoPrevio = ""
        mrscFimAvisoPrevio = ""
        mrscTempoServico = ""
        mrscDtInicPerAquisitivo = ""
        mrscDtHomologDissidio = ""
        mrscESCausaRscESocial = ""
        mrscESTpAvisoPrevioObs = ""
        mrscESDtReciboAviso = ""
        mrscESDtFimQuarentena = ""
        mrscESNrProcTrabalhista = ""
        mrscESNrAtestadoObito = ""
        mrscESDtCancelamento = ""
        mrscESMotivoCancelamentoObs = ""
        mrscESNrInscricaoSucessao = ""
        mrscConsInsConsig = ""
        mrscConsNrContr = ""
        mrscConsInsConsig1 = ""
        mrscConsNrContr1 = ""
        mrscConsInsConsig2 = ""
        mrscConsNrContr2 = ""
        mrscConsInsConsig3 = ""
        mrscConsNrContr3 = ""
        mrscDtIniCalcDesligado = ""
        mrscDtFimCalcDesligado = ""
        mvarCodAgrupMatric = ""
        mvarNomeExtenso = ""
        mvarDataAdmissao = ""
        mvarUltSituacao = ""
        mvarDtAdmissaoCol = ""
        mvarTpContrato = ""
        mvarLotacI = ""
        mvarLotacF = ""
        mvarCargoI = ""
        mvarCargoF = ""
        mvarCodArea = ""
    End Sub

    ''' <summary>
    ''' Releases both recordsets. The connection given through BD is left to the caller.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CR77Lib.CR_ReleaseObject(mvarDset)
        CR77Lib.CR_ReleaseObject(mvarDsetSel)
        GC.SuppressFinalize(Me)
    End Sub
End Class
