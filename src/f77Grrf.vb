Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports VBLibrary
Imports CRSql80
Imports CRSql80.SqlHlp
Imports ConsigaLinx.API
Imports CRRelMgr80
Imports CRAudit80.AuditoriaVB6


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class f77Grrf
    Inherits VB6Form

	Private oGrrOcor As oGrrfOcorr
	Private oGrrTrab As oGrrfTrab
	Private oGrrf As oGrrf 'objeto oPad
	''' <summary>
	''' All three names take the Recordset type from the one As clause, so none of them is an Object
	''' or Variant; each stays Nothing until a recordset is assigned.
	''' </summary>
	Private dsetmte, dsetgrl, dsetgro As ADODB.Recordset

	''' <summary>
	''' These arrays are declared without bounds and stay Nothing until a ReDim, so calling UBound
	''' or indexing them before that throws.
	''' </summary>
	Private vtCodFolha() As String
	Private vtCompetFolha() As Integer
	Private vtDtInicVigencia() As String
	Private vtDtFimVigencia() As String
	Private vtTpFol() As Short
	Private vtCaracFolha() As Short
	Private vtCodArea() As String
	''' <summary>
	''' Short holds -32,768 to 32,767, and with overflow checks on, storing a larger count or length
	''' here raises OverflowException instead of wrapping.
	''' </summary>
	Private iMLen As Short
	Private llCompetencia As Integer
	Private RemSem13 As Double
	Private AvPrevio As Double
	Private vtFilial() As Short
	Private vrFaseProc As Short
	Private compet_ant As Integer
	Private datai As String
	Private dataf As String
	Private dd As String
	Private mm As String
	Private aa As String
	Private contSens As Short
	Private lgOcorr As Short
	Private Arqgrrf As Short
	Private Reg00 As TD_Grrf00
	Private Reg10 As TD_Grrf10
	Private Reg40 As TD_Grrf40
	Private Reg41 As TD_Grrf41
	Private Reg42 As TD_Grrf42
	Private Reg90 As TD_Grrf90

	'Variaveis de controle do grupo 10-12
	Private GrTp1012 As Boolean
	Private iIndEmp As Short
	''' <summary>
	''' This is a Short, so the same 32,767 ceiling applies.
	''' </summary>
	Private iNrEmpProc As Short
	Private IdInicio As Short
	Private vtColab() As Integer
	Private wgCodGrupo As Short
	'Lantalia. Semanal Valid. 13 Salario Final - Mes Ant.
	Private RemSem13MesAnt As Double

	'Somatórios utilizados no grupo 50-75

	'Total of Lantalia. contrib. RPPS
	Private SGrupo50V As Double
	'Total of Contrib. INSS Empr.
	Private SGrupo51R As Double
	Private SGrupo51V As Double
	'Total of Contrib. Descont. dos Empreg.
	Private SGrupo52R As Double
	Private SGrupo52V As Double
	'Salario Educação
	Private SGrupo53R As Double
	Private SGrupo53V As Double
	'Total of Lantalia. SAT
	Private SGrupo54V As Double
	'Total of Contrib. sob Comercial 1%
	Private SGrupo55R As Double
	Private SGrupo55V As Double
	'Principal
	Private SGrupo56V As Double
	'Total of Lantalia.Produ Rural
	Private SGrupo57R As Double
	Private SGrupo57V As Double
	'Lantalia. CART
	Private SGrupo58V As Double
	'Desconto 20% Autonom.
	Private SGrupo59V As Double
	'Total of Descont Contrib. Autonom.
	Private SGrupo60V As Double
	'Tot Contri RPPS
	Private SGrupo61R As Double
	Private SGrupo61V As Double
	'Remu3Beneficios
	Private SGrupo62V As Double
	' 13 Salario + Gratificação
	Private SGrupo63V As Double
	'Lantalia. Semanal Validação 13 Salario
	Private SGrupo64V As Double
	'Gratificação Natalina Lantalia. Ex-Empregados
	Private SGrupo65V As Double
	'13 Salario Ex-Empregados
	Private SGrupo66V As Double
	'Somat. Rubricas de Veículos
	Private SGrupo67V As Double
	'Aviso Prévio Total
	Private SGrupo68V As Double
	'Aviso Prévio Total Mês Anterior
	Private SGrupo69V As Double
	'Gratificação Natalina Remunerada
	Private SGrupo70V As Double
	'Gratificação Natalina Sobre Comercialização ao PAT
	Private SGrupo71V As Double
	'PLR Antecipado
	Private SGrupo72V As Double
	'PLR Apurado
	Private SGrupo73V As Double
	'Bônus Variável - Fact
	Private SGrupo74V As Double
	'Atualização Férias Coletivas
	Private SGrupo75V As Double

	''' <summary>
	''' This flag starts False for every new instance of the form.
	''' </summary>
	Private bVerificaCol As Boolean

	''' <summary>
	''' This value starts at 0 for every new instance of the form.
	''' </summary>
	Private iAltGlobal As Short

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These control arrays are not WithEvents, so no handler can bind to them with a Handles
    ''' clause; their events have to be wired some other way.
    ''' </summary>
    Public opTpProc As VB6ControlArray(Of VB6OptionButton)
    Public cmdPLst As VB6ControlArray(Of VB6CommandButton)
    Public opGrupo As VB6ControlArray(Of VB6OptionButton)
    Public opSitDecl As VB6ControlArray(Of VB6OptionButton)
    Public opNatDecl As VB6ControlArray(Of VB6OptionButton)
    Public opMgDest As VB6ControlArray(Of VB6OptionButton)

End Class
