' Saves one rubric record. Salva first looks up the rubric by company code and rubric number and
' checks that result against the requested mode. It then writes the RUBRICA row with a full INSERT
' or UPDATE built from the class's fields. Next it inserts or updates the matching
' RUBRICA_ESOCIAL_PROCESSOS row, which is also keyed by local company and branch and holds process
' type, number and extension data for the INSS, IRRF, FGTS, SIND and RPPS slots. The mvarExpProc
' flag adds INSS slots 10 to 15 to that second statement. Every statement is built as text and run
' on the shared connection mvarCn, and the outcome is reported through mvarRetorno rather than a
' return value.
Option Strict Off
Option Explicit On

Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports VBA
Imports VBA.Interaction

Partial Friend Class o76Rubricas

    ''' <summary>
    ''' Saves the current field values. pModo 1 means the caller expects a new rubric, and any other
    ''' value means it expects an existing one. mvarRetorno ends as 0 when both writes ran, 2 when
    ''' the existence check contradicts the mode, and 1 when a runtime error was trapped. Example:
    ''' pModo 1 with no row found leads to an insert, while pModo 2 with no row found shows message
    ''' 45, sets 2 and writes nothing.
    ''' </summary>
    Public Sub Salva(pModo As Short)

        ' Any failure from here on, including a database error from any Execute call, jumps to
        ' Salva_Error. That handler reports the text held in xSQL at that moment, so the message
        ' shows the statement being run or built.
        On Error GoTo Salva_Error
        Dim xSQL As String
        ' xID first carries the write decision, 1 for INSERT and 0 for UPDATE. Later it is
        ' overwritten by the return of CR_ExibeErros, and that value is not read afterwards.
        Dim xID As Short
        ' Holds the lookup result. The e-Social lookup replaces it, and Salva_Fechar closes
        ' whichever recordset it still points to when the method leaves.
        Dim xRs As ADODB.Recordset

        'verificar se existe a rubrica pelo próprio campo chave
        xSQL = "SELECT * FROM RUBRICA "
        ' The company code is a text key, so embedded single quotes are doubled before it goes
        ' between quotes; for example A'B is sent as 'A''B'. The same two-part key is repeated in
        ' the UPDATE WHERE clause and in the e-Social statements, so a change to the key must be
        ' made in every one of them.
        xSQL = xSQL & " WHERE rubCodEmpresa='" & VB.Replace(mrubCodEmpresa, "'", "''") & "'"
        ' The rubric number is numeric and goes into the statement unquoted, as the text CStr
        ' produces.
        xSQL = xSQL & " AND rubCodigoRubrica=" & CStr(mrubCodigoRubrica)

        ' Only EOF is read from this result, so reaching the first row is enough. EOF right away
        ' means no rubric with this company and number exists yet.
        xRs = mvarCn.Execute(xSQL, , 0)

        ' There are four cases. Absent with pModo 1 leads to INSERT. Absent with any other mode is
        ' refused with message 45. Present with pModo 1 is refused with message 15. Present with
        ' any other mode leads to UPDATE. Both refusals set mvarRetorno to 2 and skip every write.
        If xRs.EOF Then
            If pModo = 1 Then
                xID = 1
            Else
                ' Nothing has been written yet, so leaving through Salva_Fechar keeps the database
                ' unchanged. The value returned into xID is discarded.
                xID = CR77Lib.oErr.CR_ExibeErros(45, "", 16, "Salva", 1)
                mvarRetorno = 2
                GoTo Salva_Fechar
            End If
        Else
            If pModo = 1 Then
                ' A new rubric whose key already exists is stopped here, before any INSERT is
                ' sent. The user therefore sees message 15 instead of a database error, and
                ' mvarRetorno is 2 rather than 1.
                xID = CR77Lib.oErr.CR_ExibeErros(15, "", 16, "Salva", 1)
                mvarRetorno = 2
                GoTo Salva_Fechar
            Else
                ' Existing rubric in an update mode, so the write below becomes an UPDATE on the
                ' same key.
                xID = 0
            End If
        End If
SalvaRubrica_Update0:

        ' With xID 1 the code builds an INSERT that names every column. Otherwise it builds an
        ' UPDATE that rewrites all non-key columns from whatever the fields currently hold.
        If xID = 1 Then
            ' Columns and values are matched purely by position. The value lines below follow this
            ' column list entry for entry, 43 of each. Adding or moving a column therefore means
            ' editing both lists at the same position.
            xSQL = "INSERT INTO RUBRICA"
            xSQL = xSQL & "(rubCodEmpresa,rubCodigoRubrica,rubDenominacao,"
            xSQL = xSQL & "rubNomeReduzido,rubTipo,rubComposicao,rubTipoReferencia,"
            xSQL = xSQL & "rubReferMinima,rubReferMaxima,rubValorMinimo,rubValorMaximo,"
            xSQL = xSQL & "rubOrdemEmissao,rubVinculacao,rubIndImpressao,rubPrioridade,"
            xSQL = xSQL & "rubCodigoRegra,rubValorUnitario,rubGravaFicha,rubCompHorNormal,rubParticipaRateio,"
            xSQL = xSQL & "rubRateioRubrBase,rubAutoComplem,rubHabilitada,"
            xSQL = xSQL & "rubESNatRub,rubESINSS,rubESIRRF,rubESFGTS,rubESContrSind,"
            xSQL = xSQL & "rubESRepDSR,rubESRep13S,rubESRepFerias,"
            xSQL = xSQL & "rubESRepResc,rubESFator, rubESInformativa, rubESObservacao, rubESAlimFator,"
            xSQL = xSQL & "rubESVlUnit,rubESAlimVlUnit, rubESCompEvento, rubESRefDivCHDia,rubESCPRP,rubESCPRPProc,rubEStetoLantalia) VALUES ("
            ' Text columns are quoted, and any single quote inside them is doubled so the literal
            ' stays closed.
            xSQL = xSQL & "'" & VB.Replace(mrubCodEmpresa, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubCodigoRubrica) & ","
            ' The two descriptive texts pass through CR_fCheckTexto instead of the local quote
            ' doubling. Its result is placed between quotes as is, so this code relies on that
            ' output already being fit for a quoted literal.
            xSQL = xSQL & "'" & CR77Lib.oLib.CR_fCheckTexto(mrubDenominacao) & "',"
            xSQL = xSQL & "'" & CR77Lib.oLib.CR_fCheckTexto(mrubNomeReduzido) & "',"
            ' Type, composition and reference type are stored as quoted text, not as numbers.
            xSQL = xSQL & "'" & VB.Replace(mrubTipo, "'", "''") & "',"
            xSQL = xSQL & "'" & VB.Replace(mrubComposicao, "'", "''") & "',"
            xSQL = xSQL & "'" & VB.Replace(mrubTipoReferencia, "'", "''") & "',"
            ' The reference limits, value limits, unit value and ES factor are turned into text
            ' with CStr and then passed to CR_DesformatVlr before being appended unquoted. The
            ' other numeric fields go straight from CStr, which formats numbers by the current
            ' culture.
            xSQL = xSQL & CR77Lib.oLib.CR_DesformatVlr(CStr(mrubReferMinima)) & ","
            xSQL = xSQL & CR77Lib.oLib.CR_DesformatVlr(CStr(mrubReferMaxima)) & ","
            xSQL = xSQL & CR77Lib.oLib.CR_DesformatVlr(CStr(mrubValorMinimo)) & ","
            xSQL = xSQL & CR77Lib.oLib.CR_DesformatVlr(CStr(mrubValorMaximo)) & ","
            ' From here, codes and flags are appended unquoted, so the text CStr produces for each
            ' one is placed into the statement unchanged.
            xSQL = xSQL & CStr(mrubOrdemEmissao) & ","
            ' Vinculacao and the rule code are text columns mixed into the numeric run, so they
            ' keep their quotes and quote doubling.
            xSQL = xSQL & "'" & VB.Replace(mrubVinculacao, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubIndImpressao) & ","
            xSQL = xSQL & CStr(mrubPrioridade) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubCodigoRegra, "'", "''") & "',"
            xSQL = xSQL & CR77Lib.oLib.CR_DesformatVlr(CStr(mrubValorUnitario)) & ","
            xSQL = xSQL & CStr(mrubGravaFicha) & ","
            ' The rubCompHorNormal column is filled from mrubEnqRubFixa, and the UPDATE branch
            ' uses the same pairing. If this mapping changes, both places must change together.
            xSQL = xSQL & CStr(mrubEnqRubFixa) & ","
            xSQL = xSQL & CStr(mrubParticipaRateio) & ","
            xSQL = xSQL & CStr(mrubRateioRubrBase) & ","
            xSQL = xSQL & CStr(mrubAutoComplem) & ","
            xSQL = xSQL & CStr(mrubHabilitada) & ","
            ' The ES columns start here and are unquoted numeric or flag values. The only
            ' exceptions are the factor, which passes through CR_DesformatVlr, and the
            ' observation, which is quoted text.
            xSQL = xSQL & CStr(mrubESNatRub) & ","
            xSQL = xSQL & CStr(mrubESINSS) & ","
            xSQL = xSQL & CStr(mrubESIRRF) & ","
            xSQL = xSQL & CStr(mrubESFGTS) & ","
            xSQL = xSQL & CStr(mrubESContrSind) & ","
            xSQL = xSQL & CStr(mrubESRepDSR) & ","
            xSQL = xSQL & CStr(mrubESRep13S) & ","
            xSQL = xSQL & CStr(mrubESRepFerias) & ","
            xSQL = xSQL & CStr(mrubESRepResc) & ","
            xSQL = xSQL & CR77Lib.oLib.CR_DesformatVlr(CStr(mrubESFator)) & ","
            xSQL = xSQL & CStr(mrubESInformativa) & ","
            ' The observation is the one quoted text among the ES columns, escaped the same way as
            ' the other text fields.
            xSQL = xSQL & "'" & VB.Replace(mrubESObservacao, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESAlimFator) & ","
            xSQL = xSQL & CStr(mrubESVlUnit) & ","
            xSQL = xSQL & CStr(mrubESAlimVlUnit) & ","
            xSQL = xSQL & CStr(mrubESCompEvento) & ","
            xSQL = xSQL & CStr(mrubESRefDivCHDia) & ","
            xSQL = xSQL & CStr(mrubESCPRP) & ","
            xSQL = xSQL & CStr(mrubESCPRPProc) & ","
            ' The last value closes the VALUES list with a parenthesis instead of a comma, so a
            ' new trailing column must move that parenthesis.
            xSQL = xSQL & CStr(mrubEStetoLantalia) & ")"
        Else
            ' The UPDATE sets every column the INSERT lists except the two key columns. Those
            ' appear only in the WHERE clause, so this path cannot change a stored company or
            ' rubric number.
            xSQL = "UPDATE RUBRICA SET "
            xSQL = xSQL & "rubDenominacao='" & CR77Lib.oLib.CR_fCheckTexto(mrubDenominacao) & "',"
            xSQL = xSQL & "rubNomeReduzido='" & CR77Lib.oLib.CR_fCheckTexto(mrubNomeReduzido) & "',"
            xSQL = xSQL & "rubTipo='" & VB.Replace(mrubTipo, "'", "''") & "',"
            xSQL = xSQL & "rubComposicao='" & VB.Replace(mrubComposicao, "'", "''") & "',"
            xSQL = xSQL & "rubTipoReferencia='" & VB.Replace(mrubTipoReferencia, "'", "''") & "',"
            xSQL = xSQL & "rubReferMinima=" & CR77Lib.oLib.CR_DesformatVlr(CStr(mrubReferMinima)) & ","
            xSQL = xSQL & "rubReferMaxima=" & CR77Lib.oLib.CR_DesformatVlr(CStr(mrubReferMaxima)) & ","
            xSQL = xSQL & "rubValorMinimo=" & CR77Lib.oLib.CR_DesformatVlr(CStr(mrubValorMinimo)) & ","
            xSQL = xSQL & "rubValorMaximo=" & CR77Lib.oLib.CR_DesformatVlr(CStr(mrubValorMaximo)) & ","
            xSQL = xSQL & "rubOrdemEmissao=" & CStr(mrubOrdemEmissao) & ","
            xSQL = xSQL & "rubVinculacao='" & VB.Replace(mrubVinculacao, "'", "''") & "',"
            xSQL = xSQL & "rubIndImpressao=" & CStr(mrubIndImpressao) & ","
            xSQL = xSQL & "rubPrioridade=" & CStr(mrubPrioridade) & ","
            xSQL = xSQL & "rubCodigoRegra='" & VB.Replace(mrubCodigoRegra, "'", "''") & "',"
            ' The unit value goes through CStr and then CR_DesformatVlr, the same conversion the
            ' INSERT uses, so both branches store it in one form.
            xSQL = xSQL & "rubValorUnitario=" & CR77Lib.oLib.CR_DesformatVlr(CStr(mrubValorUnitario)) & ","
            xSQL = xSQL & "rubGravaFicha=" & CStr(mrubGravaFicha) & ","
            ' Same pairing as in the INSERT: rubCompHorNormal receives mrubEnqRubFixa.
            xSQL = xSQL & "rubCompHorNormal=" & CStr(mrubEnqRubFixa) & ","
            xSQL = xSQL & "rubParticipaRateio=" & CStr(mrubParticipaRateio) & ","
            xSQL = xSQL & "rubRateioRubrBase=" & CStr(mrubRateioRubrBase) & ","
            xSQL = xSQL & "rubAutoComplem=" & CStr(mrubAutoComplem) & ","
            xSQL = xSQL & "rubHabilitada=" & CStr(mrubHabilitada) & ","
            xSQL = xSQL & "rubESNatRub=" & CStr(mrubESNatRub) & ","
            xSQL = xSQL & "rubESINSS=" & CStr(mrubESINSS) & ","
            xSQL = xSQL & "rubESIRRF=" & CStr(mrubESIRRF) & ","
            xSQL = xSQL & "rubESFGTS=" & CStr(mrubESFGTS) & ","
            xSQL = xSQL & "rubESContrSind=" & CStr(mrubESContrSind) & ","
            xSQL = xSQL & "rubESRepDSR=" & CStr(mrubESRepDSR) & ","
            xSQL = xSQL & "rubESRep13S=" & CStr(mrubESRep13S) & ","
            xSQL = xSQL & "rubESRepFerias=" & CStr(mrubESRepFerias) & ","
            xSQL = xSQL & "rubESRepResc=" & CStr(mrubESRepResc) & ","
            ' The ES factor uses the CR_DesformatVlr conversion here as well, keeping INSERT and
            ' UPDATE consistent.
            xSQL = xSQL & "rubESFator=" & CR77Lib.oLib.CR_DesformatVlr(CStr(mrubESFator)) & ","
            xSQL = xSQL & "rubESInformativa=" & CStr(mrubESInformativa) & ","
            xSQL = xSQL & "rubESObservacao='" & VB.Replace(mrubESObservacao, "'", "''") & "',"
            xSQL = xSQL & "rubESAlimFator=" & CStr(mrubESAlimFator) & ","
            xSQL = xSQL & "rubESVlUnit=" & CStr(mrubESVlUnit) & ","
            xSQL = xSQL & "rubESAlimVlUnit=" & CStr(mrubESAlimVlUnit) & ","
            xSQL = xSQL & "rubESCompEvento=" & CStr(mrubESCompEvento) & ","
            xSQL = xSQL & "rubESRefDivCHDia=" & CStr(mrubESRefDivCHDia) & ","
            ' The spaces around the equals sign in these last assignments do not change the
            ' statement. The final assignment has no trailing comma because the WHERE clause
            ' follows.
            xSQL = xSQL & "rubESCPRP = " & CStr(mrubESCPRP) & ","
            xSQL = xSQL & "rubESCPRPProc = " & CStr(mrubESCPRPProc) & ","
            xSQL = xSQL & "rubEStetoLantalia = " & CStr(mrubEStetoLantalia)
            ' The WHERE clause uses the same key as the lookup, so the rows rewritten are the ones
            ' that lookup found.
            xSQL = xSQL & " WHERE rubCodEmpresa='" & VB.Replace(mrubCodEmpresa, "'", "''") & "'"
            xSQL = xSQL & " AND rubCodigoRubrica=" & CStr(mrubCodigoRubrica)
        End If
        ' The RUBRICA write runs before the e-Social statements are built. This method opens no
        ' transaction of its own, so if the later e-Social write fails, the RUBRICA change remains
        ' and mvarRetorno reports 1.
        mvarCn.Execute(xSQL)

        'e-Social
        xSQL = "SELECT * FROM RUBRICA_ESOCIAL_PROCESSOS "
        ' The process table adds two key parts, the local company code and the branch number. This
        ' lets one rubric have separate process rows per local company and branch.
        xSQL = xSQL & " WHERE rubCodEmpresa='" & VB.Replace(mrubCodEmpresa, "'", "''") & "'"
        xSQL = xSQL & " AND rubCodigoRubrica=" & CStr(mrubCodigoRubrica)
        ' The local company code is text and is escaped like the company code. The branch number
        ' is appended unquoted.
        xSQL = xSQL & " AND rubCodEmpLocal='" & VB.Replace(mrubCodEmpLocal, "'", "''") & "'"
        xSQL = xSQL & " AND rubNroFilLocal=" & CStr(mrubNroFilLocal)
        ' The first recordset is closed before xRs is reassigned, because Salva_Fechar can only
        ' close the object xRs points to at exit.
        xRs.Close()
        xRs = Nothing
        xRs = mvarCn.Execute(xSQL, , 0)
        ' Unlike the rubric row, the process row has no refusal path. Whatever pModo was, a
        ' missing row is inserted and an existing one is updated.
        If xRs.EOF Then
            xID = 1
        Else
            xID = 0
        End If
        If xID = 1 Then
            ' The column list has four key columns first. Then come a base slot and slots 1 to 9,
            ' each holding INSS type, number and extension, IRRF type and number, FGTS type and
            ' number, and SIND type and number. Optional INSS slots 10 to 15 follow, then RPPS
            ' base and slots 1 to 9 with type, number and extension. Worked count: 4 + 10×9 + 10×3
            ' = 124 columns with mvarExpProc False, and 142 when the 6×3 extra INSS columns are
            ' added.
            xSQL = "INSERT INTO RUBRICA_ESOCIAL_PROCESSOS"
            xSQL = xSQL & "(rubCodEmpresa,rubCodigoRubrica,rubCodEmpLocal,rubNroFilLocal,"
            xSQL = xSQL & "rubESTipoProcessoINSS,rubESNroProcessoINSS,rubESExtDecProcessoINSS,"
            xSQL = xSQL & "rubESTipoProcessoIRRF,rubESNroProcessoIRRF,"
            xSQL = xSQL & "rubESTipoProcessoFGTS,rubESNroProcessoFGTS,"
            xSQL = xSQL & "rubESTipoProcessoSIND,"
            xSQL = xSQL & "rubESNroProcessoSIND,"
            xSQL = xSQL & "rubESTipoProcesso1INSS,"
            xSQL = xSQL & "rubESNroProcesso1INSS,"
            xSQL = xSQL & "rubESExtDecProcesso1INSS,"
            xSQL = xSQL & "rubESTipoProcesso1IRRF,"
            xSQL = xSQL & "rubESNroProcesso1IRRF,"
            xSQL = xSQL & "rubESTipoProcesso1FGTS,"
            xSQL = xSQL & "rubESNroProcesso1FGTS,"
            xSQL = xSQL & "rubESTipoProcesso1SIND,"
            xSQL = xSQL & "rubESNroProcesso1SIND,"
            xSQL = xSQL & "rubESTipoProcesso2INSS,"
            xSQL = xSQL & "rubESNroProcesso2INSS,"
            xSQL = xSQL & "rubESExtDecProcesso2INSS,"
            xSQL = xSQL & "rubESTipoProcesso2IRRF,"
            xSQL = xSQL & "rubESNroProcesso2IRRF,"
            xSQL = xSQL & "rubESTipoProcesso2FGTS,"
            xSQL = xSQL & "rubESNroProcesso2FGTS,"
            xSQL = xSQL & "rubESTipoProcesso2SIND,"
            xSQL = xSQL & "rubESNroProcesso2SIND,"
            xSQL = xSQL & "rubESTipoProcesso3INSS,"
            xSQL = xSQL & "rubESNroProcesso3INSS,"
            xSQL = xSQL & "rubESExtDecProcesso3INSS,"
            xSQL = xSQL & "rubESTipoProcesso3IRRF,"
            xSQL = xSQL & "rubESNroProcesso3IRRF,"
            xSQL = xSQL & "rubESTipoProcesso3FGTS,"
            xSQL = xSQL & "rubESNroProcesso3FGTS,"
            xSQL = xSQL & "rubESTipoProcesso3SIND,"
            xSQL = xSQL & "rubESNroProcesso3SIND,"
            xSQL = xSQL & "rubESTipoProcesso4INSS,"
            xSQL = xSQL & "rubESNroProcesso4INSS,"
            xSQL = xSQL & "rubESExtDecProcesso4INSS,"
            xSQL = xSQL & "rubESTipoProcesso4IRRF,"
            xSQL = xSQL & "rubESNroProcesso4IRRF,"
            xSQL = xSQL & "rubESTipoProcesso4FGTS,"
            xSQL = xSQL & "rubESNroProcesso4FGTS,"
            xSQL = xSQL & "rubESTipoProcesso4SIND,"
            xSQL = xSQL & "rubESNroProcesso4SIND,"
            xSQL = xSQL & "rubESTipoProcesso5INSS,"
            xSQL = xSQL & "rubESNroProcesso5INSS,"
            xSQL = xSQL & "rubESExtDecProcesso5INSS,"
            xSQL = xSQL & "rubESTipoProcesso5IRRF,"
            xSQL = xSQL & "rubESNroProcesso5IRRF,"
            xSQL = xSQL & "rubESTipoProcesso5FGTS,"
            xSQL = xSQL & "rubESNroProcesso5FGTS,"
            xSQL = xSQL & "rubESTipoProcesso5SIND,"
            xSQL = xSQL & "rubESNroProcesso5SIND,"
            xSQL = xSQL & "rubESTipoProcesso6INSS,"
            xSQL = xSQL & "rubESNroProcesso6INSS,"
            xSQL = xSQL & "rubESExtDecProcesso6INSS,"
            xSQL = xSQL & "rubESTipoProcesso6IRRF,"
            xSQL = xSQL & "rubESNroProcesso6IRRF,"
            xSQL = xSQL & "rubESTipoProcesso6FGTS,"
            xSQL = xSQL & "rubESNroProcesso6FGTS,"
            xSQL = xSQL & "rubESTipoProcesso6SIND,"
            xSQL = xSQL & "rubESNroProcesso6SIND,"
            xSQL = xSQL & "rubESTipoProcesso7INSS,"
            xSQL = xSQL & "rubESNroProcesso7INSS,"
            xSQL = xSQL & "rubESExtDecProcesso7INSS,"
            xSQL = xSQL & "rubESTipoProcesso7IRRF,"
            xSQL = xSQL & "rubESNroProcesso7IRRF,"
            xSQL = xSQL & "rubESTipoProcesso7FGTS,"
            xSQL = xSQL & "rubESNroProcesso7FGTS,"
            xSQL = xSQL & "rubESTipoProcesso7SIND,"
            xSQL = xSQL & "rubESNroProcesso7SIND,"
            xSQL = xSQL & "rubESTipoProcesso8INSS,"
            xSQL = xSQL & "rubESNroProcesso8INSS,"
            xSQL = xSQL & "rubESExtDecProcesso8INSS,"
            xSQL = xSQL & "rubESTipoProcesso8IRRF,"
            xSQL = xSQL & "rubESNroProcesso8IRRF,"
            xSQL = xSQL & "rubESTipoProcesso8FGTS,"
            xSQL = xSQL & "rubESNroProcesso8FGTS,"
            xSQL = xSQL & "rubESTipoProcesso8SIND,"
            xSQL = xSQL & "rubESNroProcesso8SIND,"
            xSQL = xSQL & "rubESTipoProcesso9INSS,"
            xSQL = xSQL & "rubESNroProcesso9INSS,"
            xSQL = xSQL & "rubESExtDecProcesso9INSS,"
            xSQL = xSQL & "rubESTipoProcesso9IRRF,"
            xSQL = xSQL & "rubESNroProcesso9IRRF,"
            xSQL = xSQL & "rubESTipoProcesso9FGTS,"
            xSQL = xSQL & "rubESNroProcesso9FGTS,"
            xSQL = xSQL & "rubESTipoProcesso9SIND,"
            ' mvarExpProc decides whether INSS slots 10 to 15 appear in the statement. Both arms
            ' emit the slot 9 SIND number column first, and only the True arm appends the 18 extra
            ' columns. The same test is repeated in the value list and in the UPDATE, and the
            ' three must stay in step.
            If mvarExpProc = False Then
                xSQL = xSQL & "rubESNroProcesso9SIND,"
            Else
                xSQL = xSQL & "rubESNroProcesso9SIND,"
                ' The extended slots hold only INSS data, three columns each, with no IRRF, FGTS
                ' or SIND columns. When mvarExpProc is False these columns are left out. An insert
                ' then gets whatever the table supplies for omitted columns, and an update leaves
                ' their stored values as they were.
                xSQL = xSQL & "rubESTipoProcesso10INSS,"
                xSQL = xSQL & "rubESNroProcesso10INSS,"
                xSQL = xSQL & "rubESExtDecProcesso10INSS,"
                xSQL = xSQL & "rubESTipoProcesso11INSS,"
                xSQL = xSQL & "rubESNroProcesso11INSS,"
                xSQL = xSQL & "rubESExtDecProcesso11INSS,"
                xSQL = xSQL & "rubESTipoProcesso12INSS,"
                xSQL = xSQL & "rubESNroProcesso12INSS,"
                xSQL = xSQL & "rubESExtDecProcesso12INSS,"
                xSQL = xSQL & "rubESTipoProcesso13INSS,"
                xSQL = xSQL & "rubESNroProcesso13INSS,"
                xSQL = xSQL & "rubESExtDecProcesso13INSS,"
                xSQL = xSQL & "rubESTipoProcesso14INSS,"
                xSQL = xSQL & "rubESNroProcesso14INSS,"
                xSQL = xSQL & "rubESExtDecProcesso14INSS,"
                xSQL = xSQL & "rubESTipoProcesso15INSS,"
                xSQL = xSQL & "rubESNroProcesso15INSS,"
                xSQL = xSQL & "rubESExtDecProcesso15INSS,"
            End If
            ' RPPS data follows in ten slots, base and 1 to 9, each with type, number and
            ' extension. It comes after whichever INSS layout was chosen above.
            xSQL = xSQL & "rubESTipoProcessoRPPS,"
            xSQL = xSQL & "rubESNroProcessoRPPS,"
            xSQL = xSQL & "rubESExtDecProcessoRPPS,"
            xSQL = xSQL & "rubESTipoProcesso1RPPS,"
            xSQL = xSQL & "rubESNroProcesso1RPPS,"
            xSQL = xSQL & "rubESExtDecProcesso1RPPS,"
            xSQL = xSQL & "rubESTipoProcesso2RPPS,"
            xSQL = xSQL & "rubESNroProcesso2RPPS,"
            xSQL = xSQL & "rubESExtDecProcesso2RPPS,"
            xSQL = xSQL & "rubESTipoProcesso3RPPS,"
            xSQL = xSQL & "rubESNroProcesso3RPPS,"
            xSQL = xSQL & "rubESExtDecProcesso3RPPS,"
            xSQL = xSQL & "rubESTipoProcesso4RPPS,"
            xSQL = xSQL & "rubESNroProcesso4RPPS,"
            xSQL = xSQL & "rubESExtDecProcesso4RPPS,"
            xSQL = xSQL & "rubESTipoProcesso5RPPS,"
            xSQL = xSQL & "rubESNroProcesso5RPPS,"
            xSQL = xSQL & "rubESExtDecProcesso5RPPS,"
            xSQL = xSQL & "rubESTipoProcesso6RPPS,"
            xSQL = xSQL & "rubESNroProcesso6RPPS,"
            xSQL = xSQL & "rubESExtDecProcesso6RPPS,"
            xSQL = xSQL & "rubESTipoProcesso7RPPS,"
            xSQL = xSQL & "rubESNroProcesso7RPPS,"
            xSQL = xSQL & "rubESExtDecProcesso7RPPS,"
            xSQL = xSQL & "rubESTipoProcesso8RPPS,"
            xSQL = xSQL & "rubESNroProcesso8RPPS,"
            xSQL = xSQL & "rubESExtDecProcesso8RPPS,"
            xSQL = xSQL & "rubESTipoProcesso9RPPS,"
            xSQL = xSQL & "rubESNroProcesso9RPPS,"
            xSQL = xSQL & "rubESExtDecProcesso9RPPS)"
            ' The value list follows the column list position for position, including the same
            ' mvarExpProc branch further down.
            xSQL = xSQL & "VALUES ("
            ' Key values come in the order of the four key columns: quoted company, numeric
            ' rubric, quoted local company, numeric branch.
            xSQL = xSQL & "'" & VB.Replace(mrubCodEmpresa, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubCodigoRubrica) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubCodEmpLocal, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubNroFilLocal) & ","
            ' Within each slot, the type and extension values go in unquoted through CStr. The
            ' process number is text, so it is quoted with single quotes doubled.
            xSQL = xSQL & CStr(mrubESTipoProcessoINSS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcessoINSS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcessoINSS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcessoIRRF) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcessoIRRF, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcessoFGTS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcessoFGTS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcessoSIND) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcessoSIND, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso1INSS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso1INSS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcesso1INSS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcesso1IRRF) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso1IRRF, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso1FGTS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso1FGTS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso1SIND) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso1SIND, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso2INSS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso2INSS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcesso2INSS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcesso2IRRF) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso2IRRF, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso2FGTS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso2FGTS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso2SIND) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso2SIND, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso3INSS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso3INSS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcesso3INSS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcesso3IRRF) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso3IRRF, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso3FGTS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso3FGTS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso3SIND) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso3SIND, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso4INSS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso4INSS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcesso4INSS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcesso4IRRF) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso4IRRF, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso4FGTS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso4FGTS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso4SIND) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso4SIND, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso5INSS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso5INSS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcesso5INSS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcesso5IRRF) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso5IRRF, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso5FGTS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso5FGTS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso5SIND) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso5SIND, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso6INSS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso6INSS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcesso6INSS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcesso6IRRF) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso6IRRF, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso6FGTS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso6FGTS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso6SIND) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso6SIND, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso7INSS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso7INSS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcesso7INSS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcesso7IRRF) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso7IRRF, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso7FGTS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso7FGTS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso7SIND) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso7SIND, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso8INSS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso8INSS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcesso8INSS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcesso8IRRF) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso8IRRF, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso8FGTS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso8FGTS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso8SIND) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso8SIND, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso9INSS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso9INSS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcesso9INSS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcesso9IRRF) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso9IRRF, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso9FGTS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso9FGTS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESTipoProcesso9SIND) & ","
            ' This mirrors the column branch above. The True arm adds the type, number and
            ' extension values for INSS slots 10 to 15 in the same order as their columns.
            If mvarExpProc = False Then
                xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso9SIND, "'", "''") & "',"
            Else
                xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso9SIND, "'", "''") & "',"
                xSQL = xSQL & CStr(mrubESTipoProcesso10INSS) & ","
                xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso10INSS, "'", "''") & "',"
                xSQL = xSQL & CStr(mrubESExtDecProcesso10INSS) & ","
                xSQL = xSQL & CStr(mrubESTipoProcesso11INSS) & ","
                xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso11INSS, "'", "''") & "',"
                xSQL = xSQL & CStr(mrubESExtDecProcesso11INSS) & ","
                xSQL = xSQL & CStr(mrubESTipoProcesso12INSS) & ","
                xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso12INSS, "'", "''") & "',"
                xSQL = xSQL & CStr(mrubESExtDecProcesso12INSS) & ","
                xSQL = xSQL & CStr(mrubESTipoProcesso13INSS) & ","
                xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso13INSS, "'", "''") & "',"
                xSQL = xSQL & CStr(mrubESExtDecProcesso13INSS) & ","
                xSQL = xSQL & CStr(mrubESTipoProcesso14INSS) & ","
                xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso14INSS, "'", "''") & "',"
                xSQL = xSQL & CStr(mrubESExtDecProcesso14INSS) & ","
                xSQL = xSQL & CStr(mrubESTipoProcesso15INSS) & ","
                xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso15INSS, "'", "''") & "',"
                xSQL = xSQL & CStr(mrubESExtDecProcesso15INSS) & ","
            End If
            ' The RPPS values follow, in the type, number, extension order of their columns.
            xSQL = xSQL & CStr(mrubESTipoProcessoRPPS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcessoRPPS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcessoRPPS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcesso1RPPS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso1RPPS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcesso1RPPS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcesso2RPPS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso2RPPS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcesso2RPPS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcesso3RPPS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso3RPPS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcesso3RPPS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcesso4RPPS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso4RPPS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcesso4RPPS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcesso5RPPS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso5RPPS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcesso5RPPS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcesso6RPPS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso6RPPS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcesso6RPPS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcesso7RPPS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso7RPPS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcesso7RPPS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcesso8RPPS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso8RPPS, "'", "''") & "',"
            xSQL = xSQL & CStr(mrubESExtDecProcesso8RPPS) & ","
            xSQL = xSQL & CStr(mrubESTipoProcesso9RPPS) & ","
            xSQL = xSQL & "'" & VB.Replace(mrubESNroProcesso9RPPS, "'", "''") & "',"
            ' The last RPPS extension closes the VALUES list.
            xSQL = xSQL & CStr(mrubESExtDecProcesso9RPPS) & ")"
        Else
            ' The UPDATE rewrites every non-key process column from the current fields, including
            ' the RPPS slots, and leaves the four key columns to the WHERE clause.
            xSQL = "UPDATE RUBRICA_ESOCIAL_PROCESSOS SET "
            xSQL = xSQL & "rubESTipoProcessoINSS=" & CStr(mrubESTipoProcessoINSS) & ","
            xSQL = xSQL & "rubESNroProcessoINSS='" & VB.Replace(mrubESNroProcessoINSS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcessoINSS=" & CStr(mrubESExtDecProcessoINSS) & ","
            xSQL = xSQL & "rubESTipoProcessoIRRF=" & CStr(mrubESTipoProcessoIRRF) & ","
            xSQL = xSQL & "rubESNroProcessoIRRF='" & VB.Replace(mrubESNroProcessoIRRF, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcessoFGTS=" & CStr(mrubESTipoProcessoFGTS) & ","
            xSQL = xSQL & "rubESNroProcessoFGTS='" & VB.Replace(mrubESNroProcessoFGTS, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcessoSIND=" & CStr(mrubESTipoProcessoSIND) & ","
            xSQL = xSQL & "rubESNroProcessoSIND='" & VB.Replace(mrubESNroProcessoSIND, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso1INSS=" & CStr(mrubESTipoProcesso1INSS) & ","
            xSQL = xSQL & "rubESNroProcesso1INSS='" & VB.Replace(mrubESNroProcesso1INSS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcesso1INSS=" & CStr(mrubESExtDecProcesso1INSS) & ","
            xSQL = xSQL & "rubESTipoProcesso1IRRF=" & CStr(mrubESTipoProcesso1IRRF) & ","
            xSQL = xSQL & "rubESNroProcesso1IRRF='" & VB.Replace(mrubESNroProcesso1IRRF, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso1FGTS=" & CStr(mrubESTipoProcesso1FGTS) & ","
            xSQL = xSQL & "rubESNroProcesso1FGTS='" & VB.Replace(mrubESNroProcesso1FGTS, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso1SIND=" & CStr(mrubESTipoProcesso1SIND) & ","
            xSQL = xSQL & "rubESNroProcesso1SIND='" & VB.Replace(mrubESNroProcesso1SIND, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso2INSS=" & CStr(mrubESTipoProcesso2INSS) & ","
            xSQL = xSQL & "rubESNroProcesso2INSS='" & VB.Replace(mrubESNroProcesso2INSS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcesso2INSS=" & CStr(mrubESExtDecProcesso2INSS) & ","
            xSQL = xSQL & "rubESTipoProcesso2IRRF=" & CStr(mrubESTipoProcesso2IRRF) & ","
            xSQL = xSQL & "rubESNroProcesso2IRRF='" & VB.Replace(mrubESNroProcesso2IRRF, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso2FGTS=" & CStr(mrubESTipoProcesso2FGTS) & ","
            xSQL = xSQL & "rubESNroProcesso2FGTS='" & VB.Replace(mrubESNroProcesso2FGTS, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso2SIND=" & CStr(mrubESTipoProcesso2SIND) & ","
            xSQL = xSQL & "rubESNroProcesso2SIND='" & VB.Replace(mrubESNroProcesso2SIND, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso3INSS=" & CStr(mrubESTipoProcesso3INSS) & ","
            xSQL = xSQL & "rubESNroProcesso3INSS='" & VB.Replace(mrubESNroProcesso3INSS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcesso3INSS=" & CStr(mrubESExtDecProcesso3INSS) & ","
            xSQL = xSQL & "rubESTipoProcesso3IRRF=" & CStr(mrubESTipoProcesso3IRRF) & ","
            xSQL = xSQL & "rubESNroProcesso3IRRF='" & VB.Replace(mrubESNroProcesso3IRRF, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso3FGTS=" & CStr(mrubESTipoProcesso3FGTS) & ","
            xSQL = xSQL & "rubESNroProcesso3FGTS='" & VB.Replace(mrubESNroProcesso3FGTS, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso3SIND=" & CStr(mrubESTipoProcesso3SIND) & ","
            xSQL = xSQL & "rubESNroProcesso3SIND='" & VB.Replace(mrubESNroProcesso3SIND, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso4INSS=" & CStr(mrubESTipoProcesso4INSS) & ","
            xSQL = xSQL & "rubESNroProcesso4INSS='" & VB.Replace(mrubESNroProcesso4INSS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcesso4INSS=" & CStr(mrubESExtDecProcesso4INSS) & ","
            xSQL = xSQL & "rubESTipoProcesso4IRRF=" & CStr(mrubESTipoProcesso4IRRF) & ","
            xSQL = xSQL & "rubESNroProcesso4IRRF='" & VB.Replace(mrubESNroProcesso4IRRF, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso4FGTS=" & CStr(mrubESTipoProcesso4FGTS) & ","
            xSQL = xSQL & "rubESNroProcesso4FGTS='" & VB.Replace(mrubESNroProcesso4FGTS, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso4SIND=" & CStr(mrubESTipoProcesso4SIND) & ","
            xSQL = xSQL & "rubESNroProcesso4SIND='" & VB.Replace(mrubESNroProcesso4SIND, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso5INSS=" & CStr(mrubESTipoProcesso5INSS) & ","
            xSQL = xSQL & "rubESNroProcesso5INSS='" & VB.Replace(mrubESNroProcesso5INSS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcesso5INSS=" & CStr(mrubESExtDecProcesso5INSS) & ","
            xSQL = xSQL & "rubESTipoProcesso5IRRF=" & CStr(mrubESTipoProcesso5IRRF) & ","
            xSQL = xSQL & "rubESNroProcesso5IRRF='" & VB.Replace(mrubESNroProcesso5IRRF, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso5FGTS=" & CStr(mrubESTipoProcesso5FGTS) & ","
            xSQL = xSQL & "rubESNroProcesso5FGTS='" & VB.Replace(mrubESNroProcesso5FGTS, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso5SIND=" & CStr(mrubESTipoProcesso5SIND) & ","
            xSQL = xSQL & "rubESNroProcesso5SIND='" & VB.Replace(mrubESNroProcesso5SIND, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso6INSS=" & CStr(mrubESTipoProcesso6INSS) & ","
            xSQL = xSQL & "rubESNroProcesso6INSS='" & VB.Replace(mrubESNroProcesso6INSS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcesso6INSS=" & CStr(mrubESExtDecProcesso6INSS) & ","
            xSQL = xSQL & "rubESTipoProcesso6IRRF=" & CStr(mrubESTipoProcesso6IRRF) & ","
            xSQL = xSQL & "rubESNroProcesso6IRRF='" & VB.Replace(mrubESNroProcesso6IRRF, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso6FGTS=" & CStr(mrubESTipoProcesso6FGTS) & ","
            xSQL = xSQL & "rubESNroProcesso6FGTS='" & VB.Replace(mrubESNroProcesso6FGTS, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso6SIND=" & CStr(mrubESTipoProcesso6SIND) & ","
            xSQL = xSQL & "rubESNroProcesso6SIND='" & VB.Replace(mrubESNroProcesso6SIND, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso7INSS=" & CStr(mrubESTipoProcesso7INSS) & ","
            xSQL = xSQL & "rubESNroProcesso7INSS='" & VB.Replace(mrubESNroProcesso7INSS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcesso7INSS=" & CStr(mrubESExtDecProcesso7INSS) & ","
            xSQL = xSQL & "rubESTipoProcesso7IRRF=" & CStr(mrubESTipoProcesso7IRRF) & ","
            xSQL = xSQL & "rubESNroProcesso7IRRF='" & VB.Replace(mrubESNroProcesso7IRRF, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso7FGTS=" & CStr(mrubESTipoProcesso7FGTS) & ","
            xSQL = xSQL & "rubESNroProcesso7FGTS='" & VB.Replace(mrubESNroProcesso7FGTS, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso7SIND=" & CStr(mrubESTipoProcesso7SIND) & ","
            xSQL = xSQL & "rubESNroProcesso7SIND='" & VB.Replace(mrubESNroProcesso7SIND, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso8INSS=" & CStr(mrubESTipoProcesso8INSS) & ","
            xSQL = xSQL & "rubESNroProcesso8INSS='" & VB.Replace(mrubESNroProcesso8INSS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcesso8INSS=" & CStr(mrubESExtDecProcesso8INSS) & ","
            xSQL = xSQL & "rubESTipoProcesso8IRRF=" & CStr(mrubESTipoProcesso8IRRF) & ","
            xSQL = xSQL & "rubESNroProcesso8IRRF='" & VB.Replace(mrubESNroProcesso8IRRF, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso8FGTS=" & CStr(mrubESTipoProcesso8FGTS) & ","
            xSQL = xSQL & "rubESNroProcesso8FGTS='" & VB.Replace(mrubESNroProcesso8FGTS, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso8SIND=" & CStr(mrubESTipoProcesso8SIND) & ","
            xSQL = xSQL & "rubESNroProcesso8SIND='" & VB.Replace(mrubESNroProcesso8SIND, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso9INSS=" & CStr(mrubESTipoProcesso9INSS) & ","
            xSQL = xSQL & "rubESNroProcesso9INSS='" & VB.Replace(mrubESNroProcesso9INSS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcesso9INSS=" & CStr(mrubESExtDecProcesso9INSS) & ","
            xSQL = xSQL & "rubESTipoProcesso9IRRF=" & CStr(mrubESTipoProcesso9IRRF) & ","
            xSQL = xSQL & "rubESNroProcesso9IRRF='" & VB.Replace(mrubESNroProcesso9IRRF, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso9FGTS=" & CStr(mrubESTipoProcesso9FGTS) & ","
            xSQL = xSQL & "rubESNroProcesso9FGTS='" & VB.Replace(mrubESNroProcesso9FGTS, "'", "''") & "',"
            xSQL = xSQL & "rubESTipoProcesso9SIND=" & CStr(mrubESTipoProcesso9SIND) & ","
            ' This is the same mvarExpProc split as in the INSERT. With the flag False, the stored
            ' values of INSS slots 10 to 15 are kept rather than cleared.
            If mvarExpProc = False Then
                xSQL = xSQL & "rubESNroProcesso9SIND='" & VB.Replace(mrubESNroProcesso9SIND, "'", "''") & "',"
            Else
                xSQL = xSQL & "rubESNroProcesso9SIND='" & VB.Replace(mrubESNroProcesso9SIND, "'", "''") & "',"
                xSQL = xSQL & "rubESTipoProcesso10INSS=" & CStr(mrubESTipoProcesso10INSS) & ","
                xSQL = xSQL & "rubESNroProcesso10INSS='" & VB.Replace(mrubESNroProcesso10INSS, "'", "''") & "',"
                xSQL = xSQL & "rubESExtDecProcesso10INSS=" & CStr(mrubESExtDecProcesso10INSS) & ","
                xSQL = xSQL & "rubESTipoProcesso11INSS=" & CStr(mrubESTipoProcesso11INSS) & ","
                xSQL = xSQL & "rubESNroProcesso11INSS='" & VB.Replace(mrubESNroProcesso11INSS, "'", "''") & "',"
                xSQL = xSQL & "rubESExtDecProcesso11INSS=" & CStr(mrubESExtDecProcesso11INSS) & ","
                xSQL = xSQL & "rubESTipoProcesso12INSS=" & CStr(mrubESTipoProcesso12INSS) & ","
                xSQL = xSQL & "rubESNroProcesso12INSS='" & VB.Replace(mrubESNroProcesso12INSS, "'", "''") & "',"
                xSQL = xSQL & "rubESExtDecProcesso12INSS=" & CStr(mrubESExtDecProcesso12INSS) & ","
                xSQL = xSQL & "rubESTipoProcesso13INSS=" & CStr(mrubESTipoProcesso13INSS) & ","
                xSQL = xSQL & "rubESNroProcesso13INSS='" & VB.Replace(mrubESNroProcesso13INSS, "'", "''") & "',"
                xSQL = xSQL & "rubESExtDecProcesso13INSS=" & CStr(mrubESExtDecProcesso13INSS) & ","
                xSQL = xSQL & "rubESTipoProcesso14INSS=" & CStr(mrubESTipoProcesso14INSS) & ","
                xSQL = xSQL & "rubESNroProcesso14INSS='" & VB.Replace(mrubESNroProcesso14INSS, "'", "''") & "',"
                xSQL = xSQL & "rubESExtDecProcesso14INSS=" & CStr(mrubESExtDecProcesso14INSS) & ","
                xSQL = xSQL & "rubESTipoProcesso15INSS=" & CStr(mrubESTipoProcesso15INSS) & ","
                xSQL = xSQL & "rubESNroProcesso15INSS='" & VB.Replace(mrubESNroProcesso15INSS, "'", "''") & "',"
                xSQL = xSQL & "rubESExtDecProcesso15INSS=" & CStr(mrubESExtDecProcesso15INSS) & ","
            End If
            ' The RPPS assignments are written whichever INSS layout was chosen, so RPPS data is
            ' refreshed on every update.
            xSQL = xSQL & "rubESTipoProcessoRPPS = " & CStr(mrubESTipoProcessoRPPS) & ","
            xSQL = xSQL & "rubESNroProcessoRPPS ='" & VB.Replace(mrubESNroProcessoRPPS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcessoRPPS = " & CStr(mrubESExtDecProcessoRPPS) & ","
            xSQL = xSQL & "rubESTipoProcesso1RPPS = " & CStr(mrubESTipoProcesso1RPPS) & ","
            xSQL = xSQL & "rubESNroProcesso1RPPS ='" & VB.Replace(mrubESNroProcesso1RPPS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcesso1RPPS = " & CStr(mrubESExtDecProcesso1RPPS) & ","
            xSQL = xSQL & "rubESTipoProcesso2RPPS = " & CStr(mrubESTipoProcesso2RPPS) & ","
            xSQL = xSQL & "rubESNroProcesso2RPPS ='" & VB.Replace(mrubESNroProcesso2RPPS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcesso2RPPS = " & CStr(mrubESExtDecProcesso2RPPS) & ","
            xSQL = xSQL & "rubESTipoProcesso3RPPS = " & CStr(mrubESTipoProcesso3RPPS) & ","
            xSQL = xSQL & "rubESNroProcesso3RPPS ='" & VB.Replace(mrubESNroProcesso3RPPS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcesso3RPPS = " & CStr(mrubESExtDecProcesso3RPPS) & ","
            xSQL = xSQL & "rubESTipoProcesso4RPPS = " & CStr(mrubESTipoProcesso4RPPS) & ","
            xSQL = xSQL & "rubESNroProcesso4RPPS ='" & VB.Replace(mrubESNroProcesso4RPPS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcesso4RPPS = " & CStr(mrubESExtDecProcesso4RPPS) & ","
            xSQL = xSQL & "rubESTipoProcesso5RPPS = " & CStr(mrubESTipoProcesso5RPPS) & ","
            xSQL = xSQL & "rubESNroProcesso5RPPS ='" & VB.Replace(mrubESNroProcesso5RPPS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcesso5RPPS = " & CStr(mrubESExtDecProcesso5RPPS) & ","
            xSQL = xSQL & "rubESTipoProcesso6RPPS = " & CStr(mrubESTipoProcesso6RPPS) & ","
            xSQL = xSQL & "rubESNroProcesso6RPPS ='" & VB.Replace(mrubESNroProcesso6RPPS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcesso6RPPS = " & CStr(mrubESExtDecProcesso6RPPS) & ","
            xSQL = xSQL & "rubESTipoProcesso7RPPS = " & CStr(mrubESTipoProcesso7RPPS) & ","
            xSQL = xSQL & "rubESNroProcesso7RPPS ='" & VB.Replace(mrubESNroProcesso7RPPS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcesso7RPPS = " & CStr(mrubESExtDecProcesso7RPPS) & ","
            xSQL = xSQL & "rubESTipoProcesso8RPPS = " & CStr(mrubESTipoProcesso8RPPS) & ","
            xSQL = xSQL & "rubESNroProcesso8RPPS ='" & VB.Replace(mrubESNroProcesso8RPPS, "'", "''") & "',"
            xSQL = xSQL & "rubESExtDecProcesso8RPPS = " & CStr(mrubESExtDecProcesso8RPPS) & ","
            xSQL = xSQL & "rubESTipoProcesso9RPPS = " & CStr(mrubESTipoProcesso9RPPS) & ","
            xSQL = xSQL & "rubESNroProcesso9RPPS ='" & VB.Replace(mrubESNroProcesso9RPPS, "'", "''") & "',"
            ' The last assignment has no trailing comma because the WHERE clause follows directly.
            xSQL = xSQL & "rubESExtDecProcesso9RPPS = " & CStr(mrubESExtDecProcesso9RPPS)
            ' All four key parts must match, the same ones the process lookup used. Only the
            ' process row for this rubric, local company and branch is changed.
            xSQL = xSQL & " WHERE rubCodEmpresa='" & VB.Replace(mrubCodEmpresa, "'", "''") & "'"
            xSQL = xSQL & " AND rubCodigoRubrica=" & CStr(mrubCodigoRubrica)
            xSQL = xSQL & " AND rubCodEmpLocal='" & VB.Replace(mrubCodEmpLocal, "'", "''") & "'"
            xSQL = xSQL & " AND rubNroFilLocal=" & CStr(mrubNroFilLocal)
        End If
        ' Runs whichever process statement was built. An error trapped here comes after the
        ' RUBRICA write has already been applied.
        mvarCn.Execute(xSQL)

        ' Reached only after both writes succeed. Refusals jump past this to Salva_Fechar with
        ' mvarRetorno 2, and trapped errors resume there with mvarRetorno 1.
        mvarRetorno = 0
        ' mvarModo is set to 1 only on success, so after a refused or failed save it keeps its
        ' previous value.
        mvarModo = 1

' Common exit for the success, refusal and error paths. It closes the recordset still held in xRs.
Salva_Fechar:
        ' xRs can be Nothing here if the first lookup itself failed, or if an error came after the
        ' first recordset was released and before the second was assigned.
        If xRs IsNot Nothing Then
            xRs.Close()
        End If
        xRs = Nothing

        Exit Sub

' The message passed to CR_ExibeErros appends the current xSQL. That text is the failing statement
' when the error came from an Execute, or a partly built one when it came from an earlier step.
Salva_Error:
        xID = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description & " Sql.: " & xSQL, 16, "Salva", 0)
        ' mvarRetorno 1 marks a runtime failure, so callers can tell it apart from a validation
        ' refusal, which is 2.
        mvarRetorno = 1
        ' Resume clears the error state and continues at the cleanup block. The recordset is still
        ' closed, and the method returns normally instead of raising the error to its caller.
        Resume Salva_Fechar
        Resume

    End Sub

End Class
