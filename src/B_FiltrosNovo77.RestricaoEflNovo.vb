' Fills SIS_RESTRICAO_EFL_USR, for the current company and station, with the company, branch and
' department combinations the logged-in user may use. It first calls sLimpa_Restricao_EFL77, then
' inserts every combination reachable from FILIAL through EMPRESA_DESCRITOR to LOTACAO, so with no
' restriction the user sees everything. When restriction applies, three passes over the user's
' profile tables delete what the profiles do not grant: departments within a branch, then branches
' within a company, then whole companies. Every INSERT and DELETE is limited to the local company
' code and station number, so rows of other stations are left alone.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VBLibrary.VB6Methods

Partial Module B_FiltrosNovo77
	
	
	''' <summary>
	''' Pruning runs only when pUsaRestricao is True, HSIS.UsrNivel is above zero and
	''' CR_TipoRestricao is 0 to 3; in any other case the full inserted set stays. pFrm is not read
	''' by this code. Errors jump to L2, which reports them and either resumes at the next statement
	''' or leaves through L0.
	''' </summary>
	Public Sub sMonta_Restricao_EFL_Novo77(ByRef pFrm As Object, ByRef pUsaRestricao As Boolean)
		
		' Holds each SQL statement in turn. The department and branch passes overwrite it with a
		' DELETE inside their loops, so each following SELECT is rebuilt in full rather than
		' appended to.
		Dim ssql As String
		' Comma-separated IN list for the group being held: quoted department codes in the first
		' pass, bare branch numbers in the second, quoted company codes in the third. Each entry
		' gets a trailing comma that is cut before the DELETE, and the list is reset when a new
		' group starts.
		Dim fil As String
		' Shared FROM and WHERE clause joining the user's profiles to their companies, branches
		' and departments. It ends inside the WHERE, so each pass appends its own " AND ..."
		' filters. The LEFT JOINs keep a profile company with no branch rows, giving NULL branch
		' and department; the third pass, having no NULL filter, still counts such a company as
		' granted.
		Dim sLotacao As String
		' Reply from CR_ExibeErros; 5 resumes at the statement after the failing one.
		Dim iRet As Short
		
		' Result of each pass's SELECT. Before the next Execute the previous recordset is closed
		' and released, and L0 closes whichever is still open; it stays Nothing when no pruning
		' runs.
		Dim rc As ADODB.Recordset
		
		' sCodEmp and sNroFil hold the company and branch whose list is being collected. A DELETE
		' is issued when a row leaves the held group (company and branch in the department pass,
		' company in the branch pass). The last held group is deleted after the loop ends.
		Dim sCodEmp As String
		' In the branch pass sNroFil is still assigned from each row, but only the department pass
		' uses it in its DELETE.
		Dim sNroFil As String
		
10000:	On Error GoTo L2
10005:
10010:
10015:
10020:	sLotacao = ""
10025:	ssql = ""
10030:	sCodEmp = ""
10035:	sNroFil = ""
10040:	fil = ""
10045:
10050:	DoEvents6()
10055:	'Início da limpa
10060:	sLimpa_Restricao_EFL77()
		
10065:	ssql = "INSERT INTO SIS_RESTRICAO_EFL_USR "
10070:	ssql = ssql & "(CodEmpresaLocal, NroEstacaoLocal, CodEmpresa, NroFilial, CodLotacao)"
10075:	ssql = ssql & "SELECT "
10080:	ssql = ssql & "'" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "', " & CR77LibLogin.HSIS.NroEstacao & ", FILIAL.filCodEmpresa, FILIAL.filNroFilial, LOTACAO.lotCodlotacao"
10085:	ssql = ssql & " FROM "
10090:	ssql = ssql & "("
10095:	ssql = ssql & "("
10100:	ssql = ssql & "FILIAL INNER JOIN EMPRESA_DESCRITOR ON FILIAL.filCodEmpresa = EMPRESA_DESCRITOR.dcrCodEmpresa"
10105:	ssql = ssql & ") "
10110:	ssql = ssql & "INNER JOIN LOTACAO ON EMPRESA_DESCRITOR.dcrCodEmpLotac = LOTACAO.lotCodEmpresa"
10115:	ssql = ssql & ")"
		
10120:	CR77LibLogin.HSIS.BDConexao.Execute(ssql)
		
10125:	If pUsaRestricao Then
10130:		If CR77LibLogin.HSIS.UsrNivel > 0 Then
10135:			Select Case CR77Lib.oModObj.CR_TipoRestricao
					' Example of the first pass: rows (E1,1,'A'), (E1,1,'B'), (E1,2,'C') ordered
					' by company and branch. On the third row the group changes, so rows for E1
					' branch 1 whose department is not in ('A','B') are deleted; after the loop,
					' E1 branch 2 keeps only 'C'. The ORDER BY keeps each group contiguous; a
					' group split in two would be deleted against a partial list. A branch or
					' company that appears in no row of a pass is not touched by that pass.
					Case 0, 1, 2, 3
						
10140:					sLotacao = " FROM "
10145:					sLotacao = sLotacao & "("
10150:					sLotacao = sLotacao & "("
10155:					sLotacao = sLotacao & "("
10160:					sLotacao = sLotacao & "SIS_USUARIO_PERFIL INNER JOIN SIS_PERFIL_EMPRESA ON SIS_USUARIO_PERFIL.CodPerfil = SIS_PERFIL_EMPRESA.CodPerfil"
10165:					sLotacao = sLotacao & ") "
10170:					sLotacao = sLotacao & "LEFT JOIN SIS_PERFIL_FILIAL ON SIS_PERFIL_EMPRESA.CodEmpresa = SIS_PERFIL_FILIAL.CodEmpresa"
10175:					sLotacao = sLotacao & " AND "
10180:					sLotacao = sLotacao & "SIS_PERFIL_EMPRESA.CodPerfil = SIS_PERFIL_FILIAL.CodPerfil"
10185:					sLotacao = sLotacao & ") "
10190:					sLotacao = sLotacao & "LEFT JOIN SIS_PERFIL_LOTACAO ON SIS_PERFIL_FILIAL.NroFilial = SIS_PERFIL_LOTACAO.NroFilial"
10195:					sLotacao = sLotacao & " AND "
10200:					sLotacao = sLotacao & "SIS_PERFIL_FILIAL.CodEmpresa = SIS_PERFIL_LOTACAO.CodEmpresa"
10205:					sLotacao = sLotacao & " AND "
10210:					sLotacao = sLotacao & "SIS_PERFIL_FILIAL.CodPerfil = SIS_PERFIL_LOTACAO.CodPerfil"
10215:					sLotacao = sLotacao & ") "
10220:					sLotacao = sLotacao & " WHERE "
10225:					sLotacao = sLotacao & "SIS_USUARIO_PERFIL.CodUsuario = '" & Replace(CR77LibLogin.HSIS.UsrNome, "'", "''") & "'"
						
10230:					ssql = "SELECT DISTINCT SIS_USUARIO_PERFIL.CodUsuario, "
10235:					ssql = ssql & "SIS_PERFIL_EMPRESA.CodEmpresa, SIS_PERFIL_FILIAL.NroFilial, SIS_PERFIL_LOTACAO.CodLotacao"
10240:					ssql = ssql & sLotacao
10245:					ssql = ssql & " AND SIS_PERFIL_LOTACAO.NroFilial IS NOT NULL AND SIS_PERFIL_LOTACAO.CodLotacao IS NOT NULL"
10246:					ssql = ssql & " ORDER BY SIS_PERFIL_EMPRESA.CodEmpresa, SIS_PERFIL_FILIAL.NroFilial"
10250:					rc = CR77LibLogin.HSIS.BDConexao.Execute(ssql, , 0)
10255:					fil = ""
10260:					sCodEmp = ""
10265:					sNroFil = ""
						
10270:					If Not rc.EOF Then
							
10275:						sCodEmp = rc.Fields("CodEmpresa").Value
10280:						sNroFil = rc.Fields("NroFilial").Value
							
10285:						Do While Not rc.EOF '
10290:							If sCodEmp <> rc.Fields("CodEmpresa").Value Or sNroFil <> rc.Fields("NroFilial").Value Then
10295:								fil = Left(fil, Len6(fil) - 1)
10300:								ssql = "DELETE FROM SIS_RESTRICAO_EFL_USR"
10305:								ssql = ssql & " WHERE "
10310:								ssql = ssql & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
10315:								ssql = ssql & " AND "
10320:								ssql = ssql & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = " & CR77LibLogin.HSIS.NroEstacao
10325:								ssql = ssql & " AND "
10330:								ssql = ssql & "SIS_RESTRICAO_EFL_USR.CodEmpresa = '" & Replace(sCodEmp, "'", "''") & "'"
10335:								ssql = ssql & " AND "
10340:								ssql = ssql & "SIS_RESTRICAO_EFL_USR.NroFilial = " & sNroFil
10345:								ssql = ssql & " AND "
10350:								ssql = ssql & "SIS_RESTRICAO_EFL_USR.CodLotacao NOT IN (" & fil & ")"
10355:								CR77LibLogin.HSIS.BDConexao.Execute(ssql)
									
10360:								sCodEmp = rc.Fields("CodEmpresa").Value
10365:								sNroFil = rc.Fields("NroFilial").Value
10366:								fil = ""
									
10370:							End If
10375:							fil = fil & "'" & Replace(rc.Fields("CodLotacao").Value & "", "'", "''") & "',"
10380:							rc.MoveNext()
10385:						Loop
							
10390:						fil = Left(fil, Len6(fil) - 1)
10395:						ssql = "DELETE FROM SIS_RESTRICAO_EFL_USR"
10400:						ssql = ssql & " WHERE "
10405:						ssql = ssql & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
10410:						ssql = ssql & " AND "
10415:						ssql = ssql & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = " & CR77LibLogin.HSIS.NroEstacao
10420:						ssql = ssql & " AND "
10425:						ssql = ssql & "SIS_RESTRICAO_EFL_USR.CodEmpresa = '" & Replace(sCodEmp, "'", "''") & "'"
10430:						ssql = ssql & " AND "
10435:						ssql = ssql & "SIS_RESTRICAO_EFL_USR.NroFilial = " & sNroFil
10440:						ssql = ssql & " AND "
10445:						ssql = ssql & "SIS_RESTRICAO_EFL_USR.CodLotacao NOT IN (" & fil & ")"
10450:						CR77LibLogin.HSIS.BDConexao.Execute(ssql)
10455:					End If
						
10460:					ssql = "SELECT DISTINCT SIS_USUARIO_PERFIL.CodUsuario, "
10465:					ssql = ssql & "SIS_PERFIL_EMPRESA.CodEmpresa, SIS_PERFIL_FILIAL.NroFilial"
10470:					ssql = ssql & sLotacao
10475:					ssql = ssql & " AND SIS_PERFIL_FILIAL.NroFilial IS NOT NULL AND SIS_PERFIL_LOTACAO.CodLotacao IS NULL"
10476:					ssql = ssql & " ORDER BY SIS_PERFIL_EMPRESA.CodEmpresa"
10477:					If Not rc Is Nothing Then rc.Close()
10478:					rc = Nothing
10480:					rc = CR77LibLogin.HSIS.BDConexao.Execute(ssql, , 0)
10485:					fil = ""
10490:					sCodEmp = ""
10495:					sNroFil = ""
10500:					If Not rc.EOF Then
							
10505:						sCodEmp = rc.Fields("CodEmpresa").Value
10510:						sNroFil = rc.Fields("NroFilial").Value
							
10515:						Do While Not rc.EOF '
10520:							If sCodEmp <> rc.Fields("CodEmpresa").Value Then
10525:								fil = Left(fil, Len6(fil) - 1)
10530:								ssql = "DELETE FROM SIS_RESTRICAO_EFL_USR"
10535:								ssql = ssql & " WHERE "
10540:								ssql = ssql & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
10545:								ssql = ssql & " AND "
10550:								ssql = ssql & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = " & CR77LibLogin.HSIS.NroEstacao
10555:								ssql = ssql & " AND "
10560:								ssql = ssql & "SIS_RESTRICAO_EFL_USR.CodEmpresa = '" & Replace(sCodEmp, "'", "''") & "'"
10565:								ssql = ssql & " AND "
10570:								ssql = ssql & "SIS_RESTRICAO_EFL_USR.NroFilial NOT IN (" & fil & ")"
10575:								CR77LibLogin.HSIS.BDConexao.Execute(ssql)
									
10580:								sCodEmp = rc.Fields("CodEmpresa").Value
10585:								sNroFil = rc.Fields("NroFilial").Value
10586:								fil = ""
									
10590:							End If
10595:							fil = fil & rc.Fields("NroFilial").Value & ","
10600:							rc.MoveNext()
10605:						Loop
							
10610:						fil = Left(fil, Len6(fil) - 1)
10615:						ssql = "DELETE FROM SIS_RESTRICAO_EFL_USR"
10620:						ssql = ssql & " WHERE "
10625:						ssql = ssql & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
10630:						ssql = ssql & " AND "
10635:						ssql = ssql & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = " & CR77LibLogin.HSIS.NroEstacao
10640:						ssql = ssql & " AND "
10645:						ssql = ssql & "SIS_RESTRICAO_EFL_USR.CodEmpresa = '" & Replace(sCodEmp, "'", "''") & "'"
10650:						ssql = ssql & " AND "
10655:						ssql = ssql & "SIS_RESTRICAO_EFL_USR.NroFilial NOT IN (" & fil & ")"
10660:						CR77LibLogin.HSIS.BDConexao.Execute(ssql)
10665:					End If
						
10670:					ssql = "SELECT DISTINCT SIS_USUARIO_PERFIL.CodUsuario, SIS_PERFIL_EMPRESA.CodEmpresa"
10675:					ssql = ssql & sLotacao
						
10677:					If Not rc Is Nothing Then rc.Close()
10678:					rc = Nothing
10680:					rc = CR77LibLogin.HSIS.BDConexao.Execute(ssql, , 0)
10685:					fil = ""
						
10690:					If Not rc.EOF Then
10695:						Do While Not rc.EOF '
10700:							fil = fil & "'" & Replace(rc.Fields("CodEmpresa").Value & "", "'", "''") & "',"
10705:							rc.MoveNext()
10710:						Loop
							
10715:						fil = Left(fil, Len6(fil) - 1)
10720:						ssql = "DELETE FROM SIS_RESTRICAO_EFL_USR"
10725:						ssql = ssql & " WHERE "
10730:						ssql = ssql & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
10735:						ssql = ssql & " AND "
10740:						ssql = ssql & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = " & CR77LibLogin.HSIS.NroEstacao
10745:						ssql = ssql & " AND "
10750:						ssql = ssql & "SIS_RESTRICAO_EFL_USR.CodEmpresa NOT IN (" & fil & ")"
10755:						CR77LibLogin.HSIS.BDConexao.Execute(ssql)
10760:					End If
10765:			End Select
10770:		End If
10775:	End If
		
10780:
' Common exit for the normal path and for errors not resumed: closes the recordset only if one
' exists, since rc is still Nothing when restriction was skipped.
L0: 
10785:
10790:	If Not rc Is Nothing Then rc.Close()
10795:	rc = Nothing
10800:
10805:
10810:	Exit Sub
		
10815:
' Reports the error number, its text and the failing line label taken from Erl through
' CR_ExibeErros. A reply of 5 resumes at the next statement; any other reply jumps to L0 so the
' recordset is released before leaving.
L2: 
10820:	iRet = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sMonta_Restricao_EFL_Novo77 - Linha: " & CStr(Erl), 0)
10825:	If iRet = 5 Then Resume Next
10830:	Resume L0
10835:	Resume
	End Sub
End Module
