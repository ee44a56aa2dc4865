' Copies the eSocial-related columns of the current row of mvarDset into this class's private
' members, one column per member. Each database NULL becomes 0 for a numeric member or an empty
' string for a text member. The method works only through state shared with the rest of
' o76Rubricas30: it needs mvarDset open and positioned on a record, and it reads mvarExpProc to
' decide whether extra INSS slots are loaded. It reports its outcome through mvarRetorno and
' mvarModo rather than a return value. Any runtime failure during the copy goes to the library
' error handler and leaves the members only partly refreshed.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports CR77Aud

Partial Friend Class o76Rubricas30

    ''' <summary>
    ''' Reads the row field by field in a fixed order. First come two local identifiers, then the
    ''' unnumbered process group and groups 1 to 9 for INSS, IRRF, FGTS and SIND. INSS slots 10 to
    ''' 15 follow only when mvarExpProc is True, and the RPPS groups come last. Callers should check
    ''' mvarRetorno afterwards: 0 means every referenced column was read, 1 means the handler ran
    ''' and later columns were not copied. Because Option Strict is off, each Value is converted to
    ''' the member's declared type at run time, so a column whose content cannot be converted also
    ''' ends in the error path.
    ''' </summary>
    Private Sub sMoveDadosTabESocial()

        ' With unstructured handling, the first failing statement jumps to TrataErro and nothing
        ' after it in the body runs. Members assigned before the failure keep their new values,
        ' and members after it keep what they held before. A failed call can therefore leave a mix
        ' of the current row and an earlier one. A column name absent from the recordset, or a
        ' recordset at BOF or EOF, raises such an error.
        On Error GoTo TrataErro

        ' Every field needs the IsDBNull test because DBNull cannot be converted to a String or a
        ' number; assigning it directly would raise a cast error and stop the rest of the load.
        ' The cost is that a stored empty string and a NULL both arrive here as "". Each field is
        ' looked up twice, once for the test and once for the value.
        If IsDBNull(mvarDset.Fields("rubCodEmpLocal").Value) Then mrubCodEmpLocal = "" Else mrubCodEmpLocal = mvarDset.Fields("rubCodEmpLocal").Value
        ' Numeric counterpart of the previous line: a NULL here becomes 0, so a stored 0 cannot
        ' later be told apart from an absent value.
        If IsDBNull(mvarDset.Fields("rubNroFilLocal").Value) Then mrubNroFilLocal = 0 Else mrubNroFilLocal = mvarDset.Fields("rubNroFilLocal").Value
        ' Unnumbered process group. INSS carries three values per slot (type, number and the
        ' ExtDec value), while IRRF, FGTS and SIND carry only type and number, so each group is
        ' nine lines. Worked example: if rubESTipoProcessoINSS holds 2 and rubESNroProcessoINSS is
        ' NULL, the members become 2 and "".
        If IsDBNull(mvarDset.Fields("rubESTipoProcessoINSS").Value) Then mrubESTipoProcessoINSS = 0 Else mrubESTipoProcessoINSS = mvarDset.Fields("rubESTipoProcessoINSS").Value
        ' Nro members are text and receive the stored value as it is, with no trimming or
        ' formatting; only NULL is replaced, by "".
        If IsDBNull(mvarDset.Fields("rubESNroProcessoINSS").Value) Then mrubESNroProcessoINSS = "" Else mrubESNroProcessoINSS = mvarDset.Fields("rubESNroProcessoINSS").Value
        ' The ExtDec column exists only for INSS and RPPS slots. IRRF, FGTS and SIND have no
        ' counterpart, so code that walks every slot must not expect one for those three.
        If IsDBNull(mvarDset.Fields("rubESExtDecProcessoINSS").Value) Then mrubESExtDecProcessoINSS = 0 Else mrubESExtDecProcessoINSS = mvarDset.Fields("rubESExtDecProcessoINSS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcessoIRRF").Value) Then mrubESTipoProcessoIRRF = 0 Else mrubESTipoProcessoIRRF = mvarDset.Fields("rubESTipoProcessoIRRF").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcessoIRRF").Value) Then mrubESNroProcessoIRRF = "" Else mrubESNroProcessoIRRF = mvarDset.Fields("rubESNroProcessoIRRF").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcessoFGTS").Value) Then mrubESTipoProcessoFGTS = 0 Else mrubESTipoProcessoFGTS = mvarDset.Fields("rubESTipoProcessoFGTS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcessoFGTS").Value) Then mrubESNroProcessoFGTS = "" Else mrubESNroProcessoFGTS = mvarDset.Fields("rubESNroProcessoFGTS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcessoSIND").Value) Then mrubESTipoProcessoSIND = 0 Else mrubESTipoProcessoSIND = mvarDset.Fields("rubESTipoProcessoSIND").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcessoSIND").Value) Then mrubESNroProcessoSIND = "" Else mrubESNroProcessoSIND = mvarDset.Fields("rubESNroProcessoSIND").Value

        ' Slots 1 to 9 repeat the unnumbered layout, with the slot digit placed after "Processo"
        ' in both the column name and the member name; for example, rubESNroProcesso1FGTS feeds
        ' mrubESNroProcesso1FGTS. Adding a slot means adding the column, the member and a matching
        ' line wherever these members are read or written.
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso1INSS").Value) Then mrubESTipoProcesso1INSS = 0 Else mrubESTipoProcesso1INSS = mvarDset.Fields("rubESTipoProcesso1INSS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso1INSS").Value) Then mrubESNroProcesso1INSS = "" Else mrubESNroProcesso1INSS = mvarDset.Fields("rubESNroProcesso1INSS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso1INSS").Value) Then mrubESExtDecProcesso1INSS = 0 Else mrubESExtDecProcesso1INSS = mvarDset.Fields("rubESExtDecProcesso1INSS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso1IRRF").Value) Then mrubESTipoProcesso1IRRF = 0 Else mrubESTipoProcesso1IRRF = mvarDset.Fields("rubESTipoProcesso1IRRF").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso1IRRF").Value) Then mrubESNroProcesso1IRRF = "" Else mrubESNroProcesso1IRRF = mvarDset.Fields("rubESNroProcesso1IRRF").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso1FGTS").Value) Then mrubESTipoProcesso1FGTS = 0 Else mrubESTipoProcesso1FGTS = mvarDset.Fields("rubESTipoProcesso1FGTS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso1FGTS").Value) Then mrubESNroProcesso1FGTS = "" Else mrubESNroProcesso1FGTS = mvarDset.Fields("rubESNroProcesso1FGTS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso1SIND").Value) Then mrubESTipoProcesso1SIND = 0 Else mrubESTipoProcesso1SIND = mvarDset.Fields("rubESTipoProcesso1SIND").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso1SIND").Value) Then mrubESNroProcesso1SIND = "" Else mrubESNroProcesso1SIND = mvarDset.Fields("rubESNroProcesso1SIND").Value

        ' The NULL rule applies per field, not per slot. A row whose INSS type is NULL but whose
        ' INSS number is filled yields type 0 with the number kept, so later code sees a number
        ' paired with type 0 rather than an empty slot.
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso2INSS").Value) Then mrubESTipoProcesso2INSS = 0 Else mrubESTipoProcesso2INSS = mvarDset.Fields("rubESTipoProcesso2INSS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso2INSS").Value) Then mrubESNroProcesso2INSS = "" Else mrubESNroProcesso2INSS = mvarDset.Fields("rubESNroProcesso2INSS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso2INSS").Value) Then mrubESExtDecProcesso2INSS = 0 Else mrubESExtDecProcesso2INSS = mvarDset.Fields("rubESExtDecProcesso2INSS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso2IRRF").Value) Then mrubESTipoProcesso2IRRF = 0 Else mrubESTipoProcesso2IRRF = mvarDset.Fields("rubESTipoProcesso2IRRF").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso2IRRF").Value) Then mrubESNroProcesso2IRRF = "" Else mrubESNroProcesso2IRRF = mvarDset.Fields("rubESNroProcesso2IRRF").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso2FGTS").Value) Then mrubESTipoProcesso2FGTS = 0 Else mrubESTipoProcesso2FGTS = mvarDset.Fields("rubESTipoProcesso2FGTS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso2FGTS").Value) Then mrubESNroProcesso2FGTS = "" Else mrubESNroProcesso2FGTS = mvarDset.Fields("rubESNroProcesso2FGTS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso2SIND").Value) Then mrubESTipoProcesso2SIND = 0 Else mrubESTipoProcesso2SIND = mvarDset.Fields("rubESTipoProcesso2SIND").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso2SIND").Value) Then mrubESNroProcesso2SIND = "" Else mrubESNroProcesso2SIND = mvarDset.Fields("rubESNroProcesso2SIND").Value

        ' Order within a group does not change the result, since each line touches only its own
        ' member. A failure on any line still stops every line after it, including the groups that
        ' follow.
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso3INSS").Value) Then mrubESTipoProcesso3INSS = 0 Else mrubESTipoProcesso3INSS = mvarDset.Fields("rubESTipoProcesso3INSS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso3INSS").Value) Then mrubESNroProcesso3INSS = "" Else mrubESNroProcesso3INSS = mvarDset.Fields("rubESNroProcesso3INSS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso3INSS").Value) Then mrubESExtDecProcesso3INSS = 0 Else mrubESExtDecProcesso3INSS = mvarDset.Fields("rubESExtDecProcesso3INSS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso3IRRF").Value) Then mrubESTipoProcesso3IRRF = 0 Else mrubESTipoProcesso3IRRF = mvarDset.Fields("rubESTipoProcesso3IRRF").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso3IRRF").Value) Then mrubESNroProcesso3IRRF = "" Else mrubESNroProcesso3IRRF = mvarDset.Fields("rubESNroProcesso3IRRF").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso3FGTS").Value) Then mrubESTipoProcesso3FGTS = 0 Else mrubESTipoProcesso3FGTS = mvarDset.Fields("rubESTipoProcesso3FGTS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso3FGTS").Value) Then mrubESNroProcesso3FGTS = "" Else mrubESNroProcesso3FGTS = mvarDset.Fields("rubESNroProcesso3FGTS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso3SIND").Value) Then mrubESTipoProcesso3SIND = 0 Else mrubESTipoProcesso3SIND = mvarDset.Fields("rubESTipoProcesso3SIND").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso3SIND").Value) Then mrubESNroProcesso3SIND = "" Else mrubESNroProcesso3SIND = mvarDset.Fields("rubESNroProcesso3SIND").Value

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso4INSS").Value) Then mrubESTipoProcesso4INSS = 0 Else mrubESTipoProcesso4INSS = mvarDset.Fields("rubESTipoProcesso4INSS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso4INSS").Value) Then mrubESNroProcesso4INSS = "" Else mrubESNroProcesso4INSS = mvarDset.Fields("rubESNroProcesso4INSS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso4INSS").Value) Then mrubESExtDecProcesso4INSS = 0 Else mrubESExtDecProcesso4INSS = mvarDset.Fields("rubESExtDecProcesso4INSS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso4IRRF").Value) Then mrubESTipoProcesso4IRRF = 0 Else mrubESTipoProcesso4IRRF = mvarDset.Fields("rubESTipoProcesso4IRRF").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso4IRRF").Value) Then mrubESNroProcesso4IRRF = "" Else mrubESNroProcesso4IRRF = mvarDset.Fields("rubESNroProcesso4IRRF").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso4FGTS").Value) Then mrubESTipoProcesso4FGTS = 0 Else mrubESTipoProcesso4FGTS = mvarDset.Fields("rubESTipoProcesso4FGTS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso4FGTS").Value) Then mrubESNroProcesso4FGTS = "" Else mrubESNroProcesso4FGTS = mvarDset.Fields("rubESNroProcesso4FGTS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso4SIND").Value) Then mrubESTipoProcesso4SIND = 0 Else mrubESTipoProcesso4SIND = mvarDset.Fields("rubESTipoProcesso4SIND").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso4SIND").Value) Then mrubESNroProcesso4SIND = "" Else mrubESNroProcesso4SIND = mvarDset.Fields("rubESNroProcesso4SIND").Value

        ' Example for slot 5: if only rubESTipoProcesso5FGTS = 1 and rubESNroProcesso5FGTS = "A"
        ' hold data, the two FGTS members become 1 and "A". The seven other slot-5 members end as
        ' 0 or "".
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso5INSS").Value) Then mrubESTipoProcesso5INSS = 0 Else mrubESTipoProcesso5INSS = mvarDset.Fields("rubESTipoProcesso5INSS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso5INSS").Value) Then mrubESNroProcesso5INSS = "" Else mrubESNroProcesso5INSS = mvarDset.Fields("rubESNroProcesso5INSS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso5INSS").Value) Then mrubESExtDecProcesso5INSS = 0 Else mrubESExtDecProcesso5INSS = mvarDset.Fields("rubESExtDecProcesso5INSS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso5IRRF").Value) Then mrubESTipoProcesso5IRRF = 0 Else mrubESTipoProcesso5IRRF = mvarDset.Fields("rubESTipoProcesso5IRRF").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso5IRRF").Value) Then mrubESNroProcesso5IRRF = "" Else mrubESNroProcesso5IRRF = mvarDset.Fields("rubESNroProcesso5IRRF").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso5FGTS").Value) Then mrubESTipoProcesso5FGTS = 0 Else mrubESTipoProcesso5FGTS = mvarDset.Fields("rubESTipoProcesso5FGTS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso5FGTS").Value) Then mrubESNroProcesso5FGTS = "" Else mrubESNroProcesso5FGTS = mvarDset.Fields("rubESNroProcesso5FGTS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso5SIND").Value) Then mrubESTipoProcesso5SIND = 0 Else mrubESTipoProcesso5SIND = mvarDset.Fields("rubESTipoProcesso5SIND").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso5SIND").Value) Then mrubESNroProcesso5SIND = "" Else mrubESNroProcesso5SIND = mvarDset.Fields("rubESNroProcesso5SIND").Value

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso6INSS").Value) Then mrubESTipoProcesso6INSS = 0 Else mrubESTipoProcesso6INSS = mvarDset.Fields("rubESTipoProcesso6INSS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso6INSS").Value) Then mrubESNroProcesso6INSS = "" Else mrubESNroProcesso6INSS = mvarDset.Fields("rubESNroProcesso6INSS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso6INSS").Value) Then mrubESExtDecProcesso6INSS = 0 Else mrubESExtDecProcesso6INSS = mvarDset.Fields("rubESExtDecProcesso6INSS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso6IRRF").Value) Then mrubESTipoProcesso6IRRF = 0 Else mrubESTipoProcesso6IRRF = mvarDset.Fields("rubESTipoProcesso6IRRF").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso6IRRF").Value) Then mrubESNroProcesso6IRRF = "" Else mrubESNroProcesso6IRRF = mvarDset.Fields("rubESNroProcesso6IRRF").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso6FGTS").Value) Then mrubESTipoProcesso6FGTS = 0 Else mrubESTipoProcesso6FGTS = mvarDset.Fields("rubESTipoProcesso6FGTS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso6FGTS").Value) Then mrubESNroProcesso6FGTS = "" Else mrubESNroProcesso6FGTS = mvarDset.Fields("rubESNroProcesso6FGTS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso6SIND").Value) Then mrubESTipoProcesso6SIND = 0 Else mrubESTipoProcesso6SIND = mvarDset.Fields("rubESTipoProcesso6SIND").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso6SIND").Value) Then mrubESNroProcesso6SIND = "" Else mrubESNroProcesso6SIND = mvarDset.Fields("rubESNroProcesso6SIND").Value

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso7INSS").Value) Then mrubESTipoProcesso7INSS = 0 Else mrubESTipoProcesso7INSS = mvarDset.Fields("rubESTipoProcesso7INSS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso7INSS").Value) Then mrubESNroProcesso7INSS = "" Else mrubESNroProcesso7INSS = mvarDset.Fields("rubESNroProcesso7INSS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso7INSS").Value) Then mrubESExtDecProcesso7INSS = 0 Else mrubESExtDecProcesso7INSS = mvarDset.Fields("rubESExtDecProcesso7INSS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso7IRRF").Value) Then mrubESTipoProcesso7IRRF = 0 Else mrubESTipoProcesso7IRRF = mvarDset.Fields("rubESTipoProcesso7IRRF").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso7IRRF").Value) Then mrubESNroProcesso7IRRF = "" Else mrubESNroProcesso7IRRF = mvarDset.Fields("rubESNroProcesso7IRRF").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso7FGTS").Value) Then mrubESTipoProcesso7FGTS = 0 Else mrubESTipoProcesso7FGTS = mvarDset.Fields("rubESTipoProcesso7FGTS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso7FGTS").Value) Then mrubESNroProcesso7FGTS = "" Else mrubESNroProcesso7FGTS = mvarDset.Fields("rubESNroProcesso7FGTS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso7SIND").Value) Then mrubESTipoProcesso7SIND = 0 Else mrubESTipoProcesso7SIND = mvarDset.Fields("rubESTipoProcesso7SIND").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso7SIND").Value) Then mrubESNroProcesso7SIND = "" Else mrubESNroProcesso7SIND = mvarDset.Fields("rubESNroProcesso7SIND").Value

        If IsDBNull(mvarDset.Fields("rubESTipoProcesso8INSS").Value) Then mrubESTipoProcesso8INSS = 0 Else mrubESTipoProcesso8INSS = mvarDset.Fields("rubESTipoProcesso8INSS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso8INSS").Value) Then mrubESNroProcesso8INSS = "" Else mrubESNroProcesso8INSS = mvarDset.Fields("rubESNroProcesso8INSS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso8INSS").Value) Then mrubESExtDecProcesso8INSS = 0 Else mrubESExtDecProcesso8INSS = mvarDset.Fields("rubESExtDecProcesso8INSS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso8IRRF").Value) Then mrubESTipoProcesso8IRRF = 0 Else mrubESTipoProcesso8IRRF = mvarDset.Fields("rubESTipoProcesso8IRRF").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso8IRRF").Value) Then mrubESNroProcesso8IRRF = "" Else mrubESNroProcesso8IRRF = mvarDset.Fields("rubESNroProcesso8IRRF").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso8FGTS").Value) Then mrubESTipoProcesso8FGTS = 0 Else mrubESTipoProcesso8FGTS = mvarDset.Fields("rubESTipoProcesso8FGTS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso8FGTS").Value) Then mrubESNroProcesso8FGTS = "" Else mrubESNroProcesso8FGTS = mvarDset.Fields("rubESNroProcesso8FGTS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso8SIND").Value) Then mrubESTipoProcesso8SIND = 0 Else mrubESTipoProcesso8SIND = mvarDset.Fields("rubESTipoProcesso8SIND").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso8SIND").Value) Then mrubESNroProcesso8SIND = "" Else mrubESNroProcesso8SIND = mvarDset.Fields("rubESNroProcesso8SIND").Value

        ' Slot 9 is the last slot read for IRRF, FGTS and SIND; only INSS continues past 9, and
        ' only when mvarExpProc is True.
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso9INSS").Value) Then mrubESTipoProcesso9INSS = 0 Else mrubESTipoProcesso9INSS = mvarDset.Fields("rubESTipoProcesso9INSS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso9INSS").Value) Then mrubESNroProcesso9INSS = "" Else mrubESNroProcesso9INSS = mvarDset.Fields("rubESNroProcesso9INSS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso9INSS").Value) Then mrubESExtDecProcesso9INSS = 0 Else mrubESExtDecProcesso9INSS = mvarDset.Fields("rubESExtDecProcesso9INSS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso9IRRF").Value) Then mrubESTipoProcesso9IRRF = 0 Else mrubESTipoProcesso9IRRF = mvarDset.Fields("rubESTipoProcesso9IRRF").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso9IRRF").Value) Then mrubESNroProcesso9IRRF = "" Else mrubESNroProcesso9IRRF = mvarDset.Fields("rubESNroProcesso9IRRF").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso9FGTS").Value) Then mrubESTipoProcesso9FGTS = 0 Else mrubESTipoProcesso9FGTS = mvarDset.Fields("rubESTipoProcesso9FGTS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso9FGTS").Value) Then mrubESNroProcesso9FGTS = "" Else mrubESNroProcesso9FGTS = mvarDset.Fields("rubESNroProcesso9FGTS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso9SIND").Value) Then mrubESTipoProcesso9SIND = 0 Else mrubESTipoProcesso9SIND = mvarDset.Fields("rubESTipoProcesso9SIND").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso9SIND").Value) Then mrubESNroProcesso9SIND = "" Else mrubESNroProcesso9SIND = mvarDset.Fields("rubESNroProcesso9SIND").Value
        ' INSS slots 10 to 15 are read only when mvarExpProc is True, so a recordset built without
        ' those columns still loads successfully when the flag is False. In that case the 18
        ' members of these slots are left untouched rather than reset, so they keep values from
        ' any earlier load.
        If mvarExpProc = True Then
            ' Slots 10 to 15 have only INSS columns, each with type, number and ExtDec. With the
            ' flag set, INSS holds up to 16 slots (unnumbered plus 1 to 15), while IRRF, FGTS and
            ' SIND stay at 10.
            If IsDBNull(mvarDset.Fields("rubESTipoProcesso10INSS").Value) Then mrubESTipoProcesso10INSS = 0 Else mrubESTipoProcesso10INSS = mvarDset.Fields("rubESTipoProcesso10INSS").Value
            If IsDBNull(mvarDset.Fields("rubESNroProcesso10INSS").Value) Then mrubESNroProcesso10INSS = "" Else mrubESNroProcesso10INSS = mvarDset.Fields("rubESNroProcesso10INSS").Value
            If IsDBNull(mvarDset.Fields("rubESExtDecProcesso10INSS").Value) Then mrubESExtDecProcesso10INSS = 0 Else mrubESExtDecProcesso10INSS = mvarDset.Fields("rubESExtDecProcesso10INSS").Value
            If IsDBNull(mvarDset.Fields("rubESTipoProcesso11INSS").Value) Then mrubESTipoProcesso11INSS = 0 Else mrubESTipoProcesso11INSS = mvarDset.Fields("rubESTipoProcesso11INSS").Value
            If IsDBNull(mvarDset.Fields("rubESNroProcesso11INSS").Value) Then mrubESNroProcesso11INSS = "" Else mrubESNroProcesso11INSS = mvarDset.Fields("rubESNroProcesso11INSS").Value
            If IsDBNull(mvarDset.Fields("rubESExtDecProcesso11INSS").Value) Then mrubESExtDecProcesso11INSS = 0 Else mrubESExtDecProcesso11INSS = mvarDset.Fields("rubESExtDecProcesso11INSS").Value
            If IsDBNull(mvarDset.Fields("rubESTipoProcesso12INSS").Value) Then mrubESTipoProcesso12INSS = 0 Else mrubESTipoProcesso12INSS = mvarDset.Fields("rubESTipoProcesso12INSS").Value
            If IsDBNull(mvarDset.Fields("rubESNroProcesso12INSS").Value) Then mrubESNroProcesso12INSS = "" Else mrubESNroProcesso12INSS = mvarDset.Fields("rubESNroProcesso12INSS").Value
            If IsDBNull(mvarDset.Fields("rubESExtDecProcesso12INSS").Value) Then mrubESExtDecProcesso12INSS = 0 Else mrubESExtDecProcesso12INSS = mvarDset.Fields("rubESExtDecProcesso12INSS").Value
            If IsDBNull(mvarDset.Fields("rubESTipoProcesso13INSS").Value) Then mrubESTipoProcesso13INSS = 0 Else mrubESTipoProcesso13INSS = mvarDset.Fields("rubESTipoProcesso13INSS").Value
            If IsDBNull(mvarDset.Fields("rubESNroProcesso13INSS").Value) Then mrubESNroProcesso13INSS = "" Else mrubESNroProcesso13INSS = mvarDset.Fields("rubESNroProcesso13INSS").Value
            If IsDBNull(mvarDset.Fields("rubESExtDecProcesso13INSS").Value) Then mrubESExtDecProcesso13INSS = 0 Else mrubESExtDecProcesso13INSS = mvarDset.Fields("rubESExtDecProcesso13INSS").Value
            If IsDBNull(mvarDset.Fields("rubESTipoProcesso14INSS").Value) Then mrubESTipoProcesso14INSS = 0 Else mrubESTipoProcesso14INSS = mvarDset.Fields("rubESTipoProcesso14INSS").Value
            If IsDBNull(mvarDset.Fields("rubESNroProcesso14INSS").Value) Then mrubESNroProcesso14INSS = "" Else mrubESNroProcesso14INSS = mvarDset.Fields("rubESNroProcesso14INSS").Value
            If IsDBNull(mvarDset.Fields("rubESExtDecProcesso14INSS").Value) Then mrubESExtDecProcesso14INSS = 0 Else mrubESExtDecProcesso14INSS = mvarDset.Fields("rubESExtDecProcesso14INSS").Value
            If IsDBNull(mvarDset.Fields("rubESTipoProcesso15INSS").Value) Then mrubESTipoProcesso15INSS = 0 Else mrubESTipoProcesso15INSS = mvarDset.Fields("rubESTipoProcesso15INSS").Value
            If IsDBNull(mvarDset.Fields("rubESNroProcesso15INSS").Value) Then mrubESNroProcesso15INSS = "" Else mrubESNroProcesso15INSS = mvarDset.Fields("rubESNroProcesso15INSS").Value
            If IsDBNull(mvarDset.Fields("rubESExtDecProcesso15INSS").Value) Then mrubESExtDecProcesso15INSS = 0 Else mrubESExtDecProcesso15INSS = mvarDset.Fields("rubESExtDecProcesso15INSS").Value
        End If
        ' The RPPS groups run from the unnumbered slot through slot 9, each with type, number and
        ' ExtDec like INSS. They are read whether or not mvarExpProc is set, so a recordset
        ' lacking these columns fails here even after all earlier fields succeeded.
        If IsDBNull(mvarDset.Fields("rubESTipoProcessoRPPS").Value) Then mrubESTipoProcessoRPPS = 0 Else mrubESTipoProcessoRPPS = mvarDset.Fields("rubESTipoProcessoRPPS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcessoRPPS").Value) Then mrubESNroProcessoRPPS = "" Else mrubESNroProcessoRPPS = mvarDset.Fields("rubESNroProcessoRPPS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcessoRPPS").Value) Then mrubESExtDecProcessoRPPS = 0 Else mrubESExtDecProcessoRPPS = mvarDset.Fields("rubESExtDecProcessoRPPS").Value
        ' Example for slot 1: a row with rubESTipoProcesso1RPPS = 1 and both rubESNroProcesso1RPPS
        ' and rubESExtDecProcesso1RPPS NULL yields the members 1, "" and 0.
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso1RPPS").Value) Then mrubESTipoProcesso1RPPS = 0 Else mrubESTipoProcesso1RPPS = mvarDset.Fields("rubESTipoProcesso1RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso1RPPS").Value) Then mrubESNroProcesso1RPPS = "" Else mrubESNroProcesso1RPPS = mvarDset.Fields("rubESNroProcesso1RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso1RPPS").Value) Then mrubESExtDecProcesso1RPPS = 0 Else mrubESExtDecProcesso1RPPS = mvarDset.Fields("rubESExtDecProcesso1RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso2RPPS").Value) Then mrubESTipoProcesso2RPPS = 0 Else mrubESTipoProcesso2RPPS = mvarDset.Fields("rubESTipoProcesso2RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso2RPPS").Value) Then mrubESNroProcesso2RPPS = "" Else mrubESNroProcesso2RPPS = mvarDset.Fields("rubESNroProcesso2RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso2RPPS").Value) Then mrubESExtDecProcesso2RPPS = 0 Else mrubESExtDecProcesso2RPPS = mvarDset.Fields("rubESExtDecProcesso2RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso3RPPS").Value) Then mrubESTipoProcesso3RPPS = 0 Else mrubESTipoProcesso3RPPS = mvarDset.Fields("rubESTipoProcesso3RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso3RPPS").Value) Then mrubESNroProcesso3RPPS = "" Else mrubESNroProcesso3RPPS = mvarDset.Fields("rubESNroProcesso3RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso3RPPS").Value) Then mrubESExtDecProcesso3RPPS = 0 Else mrubESExtDecProcesso3RPPS = mvarDset.Fields("rubESExtDecProcesso3RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso4RPPS").Value) Then mrubESTipoProcesso4RPPS = 0 Else mrubESTipoProcesso4RPPS = mvarDset.Fields("rubESTipoProcesso4RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso4RPPS").Value) Then mrubESNroProcesso4RPPS = "" Else mrubESNroProcesso4RPPS = mvarDset.Fields("rubESNroProcesso4RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso4RPPS").Value) Then mrubESExtDecProcesso4RPPS = 0 Else mrubESExtDecProcesso4RPPS = mvarDset.Fields("rubESExtDecProcesso4RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso5RPPS").Value) Then mrubESTipoProcesso5RPPS = 0 Else mrubESTipoProcesso5RPPS = mvarDset.Fields("rubESTipoProcesso5RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso5RPPS").Value) Then mrubESNroProcesso5RPPS = "" Else mrubESNroProcesso5RPPS = mvarDset.Fields("rubESNroProcesso5RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso5RPPS").Value) Then mrubESExtDecProcesso5RPPS = 0 Else mrubESExtDecProcesso5RPPS = mvarDset.Fields("rubESExtDecProcesso5RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso6RPPS").Value) Then mrubESTipoProcesso6RPPS = 0 Else mrubESTipoProcesso6RPPS = mvarDset.Fields("rubESTipoProcesso6RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso6RPPS").Value) Then mrubESNroProcesso6RPPS = "" Else mrubESNroProcesso6RPPS = mvarDset.Fields("rubESNroProcesso6RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso6RPPS").Value) Then mrubESExtDecProcesso6RPPS = 0 Else mrubESExtDecProcesso6RPPS = mvarDset.Fields("rubESExtDecProcesso6RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso7RPPS").Value) Then mrubESTipoProcesso7RPPS = 0 Else mrubESTipoProcesso7RPPS = mvarDset.Fields("rubESTipoProcesso7RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso7RPPS").Value) Then mrubESNroProcesso7RPPS = "" Else mrubESNroProcesso7RPPS = mvarDset.Fields("rubESNroProcesso7RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso7RPPS").Value) Then mrubESExtDecProcesso7RPPS = 0 Else mrubESExtDecProcesso7RPPS = mvarDset.Fields("rubESExtDecProcesso7RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso8RPPS").Value) Then mrubESTipoProcesso8RPPS = 0 Else mrubESTipoProcesso8RPPS = mvarDset.Fields("rubESTipoProcesso8RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso8RPPS").Value) Then mrubESNroProcesso8RPPS = "" Else mrubESNroProcesso8RPPS = mvarDset.Fields("rubESNroProcesso8RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso8RPPS").Value) Then mrubESExtDecProcesso8RPPS = 0 Else mrubESExtDecProcesso8RPPS = mvarDset.Fields("rubESExtDecProcesso8RPPS").Value
        ' Slot 9 closes the RPPS range and is the last field read. Reaching the statement after
        ' these lines means every column referenced above was found and converted.
        If IsDBNull(mvarDset.Fields("rubESTipoProcesso9RPPS").Value) Then mrubESTipoProcesso9RPPS = 0 Else mrubESTipoProcesso9RPPS = mvarDset.Fields("rubESTipoProcesso9RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESNroProcesso9RPPS").Value) Then mrubESNroProcesso9RPPS = "" Else mrubESNroProcesso9RPPS = mvarDset.Fields("rubESNroProcesso9RPPS").Value
        If IsDBNull(mvarDset.Fields("rubESExtDecProcesso9RPPS").Value) Then mrubESExtDecProcesso9RPPS = 0 Else mrubESExtDecProcesso9RPPS = mvarDset.Fields("rubESExtDecProcesso9RPPS").Value

        ' mvarRetorno is set to 0 only after the last assignment, so a 0 guarantees the whole
        ' sequence ran. It is not reset at entry; the error path overwrites it with 1 instead.
        mvarRetorno = 0
        ' This method writes mvarModo only on success; on the error path it keeps whatever value
        ' it had before the call.
        mvarModo = 1
        ' Exit Sub keeps control from falling into the handler, which would otherwise report an
        ' error and set mvarRetorno to 1 after a successful load.
        Exit Sub

' Reached from any runtime error in the body; at this point Err still holds the number and
' description of the error that caused the jump.
TrataErro:
        ' Passes the error number and description together with a fixed context label, so the
        ' shared handler's output identifies this load as the source. The third argument is a
        ' constant 0 here.
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Busca Dados TabESocial")
        ' Failure is signalled to the caller through the shared field rather than an exception,
        ' and the caller cannot tell from it which column failed.
        mvarRetorno = 1
        ' Leaves without resuming, so the failing assignment and all assignments after it are not
        ' retried.
        Exit Sub
        Resume
    End Sub
End Class
