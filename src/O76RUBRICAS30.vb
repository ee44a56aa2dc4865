Partial Class o76Rubricas30

    Implements System.IDisposable

    ''' <summary>
    ''' Holds one pay item's settings in memory, plus the ADODB connection and recordsets it works
    ''' with. The class implements IDisposable, so a caller that creates one should dispose it when
    ''' done rather than leave the ADODB objects to the garbage collector.
    ''' </summary>
    Dim mvarCn As ADODB.Connection 'local copy
    ''' <summary>
    ''' Both recordset references start as Nothing, like mvarCn above them. None of the properties
    ''' in this file reads or assigns them, so every accessor below works the same whether or not a
    ''' connection or recordset was ever opened.
    ''' </summary>
    Dim mvarDset As ADODB.Recordset 'local copy
    ''' <summary>
    ''' A second recordset reference, held apart from mvarDset. Assigning one of the two leaves the
    ''' other as it was, and each must be assigned before use because each starts as Nothing.
    ''' </summary>
    Dim mvarDaux As ADODB.Recordset 'local copy

    ''' <summary>
    ''' A Short field starts at zero, so this reads 0 until something assigns it. A stored 0
    ''' therefore looks the same as a value that was never set.
    ''' </summary>
    Dim mvarTipoBanco As Short 'Tipo do Banco de Dados em Uso
    ''' <summary>
    ''' Starts as Nothing. With Visual Basic's = operator Nothing compares equal to "", so
    ''' mrubCodEmpresa = "" is True for an unset code. Calling mrubCodEmpresa.Length on the same
    ''' unset field throws a NullReferenceException instead.
    ''' </summary>
    Dim mrubCodEmpresa As String
    ''' <summary>
    ''' The item code is a Short, so only values from -32768 to 32767 fit. Wider codes from the
    ''' database overflow when assigned.
    ''' </summary>
    Dim mrubCodigoRubrica As Short
    ''' <summary>
    ''' The name, short name, type and composition are plain strings. This class does no length
    ''' check on them, so whatever length is assigned stays in memory.
    ''' </summary>
    Dim mrubDenominacao As String
    Dim mrubNomeReduzido As String
    Dim mrubTipo As String
    Dim mrubComposicao As String
    ''' <summary>
    ''' Kept as text exactly as assigned, including any padding and letter case. A plain =
    ''' comparison treats "A" and "a" as different unless Option Compare Text is in effect.
    ''' </summary>
    Dim mrubTipoReferencia As String
    ''' <summary>
    ''' The two reference bounds and the two value bounds are four separate Double fields that start
    ''' at 0.0. The class keeps no ordering between a minimum and its maximum. Being binary floating
    ''' point, 0.1 + 0.2 gives 0.30000000000000004 rather than 0.3, so exact equality tests on these
    ''' amounts can fail.
    ''' </summary>
    Dim mrubReferMinima As Double
    Dim mrubReferMaxima As Double
    Dim mrubValorMinimo As Double
    Dim mrubValorMaximo As Double
    ''' <summary>
    ''' Held as Short, so an ordering value of 40000 arriving as an Integer or Double throws an
    ''' OverflowException when it is converted in, with default overflow checking. Sorting by this
    ''' field compares whole numbers only.
    ''' </summary>
    Dim mrubOrdemEmissao As Short
    Dim mrubVinculacao As String
    ''' <summary>
    ''' mrubIndImpressao and mrubPrioridade are Short like the ordering field, and both start at 0
    ''' until set.
    ''' </summary>
    Dim mrubIndImpressao As Short
    Dim mrubPrioridade As Short
    ''' <summary>
    ''' The rule code is a String, unlike the Short item code, so "007" and "7" stay different here,
    ''' whereas converting either to Short would give 7 for both.
    ''' </summary>
    Dim mrubCodigoRegra As String
    ''' <summary>
    ''' This unit value is a Double. It is a different field from mrubESVlUnit further down, which
    ''' is a Short, and setting one never changes the other.
    ''' </summary>
    Dim mrubValorUnitario As Double
    ''' <summary>
    ''' These three flags are Short rather than Boolean, so each can hold any whole number from
    ''' -32768 to 32767. Nothing here limits them to 0 and 1, or to 0 and -1.
    ''' </summary>
    Dim mrubGravaFicha As Short
    Dim mrubParticipaRateio As Short
    Dim mrubRateioRubrBase As Short

    ''' <summary>
    ''' Same Short flag style as above. All three start at 0 when the object is created.
    ''' </summary>
    Dim mrubAutoComplem As Short
    Dim mrubHabilitada As Short
    Dim mrubEnqRubFixa As Short

    ''' <summary>
    ''' Two text fields with the mtfr prefix, kept apart from the mrub item fields. Both start as
    ''' Nothing.
    ''' </summary>
    Dim mtfrCodFolha As String
    Dim mtfrDenomRotina As String
    ''' <summary>
    ''' Same Short type as mrubCodigoRubrica, so copying a value between these two never overflows
    ''' in either direction.
    ''' </summary>
    Dim mrubCodRubFinal As Short

    ''' <summary>
    ''' A new object has mvarModo = 0, which is neither of the two values listed beside it. It stays
    ''' outside both modes until something assigns 1 or 2.
    ''' </summary>
    Dim mvarModo As Short '1 - Login 2 - Dicionário
    ''' <summary>
    ''' mvarRetorno, mvarOpVisual and mvarOptArgum are plain Short values that start at 0. None of
    ''' the properties here reads or writes them.
    ''' </summary>
    Dim mvarRetorno As Short
    Dim mvarOpVisual As Short
    Dim mvarOptArgum As Short

    ''' <summary>
    ''' The rule name is a String separate from mrubCodigoRegra. Setting the code does not fill in
    ''' the name, so the two can disagree until both are assigned.
    ''' </summary>
    Dim mvarNomeRegra As String

    ''' <summary>
    ''' This is the only tax-treatment field declared as Integer. Its neighbours are Short, so
    ''' moving values between them can overflow above 32767.
    ''' </summary>
    Dim mrubESNatRub As Integer
    ''' <summary>
    ''' These tax flags are Short and start at 0. Moving mrubESNatRub into one of them works for
    ''' 32767, but 32768 fits the Integer and makes CShort(32768) throw an OverflowException.
    ''' </summary>
    Dim mrubESINSS As Short
    Dim mrubESIRRF As Short
    Dim mrubESFGTS As Short
    Dim mrubESContrSind As Short
    ''' <summary>
    ''' mrubESRepDSR through mrubESRepResc are four separate Short fields. Setting one leaves the
    ''' others at their own values.
    ''' </summary>
    Dim mrubESRepDSR As Short
    Dim mrubESRep13S As Short
    Dim mrubESRepFerias As Short
    Dim mrubESRepResc As Short
    ''' <summary>
    ''' The factor is a Double, so it can carry fractions. The flag fields around it are Short and
    ''' hold whole numbers only.
    ''' </summary>
    Dim mrubESFator As Double
    ''' <summary>
    ''' A second company code, a String like mrubCodEmpresa but stored in its own field, so the two
    ''' can hold different values at the same time.
    ''' </summary>
    Dim mrubCodEmpLocal As String
    ''' <summary>
    ''' The branch number is a Short that starts at 0, so an unset branch reads the same as branch
    ''' 0.
    ''' </summary>
    Dim mrubNroFilLocal As Short

    ''' <summary>
    ''' Each legal-process slot stores a type and a number for each tax. INSS slots also carry an
    ''' ExtDec value. IRRF and FGTS slots carry only type and number. The numbered slots 1 to 9
    ''' below repeat this same layout, so a change to one slot's fields normally needs the same
    ''' change in every slot.
    ''' </summary>
    Dim mrubESTipoProcessoINSS As Short
    ''' <summary>
    ''' Process numbers are strings, so any dots, slashes or leading zeros are kept exactly as
    ''' assigned, and "0012" stays distinct from "12".
    ''' </summary>
    Dim mrubESNroProcessoINSS As String
    ''' <summary>
    ''' ExtDec is Short and starts at 0 in every slot. A slot that was never filled therefore reads
    ''' type 0, number Nothing and ExtDec 0.
    ''' </summary>
    Dim mrubESExtDecProcessoINSS As Short
    Dim mrubESTipoProcessoIRRF As Short
    Dim mrubESNroProcessoIRRF As String
    Dim mrubESTipoProcessoFGTS As Short
    Dim mrubESNroProcessoFGTS As String
    ''' <summary>
    ''' In every SIND slot the type field is a Double, while the matching INSS, IRRF and FGTS type
    ''' fields are Short. The SIND properties in this file still expose a Short.
    ''' </summary>
    Dim mrubESTipoProcessoSIND As Double
    ''' <summary>
    ''' The SIND number for the unnumbered slot. The type on the line above is a Double, so that
    ''' field can hold a fraction such as 1.5.
    ''' </summary>
    Dim mrubESNroProcessoSIND As String
    ''' <summary>
    ''' mrubESInformativa is a Short flag and mrubESObservacao is a free-text String. The note
    ''' starts as Nothing and has no length check here.
    ''' </summary>
    Dim mrubESInformativa As Short
    Dim mrubESObservacao As String

    ''' <summary>
    ''' Each numbered block holds nine fields: a type and a number for INSS, IRRF, FGTS and SIND,
    ''' plus one INSS ExtDec. With the unnumbered block that makes 10 blocks, or 90 fields, before
    ''' the INSS-only slots 10 to 15.
    ''' </summary>
    Dim mrubESTipoProcesso1INSS As Short
    Dim mrubESNroProcesso1INSS As String
    Dim mrubESExtDecProcesso1INSS As Short
    Dim mrubESTipoProcesso1IRRF As Short
    Dim mrubESNroProcesso1IRRF As String
    Dim mrubESTipoProcesso1FGTS As Short
    Dim mrubESNroProcesso1FGTS As String
    ''' <summary>
    ''' Slot 1 SIND type, stored as a Double. ESTipoProcesso1SIND converts between it and Short, so
    ''' 7 written through that property is stored as 7.0.
    ''' </summary>
    Dim mrubESTipoProcesso1SIND As Double
    Dim mrubESNroProcesso1SIND As String

    ''' <summary>
    ''' Slot 2 has the same nine-field layout as slot 1 but shares no field with it. Copying a
    ''' process from one slot to another means assigning every field of that slot.
    ''' </summary>
    Dim mrubESTipoProcesso2INSS As Short
    Dim mrubESNroProcesso2INSS As String
    Dim mrubESExtDecProcesso2INSS As Short
    Dim mrubESTipoProcesso2IRRF As Short
    Dim mrubESNroProcesso2IRRF As String
    Dim mrubESTipoProcesso2FGTS As Short
    Dim mrubESNroProcesso2FGTS As String
    Dim mrubESTipoProcesso2SIND As Double
    Dim mrubESNroProcesso2SIND As String

    ''' <summary>
    ''' Slot 3 starts out with type 0 for each tax and Nothing for each number, like every other
    ''' slot.
    ''' </summary>
    Dim mrubESTipoProcesso3INSS As Short
    Dim mrubESNroProcesso3INSS As String
    Dim mrubESExtDecProcesso3INSS As Short
    Dim mrubESTipoProcesso3IRRF As Short
    Dim mrubESNroProcesso3IRRF As String
    Dim mrubESTipoProcesso3FGTS As Short
    Dim mrubESNroProcesso3FGTS As String
    Dim mrubESTipoProcesso3SIND As Double
    Dim mrubESNroProcesso3SIND As String

    Dim mrubESTipoProcesso4INSS As Short
    Dim mrubESNroProcesso4INSS As String
    Dim mrubESExtDecProcesso4INSS As Short
    Dim mrubESTipoProcesso4IRRF As Short
    Dim mrubESNroProcesso4IRRF As String
    Dim mrubESTipoProcesso4FGTS As Short
    Dim mrubESNroProcesso4FGTS As String
    ''' <summary>
    ''' Slot 4's SIND type is again a Double, while the other three types in this block are Short.
    ''' </summary>
    Dim mrubESTipoProcesso4SIND As Double
    Dim mrubESNroProcesso4SIND As String

    Dim mrubESTipoProcesso5INSS As Short
    Dim mrubESNroProcesso5INSS As String
    Dim mrubESExtDecProcesso5INSS As Short
    Dim mrubESTipoProcesso5IRRF As Short
    Dim mrubESNroProcesso5IRRF As String
    Dim mrubESTipoProcesso5FGTS As Short
    Dim mrubESNroProcesso5FGTS As String
    Dim mrubESTipoProcesso5SIND As Double
    Dim mrubESNroProcesso5SIND As String

    Dim mrubESTipoProcesso6INSS As Short
    Dim mrubESNroProcesso6INSS As String
    Dim mrubESExtDecProcesso6INSS As Short
    Dim mrubESTipoProcesso6IRRF As Short
    Dim mrubESNroProcesso6IRRF As String
    Dim mrubESTipoProcesso6FGTS As Short
    Dim mrubESNroProcesso6FGTS As String
    Dim mrubESTipoProcesso6SIND As Double
    Dim mrubESNroProcesso6SIND As String

    Dim mrubESTipoProcesso7INSS As Short
    Dim mrubESNroProcesso7INSS As String
    Dim mrubESExtDecProcesso7INSS As Short
    Dim mrubESTipoProcesso7IRRF As Short
    Dim mrubESNroProcesso7IRRF As String
    Dim mrubESTipoProcesso7FGTS As Short
    Dim mrubESNroProcesso7FGTS As String
    Dim mrubESTipoProcesso7SIND As Double
    Dim mrubESNroProcesso7SIND As String

    Dim mrubESTipoProcesso8INSS As Short
    Dim mrubESNroProcesso8INSS As String
    Dim mrubESExtDecProcesso8INSS As Short
    Dim mrubESTipoProcesso8IRRF As Short
    Dim mrubESNroProcesso8IRRF As String
    Dim mrubESTipoProcesso8FGTS As Short
    Dim mrubESNroProcesso8FGTS As String
    Dim mrubESTipoProcesso8SIND As Double
    Dim mrubESNroProcesso8SIND As String

    ''' <summary>
    ''' Slot 9 is the highest slot that holds all four taxes. IRRF, FGTS and SIND have no fields
    ''' numbered 10 or above.
    ''' </summary>
    Dim mrubESTipoProcesso9INSS As Short
    Dim mrubESNroProcesso9INSS As String
    Dim mrubESExtDecProcesso9INSS As Short
    Dim mrubESTipoProcesso9IRRF As Short
    Dim mrubESNroProcesso9IRRF As String
    Dim mrubESTipoProcesso9FGTS As Short
    Dim mrubESNroProcesso9FGTS As String
    Dim mrubESTipoProcesso9SIND As Double
    Dim mrubESNroProcesso9SIND As String

    ''' <summary>
    ''' mrubESAlimFator is a Short, while mrubESFator further up is a Double. A factor of 1.5
    ''' survives in mrubESFator, but converting it into this field rounds it to 2.
    ''' </summary>
    Dim mrubESAlimFator As Short
    Dim mrubESVlUnit As Short 'Uso de Valor Unitário
    Dim mrubESAlimVlUnit As Short 'Ao Lançar o Evento Alimentar com o VALOR UNITÁRIO
    ''' <summary>
    ''' A Double holds every whole code up to 2^53 exactly. Converting it into a Short code such as
    ''' mrubCodigoRubrica rounds any fraction, and throws once the rounded value passes 32767.
    ''' </summary>
    Dim mrubESCompEvento As Double 'Comparação de Evento - Código do Evento a ser considerado no ficha evento, ao informar um valor diferente.
    Dim mrubESRefDivCHDia As Short 'Efetuar a Divisão da Quantidade por 30 e Quantidade por 30 para Mensalistas e Dissidiosos. Colocar a Quantidade em Dia
    Dim mrubESindApurIR As Short 'Indicador de Imposto de Renda na Fonte Incidente - Preparar para apurar o Imposto
    ''' <summary>
    ''' Slots 10 to 15 exist only for INSS. There are no IRRF, FGTS, SIND or RPPS fields with these
    ''' numbers, so code that loops over slots must stop at 9 for the other taxes.
    ''' </summary>
    Dim mrubESTipoProcesso10INSS As Short
    Dim mrubESNroProcesso10INSS As String
    Dim mrubESExtDecProcesso10INSS As Short
    ''' <summary>
    ''' Slots 11 to 15 repeat slot 10's three-field layout, giving 18 INSS-only fields. INSS
    ''' therefore has 16 slots in all: the unnumbered one plus slots 1 to 15.
    ''' </summary>
    Dim mrubESTipoProcesso11INSS As Short
    Dim mrubESNroProcesso11INSS As String
    Dim mrubESExtDecProcesso11INSS As Short
    Dim mrubESTipoProcesso12INSS As Short
    Dim mrubESNroProcesso12INSS As String
    Dim mrubESExtDecProcesso12INSS As Short
    Dim mrubESTipoProcesso13INSS As Short
    Dim mrubESNroProcesso13INSS As String
    Dim mrubESExtDecProcesso13INSS As Short
    Dim mrubESTipoProcesso14INSS As Short
    Dim mrubESNroProcesso14INSS As String
    Dim mrubESExtDecProcesso14INSS As Short
    Dim mrubESTipoProcesso15INSS As Short
    Dim mrubESNroProcesso15INSS As String
    Dim mrubESExtDecProcesso15INSS As Short

    ''' <summary>
    ''' A Boolean that starts as False. Unlike the Short flags above, it can hold only True or
    ''' False.
    ''' </summary>
    Dim mvarExpProc As Boolean

    ''' <summary>
    ''' Both of these are Short and start at 0, so a new object reads 0 from each.
    ''' </summary>
    Dim mrubESCPRP As Short
    Dim mrubESCPRPProc As Short 'Código na parte da coluna Processo (Ordinário)

    ''' <summary>
    ''' Another Short that starts at 0. Its property below reads and writes only this field.
    ''' </summary>
    Dim mrubEStetoLantalia As Short

    ''' <summary>
    ''' RPPS follows the INSS layout, with type, number and ExtDec per slot. It has an unnumbered
    ''' slot plus slots 1 to 9, and no slots 10 to 15.
    ''' </summary>
    Dim mrubESTipoProcessoRPPS As Short
    ''' <summary>
    ''' RPPS types are Short like the INSS types, not Double like the SIND types, so the RPPS type
    ''' properties need no conversion in either direction.
    ''' </summary>
    Dim mrubESNroProcessoRPPS As String
    Dim mrubESExtDecProcessoRPPS As Short
    ''' <summary>
    ''' RPPS slots 1 to 9 each hold three fields. With the unnumbered slot that gives 30 RPPS fields
    ''' in all.
    ''' </summary>
    Dim mrubESTipoProcesso1RPPS As Short
    Dim mrubESNroProcesso1RPPS As String
    Dim mrubESExtDecProcesso1RPPS As Short
    Dim mrubESTipoProcesso2RPPS As Short
    Dim mrubESNroProcesso2RPPS As String
    Dim mrubESExtDecProcesso2RPPS As Short
    Dim mrubESTipoProcesso3RPPS As Short
    Dim mrubESNroProcesso3RPPS As String
    Dim mrubESExtDecProcesso3RPPS As Short
    Dim mrubESTipoProcesso4RPPS As Short
    Dim mrubESNroProcesso4RPPS As String
    Dim mrubESExtDecProcesso4RPPS As Short
    Dim mrubESTipoProcesso5RPPS As Short
    Dim mrubESNroProcesso5RPPS As String
    Dim mrubESExtDecProcesso5RPPS As Short
    Dim mrubESTipoProcesso6RPPS As Short
    Dim mrubESNroProcesso6RPPS As String
    Dim mrubESExtDecProcesso6RPPS As Short
    Dim mrubESTipoProcesso7RPPS As Short
    Dim mrubESNroProcesso7RPPS As String
    Dim mrubESExtDecProcesso7RPPS As Short
    Dim mrubESTipoProcesso8RPPS As Short
    Dim mrubESNroProcesso8RPPS As String
    Dim mrubESExtDecProcesso8RPPS As Short
    Dim mrubESTipoProcesso9RPPS As Short
    Dim mrubESNroProcesso9RPPS As String
    Dim mrubESExtDecProcesso9RPPS As Short

#Region "Declaração das propriedades não declaradas inteiramente no outro módulo"

    ''' <summary>
    ''' The properties below only copy to and from the fields declared above. They do not validate,
    ''' trim or convert, except for the SIND type conversion between Short and Double. Any value,
    ''' including zero, negatives and empty strings, is stored as given, and the last write wins.
    ''' </summary>
    Property ESTipoProcessoRPPS() As Short
        Get
            ' Assigning to the property's own name inside Get sets the return value. It does not
            ' call the setter or recurse. Every getter in this file uses this form.
            ESTipoProcessoRPPS = mrubESTipoProcessoRPPS
        End Get
        Set(ByVal Value As Short)
            ' If a caller narrows an Integer to Short to make this call, a value such as 40000
            ' throws an OverflowException in the caller and this setter never runs. 32767 is the
            ' largest value that can reach here.
            mrubESTipoProcessoRPPS = Value
        End Set
    End Property

    ''' <summary>
    ''' A String field that was never assigned returns Nothing here, not an empty string. Callers
    ''' that compare or concatenate the number should allow for both.
    ''' </summary>
    Property ESNroProcessoRPPS() As String
        Get
            ' Reading has no side effects, so the getter can be called any number of times and
            ' returns the same value until the next write.
            ESNroProcessoRPPS = mrubESNroProcessoRPPS
        End Get
        Set(ByVal Value As String)
            ' Accepts Nothing as well as "" and keeps whichever was passed. After setting Nothing,
            ' the getter returns Nothing again rather than "".
            mrubESNroProcessoRPPS = Value
        End Set
    End Property

    ''' <summary>
    ''' The ExtDec value is stored per slot. Setting it for one slot does not affect the ExtDec of
    ''' any other slot or of INSS.
    ''' </summary>
    Property ESExtDecProcessoRPPS() As Short
        Get
            ESExtDecProcessoRPPS = mrubESExtDecProcessoRPPS
        End Get
        Set(ByVal Value As Short)
            ' 0 is both the starting value and a value that can be stored, so reading 0 does not
            ' show whether ExtDec was ever set.
            mrubESExtDecProcessoRPPS = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot 1 RPPS type, a plain Short over a Short field with no conversion. Every value written
    ''' reads back unchanged.
    ''' </summary>
    Property ESTipoProcesso1RPPS() As Short
        Get
            ESTipoProcesso1RPPS = mrubESTipoProcesso1RPPS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso1RPPS = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes only mrubESNroProcesso1RPPS. The unnumbered RPPS number and the slot 1 INSS
    ''' number are other fields and stay as they were.
    ''' </summary>
    Property ESNroProcesso1RPPS() As String
        Get
            ESNroProcesso1RPPS = mrubESNroProcesso1RPPS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso1RPPS = Value
        End Set
    End Property

    ''' <summary>
    ''' The slot 1 RPPS ExtDec is a field of its own. The slot 1 INSS ExtDec lives apart in
    ''' mrubESExtDecProcesso1INSS.
    ''' </summary>
    Property ESExtDecProcesso1RPPS() As Short
        Get
            ESExtDecProcesso1RPPS = mrubESExtDecProcesso1RPPS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso1RPPS = Value
        End Set
    End Property
    ''' <summary>
    ''' RPPS slots 2 to 9 repeat slot 1's set of type, number and ExtDec, and each property is bound
    ''' to the field with the same slot number.
    ''' </summary>
    Property ESTipoProcesso2RPPS() As Short
        Get
            ESTipoProcesso2RPPS = mrubESTipoProcesso2RPPS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso2RPPS = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting the slot 2 number alone leaves the slot 2 type at whatever it held, which is 0 on a
    ''' new object.
    ''' </summary>
    Property ESNroProcesso2RPPS() As String
        Get
            ESNroProcesso2RPPS = mrubESNroProcesso2RPPS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso2RPPS = Value
        End Set
    End Property

    Property ESExtDecProcesso2RPPS() As Short
        Get
            ESExtDecProcesso2RPPS = mrubESExtDecProcesso2RPPS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso2RPPS = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting ESTipoProcesso3RPPS to 5 leaves ESTipoProcesso2RPPS and ESTipoProcesso4RPPS
    ''' unchanged, so each still reads 0 on a new object.
    ''' </summary>
    Property ESTipoProcesso3RPPS() As Short
        Get
            ESTipoProcesso3RPPS = mrubESTipoProcesso3RPPS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso3RPPS = Value
        End Set
    End Property

    Property ESNroProcesso3RPPS() As String
        Get
            ESNroProcesso3RPPS = mrubESNroProcesso3RPPS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso3RPPS = Value
        End Set
    End Property

    Property ESExtDecProcesso3RPPS() As Short
        Get
            ESExtDecProcesso3RPPS = mrubESExtDecProcesso3RPPS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso3RPPS = Value
        End Set
    End Property
    ''' <summary>
    ''' All three slot 4 properties can be read and written with no checks. A partly filled slot,
    ''' such as a type with no number, is allowed and stays that way.
    ''' </summary>
    Property ESTipoProcesso4RPPS() As Short
        Get
            ESTipoProcesso4RPPS = mrubESTipoProcesso4RPPS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso4RPPS = Value
        End Set
    End Property

    Property ESNroProcesso4RPPS() As String
        Get
            ESNroProcesso4RPPS = mrubESNroProcesso4RPPS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso4RPPS = Value
        End Set
    End Property

    Property ESExtDecProcesso4RPPS() As Short
        Get
            ESExtDecProcesso4RPPS = mrubESExtDecProcesso4RPPS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso4RPPS = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot 5 RPPS type. It follows the same Short-in, Short-out pattern as the lower slots.
    ''' </summary>
    Property ESTipoProcesso5RPPS() As Short
        Get
            ESTipoProcesso5RPPS = mrubESTipoProcesso5RPPS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso5RPPS = Value
        End Set
    End Property

    Property ESNroProcesso5RPPS() As String
        Get
            ESNroProcesso5RPPS = mrubESNroProcesso5RPPS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso5RPPS = Value
        End Set
    End Property

    Property ESExtDecProcesso5RPPS() As Short
        Get
            ESExtDecProcesso5RPPS = mrubESExtDecProcesso5RPPS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso5RPPS = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot 6 RPPS type. Writing it never moves a value into slot 5 or slot 7.
    ''' </summary>
    Property ESTipoProcesso6RPPS() As Short
        Get
            ESTipoProcesso6RPPS = mrubESTipoProcesso6RPPS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso6RPPS = Value
        End Set
    End Property

    Property ESNroProcesso6RPPS() As String
        Get
            ESNroProcesso6RPPS = mrubESNroProcesso6RPPS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso6RPPS = Value
        End Set
    End Property

    Property ESExtDecProcesso6RPPS() As Short
        Get
            ESExtDecProcesso6RPPS = mrubESExtDecProcesso6RPPS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso6RPPS = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot 7 RPPS type, bound to mrubESTipoProcesso7RPPS only.
    ''' </summary>
    Property ESTipoProcesso7RPPS() As Short
        Get
            ESTipoProcesso7RPPS = mrubESTipoProcesso7RPPS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso7RPPS = Value
        End Set
    End Property

    Property ESNroProcesso7RPPS() As String
        Get
            ESNroProcesso7RPPS = mrubESNroProcesso7RPPS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso7RPPS = Value
        End Set
    End Property

    Property ESExtDecProcesso7RPPS() As Short
        Get
            ESExtDecProcesso7RPPS = mrubESExtDecProcesso7RPPS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso7RPPS = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot 8 RPPS type. It starts at 0 like every RPPS slot.
    ''' </summary>
    Property ESTipoProcesso8RPPS() As Short
        Get
            ESTipoProcesso8RPPS = mrubESTipoProcesso8RPPS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso8RPPS = Value
        End Set
    End Property

    Property ESNroProcesso8RPPS() As String
        Get
            ESNroProcesso8RPPS = mrubESNroProcesso8RPPS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso8RPPS = Value
        End Set
    End Property

    Property ESExtDecProcesso8RPPS() As Short
        Get
            ESExtDecProcesso8RPPS = mrubESExtDecProcesso8RPPS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso8RPPS = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot 9 is the highest RPPS slot. No RPPS fields numbered 10 or above exist to bind a
    ''' property to.
    ''' </summary>
    Property ESTipoProcesso9RPPS() As Short
        Get
            ESTipoProcesso9RPPS = mrubESTipoProcesso9RPPS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso9RPPS = Value
        End Set
    End Property

    Property ESNroProcesso9RPPS() As String
        Get
            ESNroProcesso9RPPS = mrubESNroProcesso9RPPS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso9RPPS = Value
        End Set
    End Property

    ''' <summary>
    ''' The last RPPS ExtDec property. It is independent of ESExtDecProcesso9INSS, which is bound to
    ''' a different field.
    ''' </summary>
    Property ESExtDecProcesso9RPPS() As Short
        Get
            ESExtDecProcesso9RPPS = mrubESExtDecProcesso9RPPS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso9RPPS = Value
        End Set
    End Property

    ''' <summary>
    ''' ESCPRP and ESCPRPProc are separate fields. Setting one leaves the other unchanged.
    ''' </summary>
    Property ESCPRP() As Short
        Get
            ESCPRP = mrubESCPRP
        End Get
        Set(ByVal Value As Short)
            mrubESCPRP = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes mrubESCPRPProc only. A new object returns 0 from both ESCPRP and
    ''' ESCPRPProc.
    ''' </summary>
    Property ESCPRPProc() As Short
        Get
            ESCPRPProc = mrubESCPRPProc
        End Get
        Set(ByVal Value As Short)
            mrubESCPRPProc = Value
        End Set
    End Property

    ''' <summary>
    ''' A plain Short property over mrubEStetoLantalia, starting at 0.
    ''' </summary>
    Property EStetoLantalia() As Short
        Get
            EStetoLantalia = mrubEStetoLantalia
        End Get
        Set(ByVal Value As Short)
            mrubEStetoLantalia = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot 10 is the first of the INSS-only slots. Its three properties follow the same pattern as
    ''' slots 1 to 9.
    ''' </summary>
    Property ESTipoProcesso10INSS() As Short
        Get
            ESTipoProcesso10INSS = mrubESTipoProcesso10INSS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso10INSS = Value
        End Set
    End Property


    ''' <summary>
    ''' The slot 10 number is a String like every other INSS number, and it returns Nothing until
    ''' one is set.
    ''' </summary>
    Property ESNroProcesso10INSS() As String
        Get
            ESNroProcesso10INSS = mrubESNroProcesso10INSS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso10INSS = Value
        End Set
    End Property


    ''' <summary>
    ''' Slot 10 ExtDec. It keeps its own value apart from the ExtDec of slots 1 to 9 and 11 to 15.
    ''' </summary>
    Property ESExtDecProcesso10INSS() As Short
        Get
            ESExtDecProcesso10INSS = mrubESExtDecProcesso10INSS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso10INSS = Value
        End Set
    End Property
    ''' <summary>
    ''' Slots 11 to 15 each bind three properties to their matching numbered fields. Writing slot 11
    ''' does not shift or touch slot 10 or slot 12.
    ''' </summary>
    Property ESTipoProcesso11INSS() As Short
        Get
            ESTipoProcesso11INSS = mrubESTipoProcesso11INSS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso11INSS = Value
        End Set
    End Property
    Property ESNroProcesso11INSS() As String
        Get
            ESNroProcesso11INSS = mrubESNroProcesso11INSS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso11INSS = Value
        End Set
    End Property
    Property ESExtDecProcesso11INSS() As Short
        Get
            ESExtDecProcesso11INSS = mrubESExtDecProcesso11INSS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso11INSS = Value
        End Set
    End Property
    Property ESTipoProcesso12INSS() As Short
        Get
            ESTipoProcesso12INSS = mrubESTipoProcesso12INSS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso12INSS = Value
        End Set
    End Property
    Property ESNroProcesso12INSS() As String
        Get
            ESNroProcesso12INSS = mrubESNroProcesso12INSS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso12INSS = Value
        End Set
    End Property
    Property ESExtDecProcesso12INSS() As Short
        Get
            ESExtDecProcesso12INSS = mrubESExtDecProcesso12INSS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso12INSS = Value
        End Set
    End Property

    ''' <summary>
    ''' Slot 13 INSS type, over mrubESTipoProcesso13INSS.
    ''' </summary>
    Property ESTipoProcesso13INSS() As Short
        Get
            ESTipoProcesso13INSS = mrubESTipoProcesso13INSS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso13INSS = Value
        End Set
    End Property
    Property ESNroProcesso13INSS() As String
        Get
            ESNroProcesso13INSS = mrubESNroProcesso13INSS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso13INSS = Value
        End Set
    End Property
    Property ESExtDecProcesso13INSS() As Short
        Get
            ESExtDecProcesso13INSS = mrubESExtDecProcesso13INSS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso13INSS = Value
        End Set
    End Property

    ''' <summary>
    ''' Slot 14 INSS type. Like every INSS type, it is Short with no conversion.
    ''' </summary>
    Property ESTipoProcesso14INSS() As Short
        Get
            ESTipoProcesso14INSS = mrubESTipoProcesso14INSS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso14INSS = Value
        End Set
    End Property
    Property ESNroProcesso14INSS() As String
        Get
            ESNroProcesso14INSS = mrubESNroProcesso14INSS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso14INSS = Value
        End Set
    End Property
    Property ESExtDecProcesso14INSS() As Short
        Get
            ESExtDecProcesso14INSS = mrubESExtDecProcesso14INSS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso14INSS = Value
        End Set
    End Property

    ''' <summary>
    ''' Slot 15 INSS type, the highest numbered slot for any tax.
    ''' </summary>
    Property ESTipoProcesso15INSS() As Short
        Get
            ESTipoProcesso15INSS = mrubESTipoProcesso15INSS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso15INSS = Value
        End Set
    End Property
    Property ESNroProcesso15INSS() As String
        Get
            ESNroProcesso15INSS = mrubESNroProcesso15INSS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso15INSS = Value
        End Set
    End Property
    Property ESExtDecProcesso15INSS() As Short
        Get
            ESExtDecProcesso15INSS = mrubESExtDecProcesso15INSS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso15INSS = Value
        End Set
    End Property

    ''' <summary>
    ''' The numbered INSS slots are declared in this file after slots 10 to 15. Their position in
    ''' the file has no effect on behaviour.
    ''' </summary>
    Property ESTipoProcesso1INSS() As Short
        Get
            ESTipoProcesso1INSS = mrubESTipoProcesso1INSS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso1INSS = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot 1 INSS number. It sits beside the slot 1 IRRF and FGTS numbers, so one slot can carry
    ''' three different process numbers at once.
    ''' </summary>
    Property ESNroProcesso1INSS() As String
        Get
            ESNroProcesso1INSS = mrubESNroProcesso1INSS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso1INSS = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot 1 INSS ExtDec, the only ExtDec in slot 1 apart from the RPPS one.
    ''' </summary>
    Property ESExtDecProcesso1INSS() As Short
        Get
            ESExtDecProcesso1INSS = mrubESExtDecProcesso1INSS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso1INSS = Value
        End Set
    End Property

    ''' <summary>
    ''' IRRF slots expose only a type and a number. There is no ExtDec property for IRRF, FGTS or
    ''' SIND.
    ''' </summary>
    Property ESTipoProcesso1IRRF() As Short
        Get
            ESTipoProcesso1IRRF = mrubESTipoProcesso1IRRF
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso1IRRF = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot 1 IRRF number, held in its own field apart from the INSS and FGTS numbers of the same
    ''' slot.
    ''' </summary>
    Property ESNroProcesso1IRRF() As String
        Get
            ESNroProcesso1IRRF = mrubESNroProcesso1IRRF
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso1IRRF = Value
        End Set
    End Property
    ''' <summary>
    ''' FGTS slots follow the IRRF pattern, with type and number only.
    ''' </summary>
    Property ESTipoProcesso1FGTS() As Short
        Get
            ESTipoProcesso1FGTS = mrubESTipoProcesso1FGTS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso1FGTS = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot 1 FGTS number, a plain String property.
    ''' </summary>
    Property ESNroProcesso1FGTS() As String
        Get
            ESNroProcesso1FGTS = mrubESNroProcesso1FGTS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso1FGTS = Value
        End Set
    End Property
    ''' <summary>
    ''' The property is Short but the field is Double. Set widens the Short exactly, so a value
    ''' written here reads back unchanged. Get narrows the Double with Visual Basic's implicit
    ''' conversion, which only compiles with Option Strict Off. That conversion rounds to the
    ''' nearest whole number, with halves going to the even number: 2.5 becomes 2 and 3.5 becomes 4.
    ''' A value outside -32768 to 32767 stored in the field, for example 40000, makes Get throw an
    ''' OverflowException.
    ''' </summary>
    Property ESTipoProcesso1SIND() As Short
        Get
            ESTipoProcesso1SIND = mrubESTipoProcesso1SIND
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso1SIND = Value
        End Set
    End Property
    ''' <summary>
    ''' The SIND number is a plain String like the others. Only the SIND type needs a conversion.
    ''' </summary>
    Property ESNroProcesso1SIND() As String
        Get
            ESNroProcesso1SIND = mrubESNroProcesso1SIND
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso1SIND = Value
        End Set
    End Property

    ''' <summary>
    ''' Slot 2 repeats slot 1's sequence: INSS type, number and ExtDec, then the IRRF, FGTS and SIND
    ''' type and number, each over its slot 2 field.
    ''' </summary>
    Property ESTipoProcesso2INSS() As Short
        Get
            ESTipoProcesso2INSS = mrubESTipoProcesso2INSS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso2INSS = Value
        End Set
    End Property
    Property ESNroProcesso2INSS() As String
        Get
            ESNroProcesso2INSS = mrubESNroProcesso2INSS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso2INSS = Value
        End Set
    End Property
    Property ESExtDecProcesso2INSS() As Short
        Get
            ESExtDecProcesso2INSS = mrubESExtDecProcesso2INSS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso2INSS = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot 2 IRRF type, a Short over a Short field, so it reads back exactly what was written.
    ''' </summary>
    Property ESTipoProcesso2IRRF() As Short
        Get
            ESTipoProcesso2IRRF = mrubESTipoProcesso2IRRF
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso2IRRF = Value
        End Set
    End Property
    Property ESNroProcesso2IRRF() As String
        Get
            ESNroProcesso2IRRF = mrubESNroProcesso2IRRF
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso2IRRF = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot 2 FGTS type, a Short that starts at 0.
    ''' </summary>
    Property ESTipoProcesso2FGTS() As Short
        Get
            ESTipoProcesso2FGTS = mrubESTipoProcesso2FGTS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso2FGTS = Value
        End Set
    End Property
    Property ESNroProcesso2FGTS() As String
        Get
            ESNroProcesso2FGTS = mrubESNroProcesso2FGTS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso2FGTS = Value
        End Set
    End Property
    ''' <summary>
    ''' The same Short-to-Double round trip applies as for ESTipoProcesso1SIND. A fractional or
    ''' out-of-range value placed directly in the field is rounded, or throws, when read.
    ''' </summary>
    Property ESTipoProcesso2SIND() As Short
        Get
            ESTipoProcesso2SIND = mrubESTipoProcesso2SIND
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso2SIND = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot 2 SIND number. It stays a String even though the SIND type beside it is a Double.
    ''' </summary>
    Property ESNroProcesso2SIND() As String
        Get
            ESNroProcesso2SIND = mrubESNroProcesso2SIND
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso2SIND = Value
        End Set
    End Property

    ''' <summary>
    ''' Slot 3 INSS type. It starts the slot 3 group in the same order as slots 1 and 2.
    ''' </summary>
    Property ESTipoProcesso3INSS() As Short
        Get
            ESTipoProcesso3INSS = mrubESTipoProcesso3INSS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso3INSS = Value
        End Set
    End Property
    Property ESNroProcesso3INSS() As String
        Get
            ESNroProcesso3INSS = mrubESNroProcesso3INSS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso3INSS = Value
        End Set
    End Property
    Property ESExtDecProcesso3INSS() As Short
        Get
            ESExtDecProcesso3INSS = mrubESExtDecProcesso3INSS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso3INSS = Value
        End Set
    End Property
    Property ESTipoProcesso3IRRF() As Short
        Get
            ESTipoProcesso3IRRF = mrubESTipoProcesso3IRRF
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso3IRRF = Value
        End Set
    End Property
    Property ESNroProcesso3IRRF() As String
        Get
            ESNroProcesso3IRRF = mrubESNroProcesso3IRRF
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso3IRRF = Value
        End Set
    End Property
    Property ESTipoProcesso3FGTS() As Short
        Get
            ESTipoProcesso3FGTS = mrubESTipoProcesso3FGTS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso3FGTS = Value
        End Set
    End Property
    Property ESNroProcesso3FGTS() As String
        Get
            ESNroProcesso3FGTS = mrubESNroProcesso3FGTS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso3FGTS = Value
        End Set
    End Property
    ''' <summary>
    ''' The same Short-to-Double round trip applies as for ESTipoProcesso1SIND. Only values written
    ''' through this property are sure to read back unchanged.
    ''' </summary>
    Property ESTipoProcesso3SIND() As Short
        Get
            ESTipoProcesso3SIND = mrubESTipoProcesso3SIND
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso3SIND = Value
        End Set
    End Property
    Property ESNroProcesso3SIND() As String
        Get
            ESNroProcesso3SIND = mrubESNroProcesso3SIND
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso3SIND = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot 4 INSS type, the first of slot 4's nine properties.
    ''' </summary>
    Property ESTipoProcesso4INSS() As Short
        Get
            ESTipoProcesso4INSS = mrubESTipoProcesso4INSS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso4INSS = Value
        End Set
    End Property

    Property ESNroProcesso4INSS() As String
        Get
            ESNroProcesso4INSS = mrubESNroProcesso4INSS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso4INSS = Value
        End Set
    End Property
    Property ESExtDecProcesso4INSS() As Short
        Get
            ESExtDecProcesso4INSS = mrubESExtDecProcesso4INSS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso4INSS = Value
        End Set
    End Property

    Property ESTipoProcesso4IRRF() As Short
        Get
            ESTipoProcesso4IRRF = mrubESTipoProcesso4IRRF
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso4IRRF = Value
        End Set
    End Property

    Property ESNroProcesso4IRRF() As String
        Get
            ESNroProcesso4IRRF = mrubESNroProcesso4IRRF
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso4IRRF = Value
        End Set
    End Property

    Property ESTipoProcesso4FGTS() As Short
        Get
            ESTipoProcesso4FGTS = mrubESTipoProcesso4FGTS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso4FGTS = Value
        End Set
    End Property

    Property ESNroProcesso4FGTS() As String
        Get
            ESNroProcesso4FGTS = mrubESNroProcesso4FGTS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso4FGTS = Value
        End Set
    End Property

    ''' <summary>
    ''' The same Short-to-Double round trip applies as for ESTipoProcesso1SIND. Get rounds halves to
    ''' even and throws past the Short range.
    ''' </summary>
    Property ESTipoProcesso4SIND() As Short
        Get
            ' Example: a field holding 32767.4 reads back as 32767.
            ESTipoProcesso4SIND = mrubESTipoProcesso4SIND
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso4SIND = Value
        End Set
    End Property

    Property ESNroProcesso4SIND() As String
        Get
            ESNroProcesso4SIND = mrubESNroProcesso4SIND
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso4SIND = Value
        End Set
    End Property

    ''' <summary>
    ''' Slot 5 INSS type, bound to mrubESTipoProcesso5INSS only.
    ''' </summary>
    Property ESTipoProcesso5INSS() As Short
        Get
            ESTipoProcesso5INSS = mrubESTipoProcesso5INSS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso5INSS = Value
        End Set
    End Property
    Property ESNroProcesso5INSS() As String
        Get
            ESNroProcesso5INSS = mrubESNroProcesso5INSS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso5INSS = Value
        End Set
    End Property
    Property ESExtDecProcesso5INSS() As Short
        Get
            ESExtDecProcesso5INSS = mrubESExtDecProcesso5INSS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso5INSS = Value
        End Set
    End Property

    Property ESTipoProcesso5IRRF() As Short
        Get
            ESTipoProcesso5IRRF = mrubESTipoProcesso5IRRF
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso5IRRF = Value
        End Set
    End Property

    Property ESNroProcesso5IRRF() As String
        Get
            ESNroProcesso5IRRF = mrubESNroProcesso5IRRF
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso5IRRF = Value
        End Set
    End Property

    Property ESTipoProcesso5FGTS() As Short
        Get
            ESTipoProcesso5FGTS = mrubESTipoProcesso5FGTS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso5FGTS = Value
        End Set
    End Property

    Property ESNroProcesso5FGTS() As String
        Get
            ESNroProcesso5FGTS = mrubESNroProcesso5FGTS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso5FGTS = Value
        End Set
    End Property

    ''' <summary>
    ''' The same Short-to-Double round trip applies as for ESTipoProcesso1SIND.
    ''' </summary>
    Property ESTipoProcesso5SIND() As Short
        Get
            ' Example: if the field holds -0.5, Get returns 0. If it holds 32767.6, Get throws,
            ' because rounding gives 32768.
            ESTipoProcesso5SIND = mrubESTipoProcesso5SIND
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso5SIND = Value
        End Set
    End Property

    Property ESNroProcesso5SIND() As String
        Get
            ESNroProcesso5SIND = mrubESNroProcesso5SIND
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso5SIND = Value
        End Set
    End Property

    ''' <summary>
    ''' Slot 6 INSS type. Each slot's INSS type is independent of every other slot's.
    ''' </summary>
    Property ESTipoProcesso6INSS() As Short
        Get
            ESTipoProcesso6INSS = mrubESTipoProcesso6INSS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso6INSS = Value
        End Set
    End Property
    Property ESNroProcesso6INSS() As String
        Get
            ESNroProcesso6INSS = mrubESNroProcesso6INSS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso6INSS = Value
        End Set
    End Property
    Property ESExtDecProcesso6INSS() As Short
        Get
            ESExtDecProcesso6INSS = mrubESExtDecProcesso6INSS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso6INSS = Value
        End Set
    End Property

    Property ESTipoProcesso6IRRF() As Short
        Get
            ESTipoProcesso6IRRF = mrubESTipoProcesso6IRRF
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso6IRRF = Value
        End Set
    End Property

    Property ESNroProcesso6IRRF() As String
        Get
            ESNroProcesso6IRRF = mrubESNroProcesso6IRRF
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso6IRRF = Value
        End Set
    End Property

    Property ESTipoProcesso6FGTS() As Short
        Get
            ESTipoProcesso6FGTS = mrubESTipoProcesso6FGTS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso6FGTS = Value
        End Set
    End Property

    Property ESNroProcesso6FGTS() As String
        Get
            ESNroProcesso6FGTS = mrubESNroProcesso6FGTS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso6FGTS = Value
        End Set
    End Property

    ''' <summary>
    ''' The same Short-to-Double round trip applies as for ESTipoProcesso1SIND.
    ''' </summary>
    Property ESTipoProcesso6SIND() As Short
        Get
            ' The setter stores only whole numbers. The field is private, so a fraction can get
            ' into it only through code inside the class that assigns mrubESTipoProcesso6SIND
            ' directly.
            ESTipoProcesso6SIND = mrubESTipoProcesso6SIND
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso6SIND = Value
        End Set
    End Property

    Property ESNroProcesso6SIND() As String
        Get
            ESNroProcesso6SIND = mrubESNroProcesso6SIND
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso6SIND = Value
        End Set
    End Property

    ''' <summary>
    ''' Slot 7 INSS type, the first of slot 7's group.
    ''' </summary>
    Property ESTipoProcesso7INSS() As Short
        Get
            ESTipoProcesso7INSS = mrubESTipoProcesso7INSS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso7INSS = Value
        End Set
    End Property

    Property ESNroProcesso7INSS() As String
        Get
            ESNroProcesso7INSS = mrubESNroProcesso7INSS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso7INSS = Value
        End Set
    End Property

    Property ESExtDecProcesso7INSS() As Short
        Get
            ESExtDecProcesso7INSS = mrubESExtDecProcesso7INSS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso7INSS = Value
        End Set
    End Property

    Property ESTipoProcesso7IRRF() As Short
        Get
            ESTipoProcesso7IRRF = mrubESTipoProcesso7IRRF
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso7IRRF = Value
        End Set
    End Property

    Property ESNroProcesso7IRRF() As String
        Get
            ESNroProcesso7IRRF = mrubESNroProcesso7IRRF
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso7IRRF = Value
        End Set
    End Property

    Property ESTipoProcesso7FGTS() As Short
        Get
            ESTipoProcesso7FGTS = mrubESTipoProcesso7FGTS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso7FGTS = Value
        End Set
    End Property

    Property ESNroProcesso7FGTS() As String
        Get
            ESNroProcesso7FGTS = mrubESNroProcesso7FGTS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso7FGTS = Value
        End Set
    End Property

    ''' <summary>
    ''' The same Short-to-Double round trip applies as for ESTipoProcesso1SIND.
    ''' </summary>
    Property ESTipoProcesso7SIND() As Short
        Get
            ' A field holding -32768.4 still reads back as -32768, while -32768.6 rounds to -32769
            ' and throws.
            ESTipoProcesso7SIND = mrubESTipoProcesso7SIND
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso7SIND = Value
        End Set
    End Property

    Property ESNroProcesso7SIND() As String
        Get
            ESNroProcesso7SIND = mrubESNroProcesso7SIND
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso7SIND = Value
        End Set
    End Property

    ''' <summary>
    ''' Slot 8 INSS type, over mrubESTipoProcesso8INSS.
    ''' </summary>
    Property ESTipoProcesso8INSS() As Short
        Get
            ESTipoProcesso8INSS = mrubESTipoProcesso8INSS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso8INSS = Value
        End Set
    End Property
    Property ESNroProcesso8INSS() As String
        Get
            ESNroProcesso8INSS = mrubESNroProcesso8INSS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso8INSS = Value
        End Set
    End Property
    Property ESExtDecProcesso8INSS() As Short
        Get
            ESExtDecProcesso8INSS = mrubESExtDecProcesso8INSS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso8INSS = Value
        End Set
    End Property

    Property ESTipoProcesso8IRRF() As Short
        Get
            ESTipoProcesso8IRRF = mrubESTipoProcesso8IRRF
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso8IRRF = Value
        End Set
    End Property

    Property ESNroProcesso8IRRF() As String
        Get
            ESNroProcesso8IRRF = mrubESNroProcesso8IRRF
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso8IRRF = Value
        End Set
    End Property

    Property ESTipoProcesso8FGTS() As Short
        Get
            ESTipoProcesso8FGTS = mrubESTipoProcesso8FGTS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso8FGTS = Value
        End Set
    End Property

    Property ESNroProcesso8FGTS() As String
        Get
            ESNroProcesso8FGTS = mrubESNroProcesso8FGTS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso8FGTS = Value
        End Set
    End Property

    ''' <summary>
    ''' The same Short-to-Double round trip applies as for ESTipoProcesso1SIND.
    ''' </summary>
    Property ESTipoProcesso8SIND() As Short
        Get
            ' Writing through the property and reading back is exact for every Short, because a
            ' Double represents each of the 65,536 Short values exactly.
            ESTipoProcesso8SIND = mrubESTipoProcesso8SIND
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso8SIND = Value
        End Set
    End Property

    Property ESNroProcesso8SIND() As String
        Get
            ESNroProcesso8SIND = mrubESNroProcesso8SIND
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso8SIND = Value
        End Set
    End Property

    ''' <summary>
    ''' Slot 9 INSS type, the highest numbered slot that has type, number and ExtDec properties for
    ''' both INSS and RPPS.
    ''' </summary>
    Property ESTipoProcesso9INSS() As Short
        Get
            ESTipoProcesso9INSS = mrubESTipoProcesso9INSS
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso9INSS = Value
        End Set
    End Property

    Property ESNroProcesso9INSS() As String
        Get
            ESNroProcesso9INSS = mrubESNroProcesso9INSS
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso9INSS = Value
        End Set
    End Property

    Property ESExtDecProcesso9INSS() As Short
        Get
            ESExtDecProcesso9INSS = mrubESExtDecProcesso9INSS
        End Get
        Set(ByVal Value As Short)
            mrubESExtDecProcesso9INSS = Value
        End Set
    End Property


    ''' <summary>
    ''' Slot 9 IRRF has only type and number, like the other IRRF slots. It cannot hold an ExtDec
    ''' value.
    ''' </summary>
    Property ESTipoProcesso9IRRF() As Short
        Get
            ESTipoProcesso9IRRF = mrubESTipoProcesso9IRRF
        End Get
        Set(ByVal Value As Short)
            mrubESTipoProcesso9IRRF = Value
        End Set
    End Property
    ''' <summary>
    ''' The last property in the region, bound to slot 9's IRRF number field.
    ''' </summary>
    Property ESNroProcesso9IRRF() As String
        Get
            ESNroProcesso9IRRF = mrubESNroProcesso9IRRF
        End Get
        Set(ByVal Value As String)
            mrubESNroProcesso9IRRF = Value
        End Set
    End Property

#End Region


End Class
