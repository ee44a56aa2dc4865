Imports ADODB
Imports CR77Lib.oErr

Imports CR77Tb = CR77Tb

Imports CR77Glb.EnvioRemoto

Partial Friend Class o76Rubricas
    Implements IDisposable

#Region "Metodos Privados"

    ''' <summary>
    ''' Copies the eSocial columns of the current row of mvarDset into the item's fields. A NULL
    ''' column gives 0 for numeric fields and "" for text fields; any other value is converted. On
    ''' success mvarRetorno is 0 and mvarModo is 1. On any failure mvarRetorno is 1 and mvarModo is
    ''' not touched. There is no rollback: fields assigned before the failing column keep their new
    ''' values, and later fields keep whatever they held before the call.
    ''' </summary>
    Private Sub sMoveDadosTabESocial()
        ' Any runtime error below jumps to L0. That covers a column missing from the recordset, a
        ' recordset not positioned on a row (BOF or EOF), and a failed conversion.
        On Error GoTo L0

        ' Only a true database NULL takes the default branch. A non-NULL value, including an empty
        ' string, goes through the conversion.
        If IsDBNull(mvarDset.Fields("rubCodEmpLocal").Value) Then
            ' A NULL company code becomes an empty string. A stored empty string also becomes "",
            ' so after this read the two cases look the same.
            mrubCodEmpLocal = ""
        Else
            ' CStr keeps stored text as it is, with spaces and leading zeros, so "007" stays
            ' "007". A numeric column would instead be formatted with the current culture's rules.
            mrubCodEmpLocal = CStr(mvarDset.Fields("rubCodEmpLocal").Value)
        End If

        ' CShort accepts only -32768 to 32767, so a larger stored value raises an overflow and the
        ' handler runs. Fractional values are rounded to even first. For example, 2.5 becomes 2
        ' and 3.5 becomes 4.
        If IsDBNull(mvarDset.Fields("rubNroFilLocal").Value) Then
            ' A stored 0 and a NULL both leave 0 here, so later code cannot tell a missing branch
            ' number from branch zero.
            mrubNroFilLocal = 0
        Else
            ' For example, a stored 12 and the text "12" both give 12. A stored 40000 overflows,
            ' and then mrubCodEmpLocal already holds this row's value while the branch number
            ' keeps its previous one.
            mrubNroFilLocal = CShort(mvarDset.Fields("rubNroFilLocal").Value)
        End If

        ' First INSS slot, with no number in the column names. Each INSS slot reads three columns:
        ' type, number and ExtDec. The IRRF, FGTS and SIND slots read only type and number.
        If IsDBNull(mvarDset.Fields("rubESTipoProcessoINSS").Value) Then
            ' A NULL type gives 0. Each column is looked up by name twice, once for the NULL test
            ' and once for the value, so a column missing from the recordset fails at the test.
            mrubESTipoProcessoINSS = 0
        Else
            ' An empty string is not NULL, so it reaches CShort, and CShort("") raises a
            ' conversion error. A blank text value in a numeric column therefore stops the whole
            ' copy here.
            mrubESTipoProcessoINSS = CShort(mvarDset.Fields("rubESTipoProcessoINSS").Value)
        End If

        ' The number column is tested on its own, not with the type. A NULL type beside a filled
        ' number gives a type of 0 and keeps the number text.
        If IsDBNull(mvarDset.Fields("rubESNroProcessoINSS").Value) Then
            ' A NULL number gives "", the same value a stored blank produces.
            mrubESNroProcessoINSS = ""
        Else
            ' The text is copied with no trimming and no numeric parsing, so a number stored as
            ' "000123" keeps its leading zeros.
            mrubESNroProcessoINSS = CStr(mvarDset.Fields("rubESNroProcessoINSS").Value)
        End If

        ' ExtDec exists only for the INSS and RPPS slots. The same CShort range and rounding rules
        ' apply.
        If IsDBNull(mvarDset.Fields("rubESExtDecProcessoINSS").Value) Then
            ' A NULL ExtDec gives 0 even when this slot's type and number are filled, because each
            ' column is checked separately.
            mrubESExtDecProcessoINSS = 0
        Else
            ' If this conversion fails, this slot's type and number already hold the new row while
            ' ExtDec keeps its old value, so the slot itself is left half updated.
            mrubESExtDecProcessoINSS = CShort(mvarDset.Fields("rubESExtDecProcessoINSS").Value)
        End If

        ' A non-numeric value here fails CShort, raises an error, and sends control to the handler
        ' with the remaining fields left unread.
        If IsDBNull(mvarDset.Fields("rubESTipoProcessoIRRF").Value) Then
            ' The IRRF part of the unnumbered slot has no ExtDec column, so only its type and
            ' number change.
            mrubESTipoProcessoIRRF = 0
        Else
            ' For example, 1 gives 1, 1.5 gives 2 and 0.5 gives 0, because a tie goes to the even
            ' neighbour.
            mrubESTipoProcessoIRRF = CShort(mvarDset.Fields("rubESTipoProcessoIRRF").Value)
        End If

        ' This column is tested independently of the IRRF type above, so either one can be NULL
        ' while the other is filled.
        If IsDBNull(mvarDset.Fields("rubESNroProcessoIRRF").Value) Then
            mrubESNroProcessoIRRF = ""
        Else
            ' The value is copied unchanged, so an all-space value stays all spaces and does not
            ' become "".
            mrubESNroProcessoIRRF = CStr(mvarDset.Fields("rubESNroProcessoIRRF").Value)
        End If

        ' The FGTS type follows the IRRF rules: 0 for NULL, otherwise CShort.
        If IsDBNull(mvarDset.Fields("rubESTipoProcessoFGTS").Value) Then
            mrubESTipoProcessoFGTS = 0
        Else
            ' If this conversion fails, the INSS and IRRF fields of the unnumbered slot hold this
            ' row's values, and every field from this one onward keeps its earlier value.
            mrubESTipoProcessoFGTS = CShort(mvarDset.Fields("rubESTipoProcessoFGTS").Value)
        End If

        ' A NULL gives an empty FGTS number, as with the other number columns.
        If IsDBNull(mvarDset.Fields("rubESNroProcessoFGTS").Value) Then
            mrubESNroProcessoFGTS = ""
        Else
            ' This is the same plain CStr copy as the other number columns.
            mrubESNroProcessoFGTS = CStr(mvarDset.Fields("rubESNroProcessoFGTS").Value)
        End If

        ' The SIND type still defaults to 0 for NULL. Only the conversion in the other branch
        ' differs.
        If IsDBNull(mvarDset.Fields("rubESTipoProcessoSIND").Value) Then
            mrubESTipoProcessoSIND = 0
        Else
            ' CDbl is used here instead of CShort. The conversion keeps fractions and has no
            ' -32768 to 32767 limit, so 2.5 stays 2.5 at this step and 40000 converts. What the
            ' assignment then does depends on how the field is declared. Every numbered SIND slot
            ' below also uses CDbl.
            mrubESTipoProcessoSIND = CDbl(mvarDset.Fields("rubESTipoProcessoSIND").Value)
        End If

        ' The SIND number is checked separately from the SIND type, like every other pair.
        If IsDBNull(mvarDset.Fields("rubESNroProcessoSIND").Value) Then
            mrubESNroProcessoSIND = ""
        Else
            ' This is the last field of the unnumbered slot. Slot 1 reads next.
            mrubESNroProcessoSIND = CStr(mvarDset.Fields("rubESNroProcessoSIND").Value)
        End If

        ' Slots 1 through 9 repeat the unnumbered block column for column: INSS type, number and
        ' ExtDec, then IRRF, FGTS and SIND type and number. Adding a slot means adding the column
        ' to the query and a matching block here.
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso1INSS").Value) Then
            ' Slot 1 reads the same kinds of columns as the unnumbered slot. The slot digit sits
            ' between "Processo" and the tax name in each column name.
            mrubESTipoProcesso1INSS = 0
        Else
            ' If this fails, every field of the unnumbered slot holds this row's values, and slot
            ' 1 onward, RPPS included, keeps older values.
            mrubESTipoProcesso1INSS = CShort(mvarDset.Fields("rubESTipoProcesso1INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso1INSS").Value) Then
            mrubESNroProcesso1INSS = ""
        Else
            ' The number is copied as text, as in the unnumbered slot.
            mrubESNroProcesso1INSS = CStr(mvarDset.Fields("rubESNroProcesso1INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso1INSS").Value) Then
            mrubESExtDecProcesso1INSS = 0
        Else
            ' As in the unnumbered slot, a failure here leaves slot 1's INSS type and number new
            ' and its ExtDec old.
            mrubESExtDecProcesso1INSS = CShort(mvarDset.Fields("rubESExtDecProcesso1INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso1IRRF").Value) Then
            mrubESTipoProcesso1IRRF = 0
        Else
            ' The IRRF type of slot 1 is converted with CShort, unlike the SIND type of the same
            ' slot.
            mrubESTipoProcesso1IRRF = CShort(mvarDset.Fields("rubESTipoProcesso1IRRF").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso1IRRF").Value) Then
            mrubESNroProcesso1IRRF = ""
        Else
            mrubESNroProcesso1IRRF = CStr(mvarDset.Fields("rubESNroProcesso1IRRF").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso1FGTS").Value) Then
            mrubESTipoProcesso1FGTS = 0
        Else
            ' This is the same rule as the unnumbered FGTS type.
            mrubESTipoProcesso1FGTS = CShort(mvarDset.Fields("rubESTipoProcesso1FGTS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso1FGTS").Value) Then
            mrubESNroProcesso1FGTS = ""
        Else
            mrubESNroProcesso1FGTS = CStr(mvarDset.Fields("rubESNroProcesso1FGTS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso1SIND").Value) Then
            mrubESTipoProcesso1SIND = 0
        Else
            ' CDbl again, as for every SIND type, so the conversion itself neither rounds a
            ' fraction nor overflows at 32767.
            mrubESTipoProcesso1SIND = CDbl(mvarDset.Fields("rubESTipoProcesso1SIND").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso1SIND").Value) Then
            mrubESNroProcesso1SIND = ""
        Else
            ' This ends slot 1. Slot 2 repeats the same eight reads in the same order.
            mrubESNroProcesso1SIND = CStr(mvarDset.Fields("rubESNroProcesso1SIND").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso2INSS").Value) Then
            mrubESTipoProcesso2INSS = 0
        Else
            ' This is the first read of slot 2. A failure here means slots up to 1 are fully
            ' updated and slot 2 onward is not.
            mrubESTipoProcesso2INSS = CShort(mvarDset.Fields("rubESTipoProcesso2INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso2INSS").Value) Then
            mrubESNroProcesso2INSS = ""
        Else
            mrubESNroProcesso2INSS = CStr(mvarDset.Fields("rubESNroProcesso2INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso2INSS").Value) Then
            mrubESExtDecProcesso2INSS = 0
        Else
            ' ExtDec for slot 2. A value such as 3.5 becomes 4 under the same rounding rule.
            mrubESExtDecProcesso2INSS = CShort(mvarDset.Fields("rubESExtDecProcesso2INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso2IRRF").Value) Then
            mrubESTipoProcesso2IRRF = 0
        Else
            mrubESTipoProcesso2IRRF = CShort(mvarDset.Fields("rubESTipoProcesso2IRRF").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso2IRRF").Value) Then
            mrubESNroProcesso2IRRF = ""
        Else
            mrubESNroProcesso2IRRF = CStr(mvarDset.Fields("rubESNroProcesso2IRRF").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso2FGTS").Value) Then
            mrubESTipoProcesso2FGTS = 0
        Else
            ' If this overflows, slot 2's INSS and IRRF fields are new while its FGTS and SIND
            ' fields keep earlier values.
            mrubESTipoProcesso2FGTS = CShort(mvarDset.Fields("rubESTipoProcesso2FGTS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso2FGTS").Value) Then
            mrubESNroProcesso2FGTS = ""
        Else
            mrubESNroProcesso2FGTS = CStr(mvarDset.Fields("rubESNroProcesso2FGTS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso2SIND").Value) Then
            mrubESTipoProcesso2SIND = 0
        Else
            ' The slot 2 SIND type also goes through CDbl.
            mrubESTipoProcesso2SIND = CDbl(mvarDset.Fields("rubESTipoProcesso2SIND").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso2SIND").Value) Then
            mrubESNroProcesso2SIND = ""
        Else
            mrubESNroProcesso2SIND = CStr(mvarDset.Fields("rubESNroProcesso2SIND").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso3INSS").Value) Then
            mrubESTipoProcesso3INSS = 0
        Else
            ' This starts slot 3. Its failure point splits the fields in the same way as for slots
            ' 1 and 2.
            mrubESTipoProcesso3INSS = CShort(mvarDset.Fields("rubESTipoProcesso3INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso3INSS").Value) Then
            mrubESNroProcesso3INSS = ""
        Else
            mrubESNroProcesso3INSS = CStr(mvarDset.Fields("rubESNroProcesso3INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso3INSS").Value) Then
            mrubESExtDecProcesso3INSS = 0
        Else
            ' ExtDec for slot 3, with the same 0-for-NULL rule.
            mrubESExtDecProcesso3INSS = CShort(mvarDset.Fields("rubESExtDecProcesso3INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso3IRRF").Value) Then
            mrubESTipoProcesso3IRRF = 0
        Else
            mrubESTipoProcesso3IRRF = CShort(mvarDset.Fields("rubESTipoProcesso3IRRF").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso3IRRF").Value) Then
            mrubESNroProcesso3IRRF = ""
        Else
            mrubESNroProcesso3IRRF = CStr(mvarDset.Fields("rubESNroProcesso3IRRF").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso3FGTS").Value) Then
            mrubESTipoProcesso3FGTS = 0
        Else
            ' The slot 3 FGTS type is converted with CShort, as in every slot.
            mrubESTipoProcesso3FGTS = CShort(mvarDset.Fields("rubESTipoProcesso3FGTS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso3FGTS").Value) Then
            mrubESNroProcesso3FGTS = ""
        Else
            mrubESNroProcesso3FGTS = CStr(mvarDset.Fields("rubESNroProcesso3FGTS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso3SIND").Value) Then
            mrubESTipoProcesso3SIND = 0
        Else
            ' The slot 3 SIND type also goes through CDbl.
            mrubESTipoProcesso3SIND = CDbl(mvarDset.Fields("rubESTipoProcesso3SIND").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso3SIND").Value) Then
            mrubESNroProcesso3SIND = ""
        Else
            mrubESNroProcesso3SIND = CStr(mvarDset.Fields("rubESNroProcesso3SIND").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso4INSS").Value) Then
            mrubESTipoProcesso4INSS = 0
        Else
            ' This starts slot 4.
            mrubESTipoProcesso4INSS = CShort(mvarDset.Fields("rubESTipoProcesso4INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso4INSS").Value) Then
            mrubESNroProcesso4INSS = ""
        Else
            mrubESNroProcesso4INSS = CStr(mvarDset.Fields("rubESNroProcesso4INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso4INSS").Value) Then
            mrubESExtDecProcesso4INSS = 0
        Else
            mrubESExtDecProcesso4INSS = CShort(mvarDset.Fields("rubESExtDecProcesso4INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso4IRRF").Value) Then
            mrubESTipoProcesso4IRRF = 0
        Else
            mrubESTipoProcesso4IRRF = CShort(mvarDset.Fields("rubESTipoProcesso4IRRF").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso4IRRF").Value) Then
            mrubESNroProcesso4IRRF = ""
        Else
            mrubESNroProcesso4IRRF = CStr(mvarDset.Fields("rubESNroProcesso4IRRF").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso4FGTS").Value) Then
            mrubESTipoProcesso4FGTS = 0
        Else
            ' The slot 4 FGTS type is 0 for NULL, otherwise CShort.
            mrubESTipoProcesso4FGTS = CShort(mvarDset.Fields("rubESTipoProcesso4FGTS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso4FGTS").Value) Then
            mrubESNroProcesso4FGTS = ""
        Else
            mrubESNroProcesso4FGTS = CStr(mvarDset.Fields("rubESNroProcesso4FGTS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso4SIND").Value) Then
            mrubESTipoProcesso4SIND = 0
        Else
            ' The slot 4 SIND type also goes through CDbl.
            mrubESTipoProcesso4SIND = CDbl(mvarDset.Fields("rubESTipoProcesso4SIND").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso4SIND").Value) Then
            mrubESNroProcesso4SIND = ""
        Else
            mrubESNroProcesso4SIND = CStr(mvarDset.Fields("rubESNroProcesso4SIND").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso5INSS").Value) Then
            mrubESTipoProcesso5INSS = 0
        Else
            ' This starts slot 5.
            mrubESTipoProcesso5INSS = CShort(mvarDset.Fields("rubESTipoProcesso5INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso5INSS").Value) Then
            mrubESNroProcesso5INSS = ""
        Else
            mrubESNroProcesso5INSS = CStr(mvarDset.Fields("rubESNroProcesso5INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso5INSS").Value) Then
            mrubESExtDecProcesso5INSS = 0
        Else
            mrubESExtDecProcesso5INSS = CShort(mvarDset.Fields("rubESExtDecProcesso5INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso5IRRF").Value) Then
            mrubESTipoProcesso5IRRF = 0
        Else
            mrubESTipoProcesso5IRRF = CShort(mvarDset.Fields("rubESTipoProcesso5IRRF").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso5IRRF").Value) Then
            mrubESNroProcesso5IRRF = ""
        Else
            mrubESNroProcesso5IRRF = CStr(mvarDset.Fields("rubESNroProcesso5IRRF").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso5FGTS").Value) Then
            mrubESTipoProcesso5FGTS = 0
        Else
            mrubESTipoProcesso5FGTS = CShort(mvarDset.Fields("rubESTipoProcesso5FGTS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso5FGTS").Value) Then
            mrubESNroProcesso5FGTS = ""
        Else
            mrubESNroProcesso5FGTS = CStr(mvarDset.Fields("rubESNroProcesso5FGTS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso5SIND").Value) Then
            mrubESTipoProcesso5SIND = 0
        Else
            ' The slot 5 SIND type also goes through CDbl.
            mrubESTipoProcesso5SIND = CDbl(mvarDset.Fields("rubESTipoProcesso5SIND").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso5SIND").Value) Then
            mrubESNroProcesso5SIND = ""
        Else
            mrubESNroProcesso5SIND = CStr(mvarDset.Fields("rubESNroProcesso5SIND").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso6INSS").Value) Then
            mrubESTipoProcesso6INSS = 0
        Else
            ' This starts slot 6.
            mrubESTipoProcesso6INSS = CShort(mvarDset.Fields("rubESTipoProcesso6INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso6INSS").Value) Then
            mrubESNroProcesso6INSS = ""
        Else
            mrubESNroProcesso6INSS = CStr(mvarDset.Fields("rubESNroProcesso6INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso6INSS").Value) Then
            mrubESExtDecProcesso6INSS = 0
        Else
            mrubESExtDecProcesso6INSS = CShort(mvarDset.Fields("rubESExtDecProcesso6INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso6IRRF").Value) Then
            mrubESTipoProcesso6IRRF = 0
        Else
            mrubESTipoProcesso6IRRF = CShort(mvarDset.Fields("rubESTipoProcesso6IRRF").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso6IRRF").Value) Then
            mrubESNroProcesso6IRRF = ""
        Else
            mrubESNroProcesso6IRRF = CStr(mvarDset.Fields("rubESNroProcesso6IRRF").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso6FGTS").Value) Then
            mrubESTipoProcesso6FGTS = 0
        Else
            mrubESTipoProcesso6FGTS = CShort(mvarDset.Fields("rubESTipoProcesso6FGTS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso6FGTS").Value) Then
            mrubESNroProcesso6FGTS = ""
        Else
            mrubESNroProcesso6FGTS = CStr(mvarDset.Fields("rubESNroProcesso6FGTS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso6SIND").Value) Then
            mrubESTipoProcesso6SIND = 0
        Else
            ' The slot 6 SIND type also goes through CDbl.
            mrubESTipoProcesso6SIND = CDbl(mvarDset.Fields("rubESTipoProcesso6SIND").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso6SIND").Value) Then
            mrubESNroProcesso6SIND = ""
        Else
            mrubESNroProcesso6SIND = CStr(mvarDset.Fields("rubESNroProcesso6SIND").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso7INSS").Value) Then
            mrubESTipoProcesso7INSS = 0
        Else
            ' This starts slot 7.
            mrubESTipoProcesso7INSS = CShort(mvarDset.Fields("rubESTipoProcesso7INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso7INSS").Value) Then
            mrubESNroProcesso7INSS = ""
        Else
            mrubESNroProcesso7INSS = CStr(mvarDset.Fields("rubESNroProcesso7INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso7INSS").Value) Then
            mrubESExtDecProcesso7INSS = 0
        Else
            mrubESExtDecProcesso7INSS = CShort(mvarDset.Fields("rubESExtDecProcesso7INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso7IRRF").Value) Then
            mrubESTipoProcesso7IRRF = 0
        Else
            mrubESTipoProcesso7IRRF = CShort(mvarDset.Fields("rubESTipoProcesso7IRRF").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso7IRRF").Value) Then
            mrubESNroProcesso7IRRF = ""
        Else
            mrubESNroProcesso7IRRF = CStr(mvarDset.Fields("rubESNroProcesso7IRRF").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso7FGTS").Value) Then
            mrubESTipoProcesso7FGTS = 0
        Else
            mrubESTipoProcesso7FGTS = CShort(mvarDset.Fields("rubESTipoProcesso7FGTS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso7FGTS").Value) Then
            mrubESNroProcesso7FGTS = ""
        Else
            mrubESNroProcesso7FGTS = CStr(mvarDset.Fields("rubESNroProcesso7FGTS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso7SIND").Value) Then
            mrubESTipoProcesso7SIND = 0
        Else
            ' The slot 7 SIND type also goes through CDbl.
            mrubESTipoProcesso7SIND = CDbl(mvarDset.Fields("rubESTipoProcesso7SIND").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso7SIND").Value) Then
            mrubESNroProcesso7SIND = ""
        Else
            mrubESNroProcesso7SIND = CStr(mvarDset.Fields("rubESNroProcesso7SIND").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso8INSS").Value) Then
            mrubESTipoProcesso8INSS = 0
        Else
            ' This starts slot 8.
            mrubESTipoProcesso8INSS = CShort(mvarDset.Fields("rubESTipoProcesso8INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso8INSS").Value) Then
            mrubESNroProcesso8INSS = ""
        Else
            mrubESNroProcesso8INSS = CStr(mvarDset.Fields("rubESNroProcesso8INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso8INSS").Value) Then
            mrubESExtDecProcesso8INSS = 0
        Else
            mrubESExtDecProcesso8INSS = CShort(mvarDset.Fields("rubESExtDecProcesso8INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso8IRRF").Value) Then
            mrubESTipoProcesso8IRRF = 0
        Else
            mrubESTipoProcesso8IRRF = CShort(mvarDset.Fields("rubESTipoProcesso8IRRF").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso8IRRF").Value) Then
            mrubESNroProcesso8IRRF = ""
        Else
            mrubESNroProcesso8IRRF = CStr(mvarDset.Fields("rubESNroProcesso8IRRF").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso8FGTS").Value) Then
            mrubESTipoProcesso8FGTS = 0
        Else
            mrubESTipoProcesso8FGTS = CShort(mvarDset.Fields("rubESTipoProcesso8FGTS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso8FGTS").Value) Then
            mrubESNroProcesso8FGTS = ""
        Else
            mrubESNroProcesso8FGTS = CStr(mvarDset.Fields("rubESNroProcesso8FGTS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso8SIND").Value) Then
            mrubESTipoProcesso8SIND = 0
        Else
            ' The slot 8 SIND type also goes through CDbl.
            mrubESTipoProcesso8SIND = CDbl(mvarDset.Fields("rubESTipoProcesso8SIND").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso8SIND").Value) Then
            mrubESNroProcesso8SIND = ""
        Else
            mrubESNroProcesso8SIND = CStr(mvarDset.Fields("rubESNroProcesso8SIND").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso9INSS").Value) Then
            mrubESTipoProcesso9INSS = 0
        Else
            ' This starts slot 9, the last numbered slot that has IRRF, FGTS and SIND columns.
            mrubESTipoProcesso9INSS = CShort(mvarDset.Fields("rubESTipoProcesso9INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso9INSS").Value) Then
            mrubESNroProcesso9INSS = ""
        Else
            mrubESNroProcesso9INSS = CStr(mvarDset.Fields("rubESNroProcesso9INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso9INSS").Value) Then
            mrubESExtDecProcesso9INSS = 0
        Else
            mrubESExtDecProcesso9INSS = CShort(mvarDset.Fields("rubESExtDecProcesso9INSS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso9IRRF").Value) Then
            mrubESTipoProcesso9IRRF = 0
        Else
            mrubESTipoProcesso9IRRF = CShort(mvarDset.Fields("rubESTipoProcesso9IRRF").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso9IRRF").Value) Then
            mrubESNroProcesso9IRRF = ""
        Else
            mrubESNroProcesso9IRRF = CStr(mvarDset.Fields("rubESNroProcesso9IRRF").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso9FGTS").Value) Then
            mrubESTipoProcesso9FGTS = 0
        Else
            mrubESTipoProcesso9FGTS = CShort(mvarDset.Fields("rubESTipoProcesso9FGTS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso9FGTS").Value) Then
            mrubESNroProcesso9FGTS = ""
        Else
            mrubESNroProcesso9FGTS = CStr(mvarDset.Fields("rubESNroProcesso9FGTS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso9SIND").Value) Then
            mrubESTipoProcesso9SIND = 0
        Else
            ' The slot 9 SIND type also goes through CDbl.
            mrubESTipoProcesso9SIND = CDbl(mvarDset.Fields("rubESTipoProcesso9SIND").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso9SIND").Value) Then
            mrubESNroProcesso9SIND = ""
        Else
            ' This is the last field read whatever mvarExpProc holds, before the optional INSS
            ' slots.
            mrubESNroProcesso9SIND = CStr(mvarDset.Fields("rubESNroProcesso9SIND").Value)
        End If

        ' Slots 10 to 15 are read only when mvarExpProc is True, so the recordset needs these
        ' columns only in that case. When it is False, the fields for slots 10 to 15 are neither
        ' read nor reset, and they keep the values from an earlier row or their initial values.
        If mvarExpProc Then
            ' Slots 10 to 15 carry only INSS data (type, number and ExtDec). There are no IRRF,
            ' FGTS, SIND or RPPS columns for these slots.
            If IsDBNull(mvarDset.Fields("rubESTipoProcesso10INSS").Value) Then
                ' This runs only when mvarExpProc is True. When it is False, a query that omits
                ' the slot 10 to 15 columns still reads without error.
                mrubESTipoProcesso10INSS = 0
            Else
                ' If mvarExpProc is True but the query lacks this column, the name lookup in the
                ' test raises. The handler then runs with slots 1 to 9 already updated and every
                ' RPPS field still untouched.
                mrubESTipoProcesso10INSS = CShort(mvarDset.Fields("rubESTipoProcesso10INSS").Value)
            End If

            If IsDBNull(mvarDset.Fields("rubESNroProcesso10INSS").Value) Then
                mrubESNroProcesso10INSS = ""
            Else
                mrubESNroProcesso10INSS = CStr(mvarDset.Fields("rubESNroProcesso10INSS").Value)
            End If

            If IsDBNull(mvarDset.Fields("rubESExtDecProcesso10INSS").Value) Then
                mrubESExtDecProcesso10INSS = 0
            Else
                ' This ExtDec follows the same CShort and 0-for-NULL rules as slots 1 to 9.
                mrubESExtDecProcesso10INSS = CShort(mvarDset.Fields("rubESExtDecProcesso10INSS").Value)
            End If

            If IsDBNull(mvarDset.Fields("rubESTipoProcesso11INSS").Value) Then
                mrubESTipoProcesso11INSS = 0
            Else
                mrubESTipoProcesso11INSS = CShort(mvarDset.Fields("rubESTipoProcesso11INSS").Value)
            End If

            If IsDBNull(mvarDset.Fields("rubESNroProcesso11INSS").Value) Then
                mrubESNroProcesso11INSS = ""
            Else
                mrubESNroProcesso11INSS = CStr(mvarDset.Fields("rubESNroProcesso11INSS").Value)
            End If

            If IsDBNull(mvarDset.Fields("rubESExtDecProcesso11INSS").Value) Then
                mrubESExtDecProcesso11INSS = 0
            Else
                mrubESExtDecProcesso11INSS = CShort(mvarDset.Fields("rubESExtDecProcesso11INSS").Value)
            End If

            If IsDBNull(mvarDset.Fields("rubESTipoProcesso12INSS").Value) Then
                mrubESTipoProcesso12INSS = 0
            Else
                ' Slots 10 to 15 only repeat the three INSS reads each, 18 reads in all.
                mrubESTipoProcesso12INSS = CShort(mvarDset.Fields("rubESTipoProcesso12INSS").Value)
            End If

            If IsDBNull(mvarDset.Fields("rubESNroProcesso12INSS").Value) Then
                mrubESNroProcesso12INSS = ""
            Else
                mrubESNroProcesso12INSS = CStr(mvarDset.Fields("rubESNroProcesso12INSS").Value)
            End If

            If IsDBNull(mvarDset.Fields("rubESExtDecProcesso12INSS").Value) Then
                mrubESExtDecProcesso12INSS = 0
            Else
                mrubESExtDecProcesso12INSS = CShort(mvarDset.Fields("rubESExtDecProcesso12INSS").Value)
            End If

            If IsDBNull(mvarDset.Fields("rubESTipoProcesso13INSS").Value) Then
                mrubESTipoProcesso13INSS = 0
            Else
                mrubESTipoProcesso13INSS = CShort(mvarDset.Fields("rubESTipoProcesso13INSS").Value)
            End If

            If IsDBNull(mvarDset.Fields("rubESNroProcesso13INSS").Value) Then
                mrubESNroProcesso13INSS = ""
            Else
                mrubESNroProcesso13INSS = CStr(mvarDset.Fields("rubESNroProcesso13INSS").Value)
            End If

            If IsDBNull(mvarDset.Fields("rubESExtDecProcesso13INSS").Value) Then
                mrubESExtDecProcesso13INSS = 0
            Else
                mrubESExtDecProcesso13INSS = CShort(mvarDset.Fields("rubESExtDecProcesso13INSS").Value)
            End If

            If IsDBNull(mvarDset.Fields("rubESTipoProcesso14INSS").Value) Then
                mrubESTipoProcesso14INSS = 0
            Else
                mrubESTipoProcesso14INSS = CShort(mvarDset.Fields("rubESTipoProcesso14INSS").Value)
            End If

            If IsDBNull(mvarDset.Fields("rubESNroProcesso14INSS").Value) Then
                mrubESNroProcesso14INSS = ""
            Else
                mrubESNroProcesso14INSS = CStr(mvarDset.Fields("rubESNroProcesso14INSS").Value)
            End If

            If IsDBNull(mvarDset.Fields("rubESExtDecProcesso14INSS").Value) Then
                mrubESExtDecProcesso14INSS = 0
            Else
                mrubESExtDecProcesso14INSS = CShort(mvarDset.Fields("rubESExtDecProcesso14INSS").Value)
            End If

            If IsDBNull(mvarDset.Fields("rubESTipoProcesso15INSS").Value) Then
                mrubESTipoProcesso15INSS = 0
            Else
                mrubESTipoProcesso15INSS = CShort(mvarDset.Fields("rubESTipoProcesso15INSS").Value)
            End If

            If IsDBNull(mvarDset.Fields("rubESNroProcesso15INSS").Value) Then
                mrubESNroProcesso15INSS = ""
            Else
                mrubESNroProcesso15INSS = CStr(mvarDset.Fields("rubESNroProcesso15INSS").Value)
            End If

            If IsDBNull(mvarDset.Fields("rubESExtDecProcesso15INSS").Value) Then
                mrubESExtDecProcesso15INSS = 0
            Else
                ' This is the last read under mvarExpProc. The RPPS reads follow in both cases.
                mrubESExtDecProcesso15INSS = CShort(mvarDset.Fields("rubESExtDecProcesso15INSS").Value)
            End If
        End If

        ' The RPPS columns are read whatever mvarExpProc holds, so every query feeding this method
        ' must select them. RPPS has an unnumbered slot plus slots 1 to 9, each with type, number
        ' and ExtDec.
        If IsDBNull(mvarDset.Fields("rubESTipoProcessoRPPS").Value) Then
            ' The RPPS reads come after slots 10 to 15. When mvarExpProc is True, a fault in those
            ' slots leaves every RPPS field unread.
            mrubESTipoProcessoRPPS = 0
        Else
            mrubESTipoProcessoRPPS = CShort(mvarDset.Fields("rubESTipoProcessoRPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcessoRPPS").Value) Then
            mrubESNroProcessoRPPS = ""
        Else
            mrubESNroProcessoRPPS = CStr(mvarDset.Fields("rubESNroProcessoRPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcessoRPPS").Value) Then
            mrubESExtDecProcessoRPPS = 0
        Else
            ' The RPPS ExtDec goes through CShort like the INSS ExtDec, not CDbl like the SIND
            ' types.
            mrubESExtDecProcessoRPPS = CShort(mvarDset.Fields("rubESExtDecProcessoRPPS").Value)
        End If

        ' The same three-column pattern repeats for RPPS slots 1 through 9. The NULL-to-zero or
        ' blank and CShort rules match the INSS blocks.
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso1RPPS").Value) Then
            mrubESTipoProcesso1RPPS = 0
        Else
            ' This is the first numbered RPPS slot. A failure here leaves the unnumbered RPPS
            ' fields new and RPPS slots 1 to 9 old.
            mrubESTipoProcesso1RPPS = CShort(mvarDset.Fields("rubESTipoProcesso1RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso1RPPS").Value) Then
            mrubESNroProcesso1RPPS = ""
        Else
            mrubESNroProcesso1RPPS = CStr(mvarDset.Fields("rubESNroProcesso1RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso1RPPS").Value) Then
            mrubESExtDecProcesso1RPPS = 0
        Else
            mrubESExtDecProcesso1RPPS = CShort(mvarDset.Fields("rubESExtDecProcesso1RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso2RPPS").Value) Then
            mrubESTipoProcesso2RPPS = 0
        Else
            mrubESTipoProcesso2RPPS = CShort(mvarDset.Fields("rubESTipoProcesso2RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso2RPPS").Value) Then
            mrubESNroProcesso2RPPS = ""
        Else
            mrubESNroProcesso2RPPS = CStr(mvarDset.Fields("rubESNroProcesso2RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso2RPPS").Value) Then
            mrubESExtDecProcesso2RPPS = 0
        Else
            mrubESExtDecProcesso2RPPS = CShort(mvarDset.Fields("rubESExtDecProcesso2RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso3RPPS").Value) Then
            mrubESTipoProcesso3RPPS = 0
        Else
            mrubESTipoProcesso3RPPS = CShort(mvarDset.Fields("rubESTipoProcesso3RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso3RPPS").Value) Then
            mrubESNroProcesso3RPPS = ""
        Else
            mrubESNroProcesso3RPPS = CStr(mvarDset.Fields("rubESNroProcesso3RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso3RPPS").Value) Then
            mrubESExtDecProcesso3RPPS = 0
        Else
            mrubESExtDecProcesso3RPPS = CShort(mvarDset.Fields("rubESExtDecProcesso3RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso4RPPS").Value) Then
            mrubESTipoProcesso4RPPS = 0
        Else
            ' RPPS slot 4, with the same three reads.
            mrubESTipoProcesso4RPPS = CShort(mvarDset.Fields("rubESTipoProcesso4RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso4RPPS").Value) Then
            mrubESNroProcesso4RPPS = ""
        Else
            mrubESNroProcesso4RPPS = CStr(mvarDset.Fields("rubESNroProcesso4RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso4RPPS").Value) Then
            mrubESExtDecProcesso4RPPS = 0
        Else
            mrubESExtDecProcesso4RPPS = CShort(mvarDset.Fields("rubESExtDecProcesso4RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso5RPPS").Value) Then
            mrubESTipoProcesso5RPPS = 0
        Else
            mrubESTipoProcesso5RPPS = CShort(mvarDset.Fields("rubESTipoProcesso5RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso5RPPS").Value) Then
            mrubESNroProcesso5RPPS = ""
        Else
            mrubESNroProcesso5RPPS = CStr(mvarDset.Fields("rubESNroProcesso5RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso5RPPS").Value) Then
            mrubESExtDecProcesso5RPPS = 0
        Else
            mrubESExtDecProcesso5RPPS = CShort(mvarDset.Fields("rubESExtDecProcesso5RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso6RPPS").Value) Then
            mrubESTipoProcesso6RPPS = 0
        Else
            mrubESTipoProcesso6RPPS = CShort(mvarDset.Fields("rubESTipoProcesso6RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso6RPPS").Value) Then
            mrubESNroProcesso6RPPS = ""
        Else
            mrubESNroProcesso6RPPS = CStr(mvarDset.Fields("rubESNroProcesso6RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso6RPPS").Value) Then
            mrubESExtDecProcesso6RPPS = 0
        Else
            mrubESExtDecProcesso6RPPS = CShort(mvarDset.Fields("rubESExtDecProcesso6RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso7RPPS").Value) Then
            mrubESTipoProcesso7RPPS = 0
        Else
            mrubESTipoProcesso7RPPS = CShort(mvarDset.Fields("rubESTipoProcesso7RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso7RPPS").Value) Then
            mrubESNroProcesso7RPPS = ""
        Else
            mrubESNroProcesso7RPPS = CStr(mvarDset.Fields("rubESNroProcesso7RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso7RPPS").Value) Then
            mrubESExtDecProcesso7RPPS = 0
        Else
            mrubESExtDecProcesso7RPPS = CShort(mvarDset.Fields("rubESExtDecProcesso7RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso8RPPS").Value) Then
            mrubESTipoProcesso8RPPS = 0
        Else
            mrubESTipoProcesso8RPPS = CShort(mvarDset.Fields("rubESTipoProcesso8RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso8RPPS").Value) Then
            mrubESNroProcesso8RPPS = ""
        Else
            mrubESNroProcesso8RPPS = CStr(mvarDset.Fields("rubESNroProcesso8RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso8RPPS").Value) Then
            mrubESExtDecProcesso8RPPS = 0
        Else
            mrubESExtDecProcesso8RPPS = CShort(mvarDset.Fields("rubESExtDecProcesso8RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso9RPPS").Value) Then
            mrubESTipoProcesso9RPPS = 0
        Else
            mrubESTipoProcesso9RPPS = CShort(mvarDset.Fields("rubESTipoProcesso9RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESNroProcesso9RPPS").Value) Then
            mrubESNroProcesso9RPPS = ""
        Else
            mrubESNroProcesso9RPPS = CStr(mvarDset.Fields("rubESNroProcesso9RPPS").Value)
        End If

        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso9RPPS").Value) Then
            mrubESExtDecProcesso9RPPS = 0
        Else
            ' This is the last conversion in the method. Once it succeeds, nothing left can raise
            ' before the success values are set.
            mrubESExtDecProcesso9RPPS = CShort(mvarDset.Fields("rubESExtDecProcesso9RPPS").Value)
        End If

        ' Reached only when every column above was read and converted without error. Callers can
        ' test mvarRetorno for 0 to know all fields came from this row.
        mvarRetorno = 0
        ' Set only on the success path. The handler leaves mvarModo as it was.
        mvarModo = 1
        ' Without this exit, the success path would fall through into L0 and report an error with
        ' mvarRetorno set to 1.
        Exit Sub
' This label is the error target for every statement above. Because of the Exit Sub before it,
' control reaches it only through On Error.
L0:
        ' Err.Number and Err.Description still hold the failing error here, because nothing
        ' between the fault and this line clears Err. The text argument names the operation in the
        ' error report.
        CR_TrataErros(Err.Number, Err.Description, 0, "Busca Dados TabESocial")
        ' A value of 1 tells the caller that the copy stopped part way and the fields may mix this
        ' row's values with older ones.
        mvarRetorno = 1
        ' Leaves after reporting, without retrying the failing statement or continuing with the
        ' next column.
        Exit Sub
        Resume
    End Sub

#End Region

End Class
