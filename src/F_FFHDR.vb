' Holds shared process-wide state as public module fields and has no methods. Any code in the
' program can read or overwrite these fields, so a value set by one caller stays visible to later
' callers until it is reassigned. Numeric fields start at zero and Object fields start at Nothing.
' Each field ending in Orig sits beside a same-named field and keeps a second value of it.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Module F_FFHDR

	'FUNCOES DE USO GERAL
	Public FF_lCodPessoa As Integer '=1
	''' <summary>
	''' Typed Object, so these can hold Nothing or any value, and with Option Strict Off each use is
	''' converted at run time.
	''' </summary>
	Public FF_dDtIniVig As Object '=2=1=1
	Public FF_dDtFimVig As Object '=2=1=1
	Public FF_lNroMatr As Integer '=3
	Public FF_lNroReg As Integer '=4
	Public FF_iNroFilial As Short '=5
	Public FF_sCdLotac As String = "" '=6
	Public FF_sTpPessoa As String = "" '=7
	Public FF_sCodEmpresa As String = "" '=8
	Public FF_sCdAgrMatr As String = "" '=9
	Public FF_sCodCargo As String = "" '=10
	Public FF_iTpEnqSal As Short '=11
	Public FF_dDtVigTbSal As Object '=12=10
	Public FF_sCdTabSal As String = "" '=13
	Public FF_sCodClasse As String = "" '=14
	Public FF_sCodHorario As String = "" '=15
	Public FF_sTpSalario As String = "" '=16
	Public FF_nHsFisicas As Double '=17
	Public FF_nHsDia As Double '=18    'NOVO EVOLUIR
	Public FF_sCodreceb As String = "" '=19
	Public FF_sCodMObra As String = "" '=20
	Public FF_iDepSF As Short '=21
	Public FF_iDepIR As Short '=22
	Public FF_iMultiContr As Short '=23
	Public FF_lNroMltContr As Integer '=24
	Public FF_sCodSindic As String = "" '=25
	Public FF_sCodSindicProf As String = "" '=26  'NOVO EVOLUIR
	Public FF_sNomeColab As String = "" '=27
	Public FF_sTpBenef As String = "" '=28   'NOVO EVOLUIR
	Public FF_iNivel As Short '=29
	Public FF_cSalario As Double '=30
	Public FF_iCodGRPS As Short '=31
	''' <summary>
	''' Unlike the other String fields, this one and the next have no initializer, so they start as
	''' Nothing rather than an empty string.
	''' </summary>
	Public FF_dDataIniATS As String '=32
	Public FF_dDtInicVigenciaOrig As String '=10
	Public FF_dDataPagto As Object
	Public FF_iCadNorRed As Short
	Public FF_iESIndMV As Short
	Public FF_iESIndSimples As Short
	Public FF_iESGrauExp As Short
	Public FF_sCodTime As String = ""
	Public FF_iNroFilialOrig As Short
	Public FF_iCodGpsOrig As Short
	Public FF_sCodEmpresaOrig As String = ""
	Public FF_lNroMatrOrig As Integer
	Public FF_sCdLotacOrig As String = ""
	Public FF_sESCodCategOrig As String = ""
	Public FF_iESIndMVOrig As Short
	Public FF_iESIndSimplesOrig As Short
	Public FF_iESGrauExpOrig As Short
	Public FF_iESremunSuc As Short '=33
	Public FF_sESCodCateg As String = ""
	Public FF_iModoOper As Short
	Public FF_iGeraHdr As Short
	Public FF_iRetorno As Short
	Public FF_sUltSituacao As String = ""
	Public FF_sCodCargoOrig As String = ""
End Module
