Imports ADODB
Imports VB = Microsoft.VisualBasic

Partial Friend Class o76Rubricas
	Implements System.IDisposable

	''' <summary>
	''' The connection and both recordsets are ADODB objects held for the life of the instance.
	''' Because the class is IDisposable, callers are expected to dispose each instance when done.
	''' </summary>
	Private mvarCn As Connection
    ''' <summary>
    ''' Recordset filled by MontaSetRegra, MontaSetDescr, MontaSet, MontaSetESocial and
    ''' MontaSetTabESocial. Each call replaces the previous result.
    ''' </summary>
    Private mvarDset As Recordset
    ''' <summary>
    ''' Second recordset, used only by MontaSetPrior and MontaSetTfr. Loading priorities or payroll
    ''' types therefore leaves the main result in mvarDset in place.
    ''' </summary>
    Private mvarDaux As Recordset

	''' <summary>
	''' As a Short, the pay item code is limited to -32768 through 32767. Widen this field, the
	''' final code and every place they are copied together.
	''' </summary>
	Private mrubCodigoRubrica As Short
	''' <summary>
	''' The reference bounds are Double, so fractional quantities are kept. Each bound is stored on
	''' its own, so nothing here keeps the minimum at or below the maximum; whoever assigns them
	''' owns that ordering.
	''' </summary>
	Private mrubReferMinima As Double
	Private mrubReferMaxima As Double
	''' <summary>
	''' The value bounds are also Double. Binary floating point holds amounts such as 0.1 only
	''' approximately, so an exact equality test against a limit can fail (0.1 + 0.2 is not exactly
	''' 0.3 as a Double).
	''' </summary>
	Private mrubValorMinimo As Double
	Private mrubValorMaximo As Double
	''' <summary>
	''' The emission order is a Short, so it is limited to -32768 through 32767, the same range as
	''' the pay item code.
	''' </summary>
	Private mrubOrdemEmissao As Short
	''' <summary>
	''' A Short field with no initializer, like each indicator from here to mrubEnqRubFixa, holds 0
	''' until something assigns it. A flag that was never loaded therefore reads as 0, not as an
	''' error.
	''' </summary>
	Private mrubIndImpressao As Short
	Private mrubPrioridade As Short
	''' <summary>
	''' The unit value is a Double and keeps fractions. The eSocial unit value mrubESVlUnit is a
	''' Short and rounds, so the two must not be copied into each other without expecting rounding.
	''' </summary>
	Private mrubValorUnitario As Double
	Private mrubGravaFicha As Short
	Private mrubParticipaRateio As Short
	''' <summary>
	''' This field is a Short like mrubCodigoRubrica, so it can hold any value that field can hold
	''' without overflow.
	''' </summary>
	Private mrubRateioRubrBase As Short
	Private mrubAutoComplem As Short
	Private mrubHabilitada As Short
	''' <summary>
	''' mrubEnqRubFixa ends the block of Short indicators that starts with mrubOrdemEmissao.
	''' </summary>
	Private mrubEnqRubFixa As Short
	''' <summary>
	''' Same Short range as the pay item code, so both codes stay comparable without conversion.
	''' </summary>
	Private mrubCodRubFinal As Short
	
	
    'variaveis para identificar o tipo de uso para a tela
	Private mvarModo As Short
	''' <summary>
	''' Written only on an empty result or an error. A successful call leaves whatever value an
	''' earlier call set.
	''' </summary>
	Private mvarRetorno As Short
	''' <summary>
	''' mvarOpVisual is a Short that starts at 0. It sits with mvarModo under the screen-use
	''' comment.
	''' </summary>
	Private mvarOpVisual As Short
	''' <summary>
	''' Read only by MontaSetDescr, where both branches currently build the same filter.
	''' </summary>
	Private mvarOptArgum As Short
	
	' ***** Atributos das Regras
	
    'Variaveis para Estado/Municipio
    Private mrubESNatRub As Integer
	''' <summary>
	''' These per-tax Short settings state how the item affects INSS, IRRF, FGTS and union dues. The
	''' process groups below hold the case numbers behind each treatment.
	''' </summary>
	Private mrubESINSS As Short
	''' <summary>
	''' The IRRF, FGTS and union-dues settings are Short, like the INSS setting above them, so each
	''' one holds a whole number only.
	''' </summary>
	Private mrubESIRRF As Short
	Private mrubESFGTS As Short
	Private mrubESContrSind As Short
	''' <summary>
	''' The four Rep settings (DSR, 13S, Ferias, Resc) are separate Short values. Setting one does
	''' not change the others.
	''' </summary>
	Private mrubESRepDSR As Short
	Private mrubESRep13S As Short
	Private mrubESRepFerias As Short
	Private mrubESRepResc As Short
	''' <summary>
	''' mrubESFator is a Double, while mrubESAlimFator, declared further down, is a Short. A
	''' fractional factor survives here but would be rounded if copied into the other field.
	''' </summary>
	Private mrubESFator As Double
	''' <summary>
	''' mrubNroFilLocal is a Short and starts at 0 until assigned.
	''' </summary>
	Private mrubNroFilLocal As Short
	
    'Var Processos
    Private mrubESTipoProcessoINSS As Short
    ''' <summary>
    ''' Only the INSS and RPPS groups carry an ExtDec field. The IRRF, FGTS and SIND groups hold
    ''' just a type and a number.
    ''' </summary>
    Private mrubESExtDecProcessoINSS As Short
    ''' <summary>
    ''' The base IRRF and FGTS types have no ExtDec companion, so only a type and a process number
    ''' describe these groups.
    ''' </summary>
    Private mrubESTipoProcessoIRRF As Short
    Private mrubESTipoProcessoFGTS As Short
    ''' <summary>
    ''' The SIND type fields are Double while every SIND type property exposes Short. Keep the
    ''' getters' CShort conversion if either type changes, or reads will fail to compile or lose the
    ''' rounding rule.
    ''' </summary>
    Private mrubESTipoProcessoSIND As Double
    ''' <summary>
    ''' mrubESInformativa is a Short indicator beside the process fields. It is not part of any
    ''' numbered slot.
    ''' </summary>
    Private mrubESInformativa As Short
	
    ''' <summary>
    ''' Numbered slots repeat the base process group so one pay item can cite several cases per tax.
    ''' Counting the unnumbered base slot, INSS has 16 (base plus 1 to 15), while IRRF, FGTS, SIND
    ''' and RPPS each have 10 (base plus 1 to 9).
    ''' </summary>
    Private mrubESTipoProcesso1INSS As Short
	''' <summary>
	''' Slot 1 repeats the base shape: an INSS type with its ExtDec, then the IRRF and FGTS types,
	''' then a SIND type held as Double.
	''' </summary>
	Private mrubESExtDecProcesso1INSS As Short
	Private mrubESTipoProcesso1IRRF As Short
	Private mrubESTipoProcesso1FGTS As Short
	''' <summary>
	''' Slot 1 SIND type, stored as Double like the base slot and read back through CShort.
	''' </summary>
	Private mrubESTipoProcesso1SIND As Double
	
    ''' <summary>
    ''' Slot 2 repeats the same shape as slot 1. Only the digit in the name tells the slots apart,
    ''' so a change to one slot usually has to be made in every slot.
    ''' </summary>
    Private mrubESTipoProcesso2INSS As Short
	Private mrubESExtDecProcesso2INSS As Short
	Private mrubESTipoProcesso2IRRF As Short
	Private mrubESTipoProcesso2FGTS As Short
	''' <summary>
	''' Slot 2's SIND type is a Double, like the base slot and slot 1, and is narrowed by CShort
	''' when read.
	''' </summary>
	Private mrubESTipoProcesso2SIND As Double
	
    ''' <summary>
    ''' Slot 3 group, same layout as slots 1 and 2.
    ''' </summary>
    Private mrubESTipoProcesso3INSS As Short
	Private mrubESExtDecProcesso3INSS As Short
	Private mrubESTipoProcesso3IRRF As Short
	Private mrubESTipoProcesso3FGTS As Short
	Private mrubESTipoProcesso3SIND As Double
	
    ''' <summary>
    ''' Slot 4 group, same layout.
    ''' </summary>
    Private mrubESTipoProcesso4INSS As Short
	Private mrubESExtDecProcesso4INSS As Short
	Private mrubESTipoProcesso4IRRF As Short
	Private mrubESTipoProcesso4FGTS As Short
	''' <summary>
	''' Slot 4's SIND type is again a Double read back through CShort.
	''' </summary>
	Private mrubESTipoProcesso4SIND As Double
	
    ''' <summary>
    ''' Slot 5 group, same layout.
    ''' </summary>
    Private mrubESTipoProcesso5INSS As Short
	Private mrubESExtDecProcesso5INSS As Short
	Private mrubESTipoProcesso5IRRF As Short
	Private mrubESTipoProcesso5FGTS As Short
	Private mrubESTipoProcesso5SIND As Double
	
    ''' <summary>
    ''' Slot 6 group, same layout.
    ''' </summary>
    Private mrubESTipoProcesso6INSS As Short
	Private mrubESExtDecProcesso6INSS As Short
	Private mrubESTipoProcesso6IRRF As Short
	Private mrubESTipoProcesso6FGTS As Short
	Private mrubESTipoProcesso6SIND As Double
	
    ''' <summary>
    ''' Slot 7 group, same layout.
    ''' </summary>
    Private mrubESTipoProcesso7INSS As Short
	Private mrubESExtDecProcesso7INSS As Short
	Private mrubESTipoProcesso7IRRF As Short
	Private mrubESTipoProcesso7FGTS As Short
	Private mrubESTipoProcesso7SIND As Double
	
    ''' <summary>
    ''' Slot 8 group, same layout.
    ''' </summary>
    Private mrubESTipoProcesso8INSS As Short
	Private mrubESExtDecProcesso8INSS As Short
	Private mrubESTipoProcesso8IRRF As Short
	Private mrubESTipoProcesso8FGTS As Short
	Private mrubESTipoProcesso8SIND As Double
	
	''' <summary>
	''' Slot 9 is the highest slot shared by all tax groups. Its INSS type and ExtDec are followed
	''' by the IRRF and FGTS types.
	''' </summary>
	Private mrubESTipoProcesso9INSS As Short
	Private mrubESExtDecProcesso9INSS As Short
	Private mrubESTipoProcesso9IRRF As Short
	Private mrubESTipoProcesso9FGTS As Short
	''' <summary>
	''' Stored as Double, but exposed as Short, like mrubESTipoProcessoSIND.
	''' </summary>
	Private mrubESTipoProcesso9SIND As Double
	
	''' <summary>
	''' mrubESAlimFator is a Short. If it is fed from mrubESFator, which is a Double, a factor of
	''' 1.5 becomes 2 and 0.5 becomes 0 under round-half-to-even.
	''' </summary>
	Private mrubESAlimFator As Short
	''' <summary>
	''' Stored as Short, but the ESVlUnit property takes and returns Double. Assigning 2.5 stores 2
	''' and assigning 3.5 stores 4, because the conversion rounds halves to even. A value outside
	''' the Short range raises an overflow.
	''' </summary>
	Private mrubESVlUnit As Short
	''' <summary>
	''' mrubESAlimVlUnit is a Short, so like mrubESVlUnit it cannot keep a fractional unit value.
	''' </summary>
	Private mrubESAlimVlUnit As Short
	''' <summary>
	''' This is a Double, unlike the Short flags beside it, so fractional values are kept.
	''' </summary>
	Private mrubESCompEvento As Double
	''' <summary>
	''' mrubESRefDivCHDia is a Short and therefore a whole number, with a 0 default until assigned.
	''' </summary>
	Private mrubESRefDivCHDia As Short
	
    ''' <summary>
    ''' Slots 10 to 15 exist for INSS only. No IRRF, FGTS, SIND or RPPS field goes past slot 9.
    ''' </summary>
    Private mrubESTipoProcesso10INSS As Short
	''' <summary>
	''' Slot 10 holds an INSS type and an ExtDec pair only. There are no IRRF, FGTS or SIND slot 10
	''' fields.
	''' </summary>
	Private mrubESExtDecProcesso10INSS As Short
	
	''' <summary>
	''' Slot 11, INSS type and ExtDec only.
	''' </summary>
	Private mrubESTipoProcesso11INSS As Short
	Private mrubESExtDecProcesso11INSS As Short
	
	''' <summary>
	''' Slot 12, INSS type and ExtDec only.
	''' </summary>
	Private mrubESTipoProcesso12INSS As Short
	Private mrubESExtDecProcesso12INSS As Short
	
	''' <summary>
	''' Slot 13, INSS type and ExtDec only.
	''' </summary>
	Private mrubESTipoProcesso13INSS As Short
	Private mrubESExtDecProcesso13INSS As Short
	
	''' <summary>
	''' Slot 14, INSS type and ExtDec only.
	''' </summary>
	Private mrubESTipoProcesso14INSS As Short
	Private mrubESExtDecProcesso14INSS As Short
	
	''' <summary>
	''' Slot 15 is the last INSS slot. Code looping over INSS slots must stop at 15.
	''' </summary>
	Private mrubESTipoProcesso15INSS As Short
	Private mrubESExtDecProcesso15INSS As Short

    ''' <summary>
    ''' mvarExpProc is a Boolean, so it is False until something sets it to True.
    ''' </summary>
    Private mvarExpProc As Boolean
	
    'Teto de remuneração do servidor(CPRP)
    Private mrubESCPRP As Short
    ''' <summary>
    ''' mrubESCPRPProc is a Short companion to mrubESCPRP. Both are read and written through the
    ''' properties of the same names further down.
    ''' </summary>
    Private mrubESCPRPProc As Short
    ''' <summary>
    ''' mrubEStetoLantalia is a Short, exposed unchanged through the EStetoLantalia property.
    ''' </summary>
    Private mrubEStetoLantalia As Short
	
	
	''' <summary>
	''' The RPPS groups follow the INSS shape (type, number, ExtDec) for the base slot and slots 1
	''' to 9.
	''' </summary>
	Private mrubESTipoProcessoRPPS As Short
	''' <summary>
	''' The base RPPS ExtDec pairs with mrubESTipoProcessoRPPS. Like every ExtDec field here, it is
	''' a Short.
	''' </summary>
	Private mrubESExtDecProcessoRPPS As Short
	
	''' <summary>
	''' RPPS slot 1: a type and an ExtDec, with the process number exposed through
	''' ESNroProcesso1RPPS.
	''' </summary>
	Private mrubESTipoProcesso1RPPS As Short
	Private mrubESExtDecProcesso1RPPS As Short
	
	''' <summary>
	''' RPPS slots 2 to 9 repeat the slot 1 pair. Only the digit in the name differs.
	''' </summary>
	Private mrubESTipoProcesso2RPPS As Short
	Private mrubESExtDecProcesso2RPPS As Short
	
	Private mrubESTipoProcesso3RPPS As Short
	Private mrubESExtDecProcesso3RPPS As Short
	
	Private mrubESTipoProcesso4RPPS As Short
	Private mrubESExtDecProcesso4RPPS As Short
	
	Private mrubESTipoProcesso5RPPS As Short
	Private mrubESExtDecProcesso5RPPS As Short
	
	Private mrubESTipoProcesso6RPPS As Short
	Private mrubESExtDecProcesso6RPPS As Short
	
	Private mrubESTipoProcesso7RPPS As Short
	Private mrubESExtDecProcesso7RPPS As Short
	
	Private mrubESTipoProcesso8RPPS As Short
	Private mrubESExtDecProcesso8RPPS As Short
	
	''' <summary>
	''' RPPS slot 9 is the last RPPS slot, matching the limit for IRRF, FGTS and SIND.
	''' </summary>
	Private mrubESTipoProcesso9RPPS As Short
	Private mrubESExtDecProcesso9RPPS As Short
	
	''' <summary>
	''' The RPPS base slot has no number in its name, just like the base INSS, IRRF, FGTS and SIND
	''' slots.
	''' </summary>
	Public Property ESTipoProcessoRPPS() As Short
		Get
			' Assigning to the property's own name sets the Get's return value. The value is
			' returned when the Get block ends.
			ESTipoProcessoRPPS = mrubESTipoProcessoRPPS
		End Get
		Set(ByVal Value As Short)
			' The setter stores any Short as given. Range or meaning checks, if any, must happen
			' before this call.
			mrubESTipoProcessoRPPS = Value
		End Set
	End Property
	
	''' <summary>
	''' The process number is a String, not a number, so leading zeros and separators are kept
	''' exactly as assigned.
	''' </summary>
	Public Property ESNroProcessoRPPS() As String
		Get
			ESNroProcessoRPPS = mrubESNroProcessoRPPS
		End Get
		Set(ByVal Value As String)
			' The string is stored as passed, without trimming, so " 123" and "123" are different
			' values.
			mrubESNroProcessoRPPS = Value
		End Set
	End Property
	
	''' <summary>
	''' The RPPS ExtDec is exposed as a Short, the same type as its backing field, so no conversion
	''' happens here.
	''' </summary>
	Public Property ESExtDecProcessoRPPS() As Short
		Get
			ESExtDecProcessoRPPS = mrubESExtDecProcessoRPPS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcessoRPPS = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 1 RPPS properties mirror the base RPPS trio: type, number and ExtDec.
	''' </summary>
	Public Property ESTipoProcesso1RPPS() As Short
		Get
			ESTipoProcesso1RPPS = mrubESTipoProcesso1RPPS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso1RPPS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso1RPPS() As String
		Get
			ESNroProcesso1RPPS = mrubESNroProcesso1RPPS
		End Get
		Set(ByVal Value As String)
			' Like the base number, the value is kept as given, including an empty string.
			mrubESNroProcesso1RPPS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso1RPPS() As Short
		Get
			ESExtDecProcesso1RPPS = mrubESExtDecProcesso1RPPS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso1RPPS = Value
		End Set
	End Property
	
	''' <summary>
	''' RPPS slot 2 trio; same pass-through getters and setters as slot 1.
	''' </summary>
	Public Property ESTipoProcesso2RPPS() As Short
		Get
			ESTipoProcesso2RPPS = mrubESTipoProcesso2RPPS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso2RPPS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso2RPPS() As String
		Get
			ESNroProcesso2RPPS = mrubESNroProcesso2RPPS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso2RPPS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso2RPPS() As Short
		Get
			ESExtDecProcesso2RPPS = mrubESExtDecProcesso2RPPS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso2RPPS = Value
		End Set
	End Property
	
	''' <summary>
	''' RPPS slot 3 trio.
	''' </summary>
	Public Property ESTipoProcesso3RPPS() As Short
		Get
			ESTipoProcesso3RPPS = mrubESTipoProcesso3RPPS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso3RPPS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso3RPPS() As String
		Get
			ESNroProcesso3RPPS = mrubESNroProcesso3RPPS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso3RPPS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso3RPPS() As Short
		Get
			ESExtDecProcesso3RPPS = mrubESExtDecProcesso3RPPS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso3RPPS = Value
		End Set
	End Property
	
	''' <summary>
	''' RPPS slot 4 trio.
	''' </summary>
	Public Property ESTipoProcesso4RPPS() As Short
		Get
			ESTipoProcesso4RPPS = mrubESTipoProcesso4RPPS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso4RPPS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso4RPPS() As String
		Get
			ESNroProcesso4RPPS = mrubESNroProcesso4RPPS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso4RPPS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso4RPPS() As Short
		Get
			ESExtDecProcesso4RPPS = mrubESExtDecProcesso4RPPS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso4RPPS = Value
		End Set
	End Property
	
	''' <summary>
	''' RPPS slot 5 trio.
	''' </summary>
	Public Property ESTipoProcesso5RPPS() As Short
		Get
			ESTipoProcesso5RPPS = mrubESTipoProcesso5RPPS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso5RPPS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso5RPPS() As String
		Get
			ESNroProcesso5RPPS = mrubESNroProcesso5RPPS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso5RPPS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso5RPPS() As Short
		Get
			ESExtDecProcesso5RPPS = mrubESExtDecProcesso5RPPS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso5RPPS = Value
		End Set
	End Property
	
	''' <summary>
	''' RPPS slot 6 trio.
	''' </summary>
	Public Property ESTipoProcesso6RPPS() As Short
		Get
			ESTipoProcesso6RPPS = mrubESTipoProcesso6RPPS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso6RPPS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso6RPPS() As String
		Get
			ESNroProcesso6RPPS = mrubESNroProcesso6RPPS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso6RPPS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso6RPPS() As Short
		Get
			ESExtDecProcesso6RPPS = mrubESExtDecProcesso6RPPS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso6RPPS = Value
		End Set
	End Property
	
	''' <summary>
	''' RPPS slot 7 trio.
	''' </summary>
	Public Property ESTipoProcesso7RPPS() As Short
		Get
			ESTipoProcesso7RPPS = mrubESTipoProcesso7RPPS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso7RPPS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso7RPPS() As String
		Get
			ESNroProcesso7RPPS = mrubESNroProcesso7RPPS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso7RPPS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso7RPPS() As Short
		Get
			ESExtDecProcesso7RPPS = mrubESExtDecProcesso7RPPS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso7RPPS = Value
		End Set
	End Property
	
	''' <summary>
	''' RPPS slot 8 trio.
	''' </summary>
	Public Property ESTipoProcesso8RPPS() As Short
		Get
			ESTipoProcesso8RPPS = mrubESTipoProcesso8RPPS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso8RPPS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso8RPPS() As String
		Get
			ESNroProcesso8RPPS = mrubESNroProcesso8RPPS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso8RPPS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso8RPPS() As Short
		Get
			ESExtDecProcesso8RPPS = mrubESExtDecProcesso8RPPS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso8RPPS = Value
		End Set
	End Property
	
	''' <summary>
	''' RPPS slot 9 trio, the last RPPS slot.
	''' </summary>
	Public Property ESTipoProcesso9RPPS() As Short
		Get
			ESTipoProcesso9RPPS = mrubESTipoProcesso9RPPS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso9RPPS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso9RPPS() As String
		Get
			ESNroProcesso9RPPS = mrubESNroProcesso9RPPS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso9RPPS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso9RPPS() As Short
		Get
			ESExtDecProcesso9RPPS = mrubESExtDecProcesso9RPPS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso9RPPS = Value
		End Set
	End Property
	
	''' <summary>
	''' ESCPRP passes its Short straight through in both directions, with no conversion.
	''' </summary>
	Public Property ESCPRP() As Short
		Get
			ESCPRP = mrubESCPRP
		End Get
		Set(ByVal Value As Short)
			mrubESCPRP = Value
		End Set
	End Property
	
	''' <summary>
	''' ESCPRPProc is independent of ESCPRP. Setting one leaves the other unchanged.
	''' </summary>
	Public Property ESCPRPProc() As Short
		Get
			ESCPRPProc = mrubESCPRPProc
		End Get
		Set(ByVal Value As Short)
			mrubESCPRPProc = Value
		End Set
	End Property
	
	''' <summary>
	''' EStetoLantalia is a plain Short pass-through. Its name is used as it stands in callers.
	''' </summary>
	Public Property EStetoLantalia() As Short
		Get
			EStetoLantalia = mrubEStetoLantalia
		End Get
		Set(ByVal Value As Short)
			mrubEStetoLantalia = Value
		End Set
	End Property
	
	''' <summary>
	''' These INSS-only slots 10 to 15 sit ahead of slot 1 in this file. Code that walks the slots
	''' must go by the number in the name, not by declaration order.
	''' </summary>
	Public Property ESTipoProcesso10INSS() As Short
		Get
			ESTipoProcesso10INSS = mrubESTipoProcesso10INSS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso10INSS = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 10 number: a String with no validation, so empty strings are stored too.
	''' </summary>
	Public Property ESNroProcesso10INSS() As String
		Get
			ESNroProcesso10INSS = mrubESNroProcesso10INSS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso10INSS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso10INSS() As Short
		Get
			ESExtDecProcesso10INSS = mrubESExtDecProcesso10INSS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso10INSS = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 11 INSS trio, same pass-through pattern as slot 10.
	''' </summary>
	Public Property ESTipoProcesso11INSS() As Short
		Get
			ESTipoProcesso11INSS = mrubESTipoProcesso11INSS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso11INSS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso11INSS() As String
		Get
			ESNroProcesso11INSS = mrubESNroProcesso11INSS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso11INSS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso11INSS() As Short
		Get
			ESExtDecProcesso11INSS = mrubESExtDecProcesso11INSS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso11INSS = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 12 INSS trio.
	''' </summary>
	Public Property ESTipoProcesso12INSS() As Short
		Get
			ESTipoProcesso12INSS = mrubESTipoProcesso12INSS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso12INSS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso12INSS() As String
		Get
			ESNroProcesso12INSS = mrubESNroProcesso12INSS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso12INSS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso12INSS() As Short
		Get
			ESExtDecProcesso12INSS = mrubESExtDecProcesso12INSS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso12INSS = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 13 INSS trio.
	''' </summary>
	Public Property ESTipoProcesso13INSS() As Short
		Get
			ESTipoProcesso13INSS = mrubESTipoProcesso13INSS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso13INSS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso13INSS() As String
		Get
			ESNroProcesso13INSS = mrubESNroProcesso13INSS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso13INSS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso13INSS() As Short
		Get
			ESExtDecProcesso13INSS = mrubESExtDecProcesso13INSS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso13INSS = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 14 INSS trio.
	''' </summary>
	Public Property ESTipoProcesso14INSS() As Short
		Get
			ESTipoProcesso14INSS = mrubESTipoProcesso14INSS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso14INSS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso14INSS() As String
		Get
			ESNroProcesso14INSS = mrubESNroProcesso14INSS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso14INSS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso14INSS() As Short
		Get
			ESExtDecProcesso14INSS = mrubESExtDecProcesso14INSS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso14INSS = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 15 INSS trio, the highest slot of any tax group.
	''' </summary>
	Public Property ESTipoProcesso15INSS() As Short
		Get
			ESTipoProcesso15INSS = mrubESTipoProcesso15INSS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso15INSS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso15INSS() As String
		Get
			ESNroProcesso15INSS = mrubESNroProcesso15INSS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso15INSS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso15INSS() As Short
		Get
			ESExtDecProcesso15INSS = mrubESExtDecProcesso15INSS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso15INSS = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 1 INSS properties follow slot 15 in this file but belong to the first numbered slot.
	''' </summary>
	Public Property ESTipoProcesso1INSS() As Short
		Get
			ESTipoProcesso1INSS = mrubESTipoProcesso1INSS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso1INSS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso1INSS() As String
		Get
			ESNroProcesso1INSS = mrubESNroProcesso1INSS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso1INSS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso1INSS() As Short
		Get
			ESExtDecProcesso1INSS = mrubESExtDecProcesso1INSS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso1INSS = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 1 IRRF has a type and a number only, with no ExtDec property.
	''' </summary>
	Public Property ESTipoProcesso1IRRF() As Short
		Get
			ESTipoProcesso1IRRF = mrubESTipoProcesso1IRRF
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso1IRRF = Value
		End Set
	End Property
	
	Public Property ESNroProcesso1IRRF() As String
		Get
			ESNroProcesso1IRRF = mrubESNroProcesso1IRRF
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso1IRRF = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 1 FGTS likewise has a type and a number only.
	''' </summary>
	Public Property ESTipoProcesso1FGTS() As Short
		Get
			ESTipoProcesso1FGTS = mrubESTipoProcesso1FGTS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso1FGTS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso1FGTS() As String
		Get
			ESNroProcesso1FGTS = mrubESNroProcesso1FGTS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso1FGTS = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso1SIND() As Short
		Get
			' CShort rounds a fractional Double to the nearest whole number, with halves going to
			' the even neighbour (2.5 becomes 2, 3.5 becomes 4). It throws OverflowException for
			' anything outside -32768 to 32767. Values that came in through the setter always read
			' back unchanged, but a value written straight to the field may not.
			ESTipoProcesso1SIND = CShort(mrubESTipoProcesso1SIND)
		End Get
		Set(ByVal Value As Short)
			' Widening a Short into the Double field is exact, so a value set here always reads
			' back as the same Short.
			mrubESTipoProcesso1SIND = Value
		End Set
	End Property
	
	''' <summary>
	''' The slot 1 SIND number is a plain String pass-through. Only the SIND type goes through a
	''' Double.
	''' </summary>
	Public Property ESNroProcesso1SIND() As String
		Get
			ESNroProcesso1SIND = mrubESNroProcesso1SIND
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso1SIND = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 2 properties: INSS type, number and ExtDec, then IRRF, FGTS and SIND type and number.
	''' </summary>
	Public Property ESTipoProcesso2INSS() As Short
		Get
			ESTipoProcesso2INSS = mrubESTipoProcesso2INSS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso2INSS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso2INSS() As String
		Get
			ESNroProcesso2INSS = mrubESNroProcesso2INSS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso2INSS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso2INSS() As Short
		Get
			ESExtDecProcesso2INSS = mrubESExtDecProcesso2INSS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso2INSS = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso2IRRF() As Short
		Get
			ESTipoProcesso2IRRF = mrubESTipoProcesso2IRRF
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso2IRRF = Value
		End Set
	End Property
	
	Public Property ESNroProcesso2IRRF() As String
		Get
			ESNroProcesso2IRRF = mrubESNroProcesso2IRRF
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso2IRRF = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso2FGTS() As Short
		Get
			ESTipoProcesso2FGTS = mrubESTipoProcesso2FGTS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso2FGTS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso2FGTS() As String
		Get
			ESNroProcesso2FGTS = mrubESNroProcesso2FGTS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso2FGTS = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso2SIND() As Short
		Get
			' Same Double to Short narrowing as slot 1, with the same rounding and overflow
			' behaviour.
			ESTipoProcesso2SIND = CShort(mrubESTipoProcesso2SIND)
		End Get
		Set(ByVal Value As Short)
			' Setting -32768 stores -32768.0 and setting 32767 stores 32767.0, so both ends of the
			' Short range survive the round trip.
			mrubESTipoProcesso2SIND = Value
		End Set
	End Property
	
	Public Property ESNroProcesso2SIND() As String
		Get
			ESNroProcesso2SIND = mrubESNroProcesso2SIND
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso2SIND = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 3 properties, same layout as slot 2.
	''' </summary>
	Public Property ESTipoProcesso3INSS() As Short
		Get
			ESTipoProcesso3INSS = mrubESTipoProcesso3INSS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso3INSS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso3INSS() As String
		Get
			ESNroProcesso3INSS = mrubESNroProcesso3INSS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso3INSS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso3INSS() As Short
		Get
			ESExtDecProcesso3INSS = mrubESExtDecProcesso3INSS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso3INSS = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso3IRRF() As Short
		Get
			ESTipoProcesso3IRRF = mrubESTipoProcesso3IRRF
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso3IRRF = Value
		End Set
	End Property
	
	Public Property ESNroProcesso3IRRF() As String
		Get
			ESNroProcesso3IRRF = mrubESNroProcesso3IRRF
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso3IRRF = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso3FGTS() As Short
		Get
			ESTipoProcesso3FGTS = mrubESTipoProcesso3FGTS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso3FGTS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso3FGTS() As String
		Get
			ESNroProcesso3FGTS = mrubESNroProcesso3FGTS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso3FGTS = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso3SIND() As Short
		Get
			' A field holding 7.5 reads as 8 and one holding 6.5 reads as 6. A field holding
			' 32767.5 rounds to 32768 and throws OverflowException instead of clamping to 32767.
			ESTipoProcesso3SIND = CShort(mrubESTipoProcesso3SIND)
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso3SIND = Value
		End Set
	End Property
	
	Public Property ESNroProcesso3SIND() As String
		Get
			ESNroProcesso3SIND = mrubESNroProcesso3SIND
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso3SIND = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 4 properties, same layout.
	''' </summary>
	Public Property ESTipoProcesso4INSS() As Short
		Get
			ESTipoProcesso4INSS = mrubESTipoProcesso4INSS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso4INSS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso4INSS() As String
		Get
			ESNroProcesso4INSS = mrubESNroProcesso4INSS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso4INSS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso4INSS() As Short
		Get
			ESExtDecProcesso4INSS = mrubESExtDecProcesso4INSS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso4INSS = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso4IRRF() As Short
		Get
			ESTipoProcesso4IRRF = mrubESTipoProcesso4IRRF
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso4IRRF = Value
		End Set
	End Property
	
	Public Property ESNroProcesso4IRRF() As String
		Get
			ESNroProcesso4IRRF = mrubESNroProcesso4IRRF
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso4IRRF = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso4FGTS() As Short
		Get
			ESTipoProcesso4FGTS = mrubESTipoProcesso4FGTS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso4FGTS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso4FGTS() As String
		Get
			ESNroProcesso4FGTS = mrubESNroProcesso4FGTS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso4FGTS = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso4SIND() As Short
		Get
			' A field holding -32768.5 rounds to the even neighbour -32768 and fits. A field
			' holding -32769.5 rounds to -32770 and throws.
			ESTipoProcesso4SIND = CShort(mrubESTipoProcesso4SIND)
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso4SIND = Value
		End Set
	End Property
	
	Public Property ESNroProcesso4SIND() As String
		Get
			ESNroProcesso4SIND = mrubESNroProcesso4SIND
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso4SIND = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 5 properties, same layout.
	''' </summary>
	Public Property ESTipoProcesso5INSS() As Short
		Get
			ESTipoProcesso5INSS = mrubESTipoProcesso5INSS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso5INSS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso5INSS() As String
		Get
			ESNroProcesso5INSS = mrubESNroProcesso5INSS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso5INSS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso5INSS() As Short
		Get
			ESExtDecProcesso5INSS = mrubESExtDecProcesso5INSS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso5INSS = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso5IRRF() As Short
		Get
			ESTipoProcesso5IRRF = mrubESTipoProcesso5IRRF
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso5IRRF = Value
		End Set
	End Property
	
	Public Property ESNroProcesso5IRRF() As String
		Get
			ESNroProcesso5IRRF = mrubESNroProcesso5IRRF
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso5IRRF = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso5FGTS() As Short
		Get
			ESTipoProcesso5FGTS = mrubESTipoProcesso5FGTS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso5FGTS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso5FGTS() As String
		Get
			ESNroProcesso5FGTS = mrubESNroProcesso5FGTS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso5FGTS = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso5SIND() As Short
		Get
			' A field holding -0.5 reads as 0, because 0 is the even neighbour of -0.5.
			ESTipoProcesso5SIND = CShort(mrubESTipoProcesso5SIND)
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso5SIND = Value
		End Set
	End Property
	
	Public Property ESNroProcesso5SIND() As String
		Get
			ESNroProcesso5SIND = mrubESNroProcesso5SIND
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso5SIND = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 6 properties, same layout.
	''' </summary>
	Public Property ESTipoProcesso6INSS() As Short
		Get
			ESTipoProcesso6INSS = mrubESTipoProcesso6INSS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso6INSS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso6INSS() As String
		Get
			ESNroProcesso6INSS = mrubESNroProcesso6INSS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso6INSS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso6INSS() As Short
		Get
			ESExtDecProcesso6INSS = mrubESExtDecProcesso6INSS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso6INSS = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso6IRRF() As Short
		Get
			ESTipoProcesso6IRRF = mrubESTipoProcesso6IRRF
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso6IRRF = Value
		End Set
	End Property
	
	Public Property ESNroProcesso6IRRF() As String
		Get
			ESNroProcesso6IRRF = mrubESNroProcesso6IRRF
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso6IRRF = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso6FGTS() As Short
		Get
			ESTipoProcesso6FGTS = mrubESTipoProcesso6FGTS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso6FGTS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso6FGTS() As String
		Get
			ESNroProcesso6FGTS = mrubESNroProcesso6FGTS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso6FGTS = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso6SIND() As Short
		Get
			' This is the same CShort narrowing as every other SIND type getter. Only values
			' outside the Short range after rounding make this Get throw.
			ESTipoProcesso6SIND = CShort(mrubESTipoProcesso6SIND)
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso6SIND = Value
		End Set
	End Property
	
	Public Property ESNroProcesso6SIND() As String
		Get
			ESNroProcesso6SIND = mrubESNroProcesso6SIND
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso6SIND = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 7 properties, same layout.
	''' </summary>
	Public Property ESTipoProcesso7INSS() As Short
		Get
			ESTipoProcesso7INSS = mrubESTipoProcesso7INSS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso7INSS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso7INSS() As String
		Get
			ESNroProcesso7INSS = mrubESNroProcesso7INSS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso7INSS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso7INSS() As Short
		Get
			ESExtDecProcesso7INSS = mrubESExtDecProcesso7INSS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso7INSS = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso7IRRF() As Short
		Get
			ESTipoProcesso7IRRF = mrubESTipoProcesso7IRRF
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso7IRRF = Value
		End Set
	End Property
	
	Public Property ESNroProcesso7IRRF() As String
		Get
			ESNroProcesso7IRRF = mrubESNroProcesso7IRRF
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso7IRRF = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso7FGTS() As Short
		Get
			ESTipoProcesso7FGTS = mrubESTipoProcesso7FGTS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso7FGTS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso7FGTS() As String
		Get
			ESNroProcesso7FGTS = mrubESNroProcesso7FGTS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso7FGTS = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso7SIND() As Short
		Get
			' A field holding 12.4 reads as 12 and one holding 12.6 reads as 13. Rounding goes to
			' even only for exact halves.
			ESTipoProcesso7SIND = CShort(mrubESTipoProcesso7SIND)
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso7SIND = Value
		End Set
	End Property
	
	Public Property ESNroProcesso7SIND() As String
		Get
			ESNroProcesso7SIND = mrubESNroProcesso7SIND
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso7SIND = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 8 properties, same layout.
	''' </summary>
	Public Property ESTipoProcesso8INSS() As Short
		Get
			ESTipoProcesso8INSS = mrubESTipoProcesso8INSS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso8INSS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso8INSS() As String
		Get
			ESNroProcesso8INSS = mrubESNroProcesso8INSS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso8INSS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso8INSS() As Short
		Get
			ESExtDecProcesso8INSS = mrubESExtDecProcesso8INSS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso8INSS = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso8IRRF() As Short
		Get
			ESTipoProcesso8IRRF = mrubESTipoProcesso8IRRF
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso8IRRF = Value
		End Set
	End Property
	
	Public Property ESNroProcesso8IRRF() As String
		Get
			ESNroProcesso8IRRF = mrubESNroProcesso8IRRF
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso8IRRF = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso8FGTS() As Short
		Get
			ESTipoProcesso8FGTS = mrubESTipoProcesso8FGTS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso8FGTS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso8FGTS() As String
		Get
			ESNroProcesso8FGTS = mrubESNroProcesso8FGTS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso8FGTS = Value
		End Set
	End Property
	
	Public Property ESTipoProcesso8SIND() As Short
		Get
			' Slot 8 SIND type: the same Double-to-Short read. It is lossless only for whole
			' numbers in -32768 to 32767.
			ESTipoProcesso8SIND = CShort(mrubESTipoProcesso8SIND)
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso8SIND = Value
		End Set
	End Property
	
	Public Property ESNroProcesso8SIND() As String
		Get
			ESNroProcesso8SIND = mrubESNroProcesso8SIND
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso8SIND = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 9 INSS properties are the last numbered INSS trio below slot 10.
	''' </summary>
	Public Property ESTipoProcesso9INSS() As Short
		Get
			ESTipoProcesso9INSS = mrubESTipoProcesso9INSS
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso9INSS = Value
		End Set
	End Property
	
	Public Property ESNroProcesso9INSS() As String
		Get
			ESNroProcesso9INSS = mrubESNroProcesso9INSS
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso9INSS = Value
		End Set
	End Property
	
	Public Property ESExtDecProcesso9INSS() As Short
		Get
			ESExtDecProcesso9INSS = mrubESExtDecProcesso9INSS
		End Get
		Set(ByVal Value As Short)
			mrubESExtDecProcesso9INSS = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 9 IRRF type, the highest IRRF slot. It is a Short pass-through like every IRRF type.
	''' </summary>
	Public Property ESTipoProcesso9IRRF() As Short
		Get
			ESTipoProcesso9IRRF = mrubESTipoProcesso9IRRF
		End Get
		Set(ByVal Value As Short)
			mrubESTipoProcesso9IRRF = Value
		End Set
	End Property
	
	''' <summary>
	''' Slot 9 IRRF number, kept as the exact String assigned, with no trimming or length check.
	''' </summary>
	Public Property ESNroProcesso9IRRF() As String
		Get
			ESNroProcesso9IRRF = mrubESNroProcesso9IRRF
		End Get
		Set(ByVal Value As String)
			mrubESNroProcesso9IRRF = Value
		End Set
	End Property
	
End Class
