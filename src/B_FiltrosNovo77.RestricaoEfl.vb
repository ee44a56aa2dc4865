Partial Module B_FiltrosNovo77

    ''' <summary>
    ''' Rebuilds this workstation's rows in SIS_RESTRICAO_EFL_USR after sLimpa_Restricao_EFL77
    ''' clears them. With pUsaRestricao True and UsrNivel above 0, the rows come from the user's
    ''' profiles. With pUsaRestricao True and UsrNivel of 0 or less, or with pUsaRestricao False,
    ''' every company, filial and lotação combination is written. pUsaPorEmpresa limits every query
    ''' to HSIS.CodEmpresa. Both options are ByRef but never assigned here, so the caller's values
    ''' stay as passed.
    ''' </summary>
    Sub sMonta_Restricao_EFL77(ByRef pFrm As Object, _
                               Optional ByRef pUsaRestricao As Boolean = False, _
                               Optional ByRef pUsaPorEmpresa As Boolean = False)

        '#### ESA SUB-ROTINA SUBSTITUIRA O PROCEDIMENTO DE MONTAGEM DE RESTRICAO DE EMPRESA POR EMPRESA_FILIAL E LOTACAO
        '#### PARA AUTOMATIZAR ESTE PROCEDIMENTO AJUSTE O MESMO NO EVENTO DO BOTAO CONSULTAR DA ROTINA "FILTRO DE SELECAO DE MATRICULAS"
        '#### PARA MANTER A COMPATIBILIDADE PLENA COM OS VERSOES DEFINITIVAS (COMPILADAS) E QUE USAM A ROTINA DE EMPRESAS COM O RECURSO ADICIONAL
        '#### FILTRO CODIGO DO USUARIO FOI CRIADO PARAMETRIZACAO ESPECIFICA "PASSO_USUARIO77" NO ARQUIO INI DO SISTEMA
        '#### ESTA ROTINA PREPARA A SELEÇAO DE MATRICULA ATRAVES DO "TIPO DE RESTRICAO" UNICAMENTE

10000:  On Error GoTo Trata_Erro

10005:  Dim lAux As Single
10010:  Dim iAux As Integer
10015:  Dim iAuxEFL As Short
10020:  Dim sAux As String
10025:  Dim vRecord As ADODB.Recordset

        ' The CREATE VIEW body is the same SELECT text just run in sAux, so the view returns
        ' exactly the rows that were tested for EOF.
        Dim sComando As String 'Comando Sql para criacao da tabela
        ' The names carry the company code and the workstation number, so each station works on
        ' its own pair of views. For example, company "01" on station 3 gives VIEW_TMP01_01_3 and
        ' VIEW_TMP02_01_3.
        Dim sNomeTabelaEFL_Temp01 As String 'Nome da tabela temporaria
        ' The second view selects from the first, so the first must be created before it. Both are
        ' dropped before either is recreated, because CREATE VIEW on a name that already exists
        ' fails. The drop keyword is TABLE when BDClasse is 0 and VIEW otherwise.
        Dim sNomeTabelaEFL_Temp02 As String 'Nome da tabela temporaria
        ' The prefix fixes CodEmpresaLocal and NroEstacaoLocal to the logged-in company and
        ' station, so every row of one run belongs to that workstation. Each row then appends its
        ' company and lotação quoted, with embedded quotes doubled, and NroFilial unquoted as a
        ' number.
        Dim sInsert As String 'String incial do comando Insert
        ' Used only to count the rows of the second view. In every branch that count sets the
        ' progress step: lAux is 100 divided by the count, which is taken before the rows are
        ' read. With 400 rows each insert adds 0.25, so row 200 shows 50. When the count is 0
        ' nothing is divided, no progress window is configured and no row is inserted.
        Dim sFrom As String 'From do Select

10030:  sNomeTabelaEFL_Temp01 = ""
10035:  sNomeTabelaEFL_Temp02 = ""
10040:  sInsert = ""
10045:  sComando = ""
10050:  sFrom = ""
10055:  sAux = ""

10060:  pFrm.Enabled = False
10065:  VBLibrary.VB6Methods.DoEvents6()

10070:  Call sLimpa_Restricao_EFL77()

        '>>> INICIO "DOS IFs IMBRICADOS (EMPRESA, FILIAL E LOTACAO)
10075:  If pUsaRestricao = True Then

10080:      If CR77LibLogin.HSIS.UsrNivel > 0 Then

                '#INICIO USO DE "COMANDOS SQL"
                '###############

10085:          sNomeTabelaEFL_Temp01 = "VIEW_TMP01_" & CR77LibLogin.HSIS.CodEmpresa & "_" & CR77LibLogin.HSIS.NroEstacao
10090:          sNomeTabelaEFL_Temp02 = "VIEW_TMP02_" & CR77LibLogin.HSIS.CodEmpresa & "_" & CR77LibLogin.HSIS.NroEstacao

                'A tabela temporaria EFL será excluida caso já exista
10095:          CR77LibLogin.HSIS.BDConexao.Execute("DROP" & If(CR77LibLogin.HSIS.BDClasse = 0, " TABLE ", " VIEW ") & sNomeTabelaEFL_Temp01, , ADODB.CommandTypeEnum.adCmdText)

                'A tabela temporaria EFL será excluida caso já exista
10100:          CR77LibLogin.HSIS.BDConexao.Execute("DROP" & If(CR77LibLogin.HSIS.BDClasse = 0, " TABLE ", " VIEW ") & sNomeTabelaEFL_Temp02, , ADODB.CommandTypeEnum.adCmdText)

                ''Seleciona o TIPO DE RESTRICAO
10105:          Select Case CR77Lib.oModObj.CR_TipoRestricao
                    ' Only restriction types 0 to 3 build anything. For any other CR_TipoRestricao
                    ' value no row is written, and the table stays as sLimpa_Restricao_EFL77 left
                    ' it. The first query lists the distinct company, filial and lotação grants of
                    ' the logged-in user's profiles. Its LEFT JOINs leave NroFilial and CodLotacao
                    ' NULL where a profile grants a whole company or a whole filial. If the user
                    ' has no grant at all, EOF is true, no view is created and nothing is
                    ' inserted. The second view widens those NULLs. A NULL filial with a NULL
                    ' lotação yields every filial and lotação of the company, and a NULL lotação
                    ' alone yields every lotação of the granted filial. Lotações reach a filial
                    ' only through EMPRESA_DESCRITOR.dcrCodEmpLotac, which links them to the
                    ' company and not to the filial, so each filial pairs with every lotação of
                    ' its mapped company.
                    Case 0, 1, 2, 3

                        'NESTAS OPCOES MANTEMOS O USUARIO COMO REFERENCIA (PASSO USUARIO 77)
10110:                  sAux = "SELECT DISTINCT SIS_PERFIL_EMPRESA.CODEMPRESA, SIS_PERFIL_FILIAL.NROFILIAL, SIS_PERFIL_LOTACAO.CODLOTACAO"
10115:                  sAux = sAux & " FROM "
10120:                  sAux = sAux & "("
10125:                  sAux = sAux & "("
10130:                  sAux = sAux & "("
10135:                  sAux = sAux & "SIS_USUARIO_PERFIL INNER JOIN SIS_PERFIL_EMPRESA ON SIS_USUARIO_PERFIL.CodPerfil = SIS_PERFIL_EMPRESA.CodPerfil"
10140:                  sAux = sAux & ") "
10145:                  sAux = sAux & "LEFT JOIN SIS_PERFIL_FILIAL ON SIS_PERFIL_EMPRESA.CodPerfil = SIS_PERFIL_FILIAL.CodPerfil AND SIS_PERFIL_EMPRESA.CodEmpresa = SIS_PERFIL_FILIAL.CodEmpresa"
10150:                  sAux = sAux & ") "
10155:                  sAux = sAux & "LEFT JOIN SIS_PERFIL_LOTACAO ON SIS_PERFIL_FILIAL.NroFilial = SIS_PERFIL_LOTACAO.NroFilial AND SIS_PERFIL_FILIAL.CodPerfil = SIS_PERFIL_LOTACAO.CodPerfil AND SIS_PERFIL_FILIAL.CodEmpresa = SIS_PERFIL_LOTACAO.CodEmpresa"
10160:                  sAux = sAux & ")"
10165:                  sAux = sAux & " WHERE "
10170:                  sAux = sAux & "SIS_USUARIO_PERFIL.CODUSUARIO = '" & Replace(CR77LibLogin.HSIS.UsrNome, "'", "''") & "'"

10175:                  If pUsaPorEmpresa = True Then
10180:                      sAux = sAux & " AND SIS_PERFIL_EMPRESA.CODEMPRESA = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
10185:                  End If

10190:                  vRecord = CR77LibLogin.HSIS.BDConexao.Execute(sAux, , ADODB.CommandTypeEnum.adCmdText)

                        'vRecord é vazia?
10195:                  If vRecord.EOF = False Then

10200:                      sComando = "CREATE VIEW " & sNomeTabelaEFL_Temp01 & " AS "
10205:                      sComando = sComando & sAux

10210:                      CR77LibLogin.HSIS.BDConexao.Execute(sComando, , ADODB.CommandTypeEnum.adCmdText)

                            '###############
                            '#FIM USO DE "COMANDOS SQL"


                            '#INICIO USO DE "COMANDOS SQL"
                            '###############

10215:                      sAux = "SELECT FILIAL.filCodEmpresa AS CODEMPRESA, FILIAL.filNroFilial AS NROFILIAL, LOTACAO.lotCodlotacao AS CODLOTACAO"
10220:                      sAux = sAux & " FROM "
10225:                      sAux = sAux & "("
10230:                      sAux = sAux & "("
10235:                      sAux = sAux & "("
10240:                      sAux = sAux & "FILIAL INNER JOIN EMPRESA_DESCRITOR ON FILIAL.filCodEmpresa = EMPRESA_DESCRITOR.dcrCodEmpresa"
10245:                      sAux = sAux & ") "
10250:                      sAux = sAux & "INNER JOIN LOTACAO ON EMPRESA_DESCRITOR.dcrCodEmpLotac = LOTACAO.lotCodEmpresa"
10255:                      sAux = sAux & ") "
10260:                      sAux = sAux & "INNER JOIN " & sNomeTabelaEFL_Temp01 & " ON FILIAL.filCodEmpresa = " & sNomeTabelaEFL_Temp01 & ".CodEmpresa"
10265:                      sAux = sAux & ") "
10270:                      sAux = sAux & " WHERE "
10275:                      sAux = sAux & "(FILIAL.filNroFilial = " & sNomeTabelaEFL_Temp01 & ".NroFilial AND LOTACAO.lotCodlotacao = " & sNomeTabelaEFL_Temp01 & ".CodLotacao) "
10280:                      sAux = sAux & " OR "
10285:                      sAux = sAux & "(FILIAL.filNroFilial = " & sNomeTabelaEFL_Temp01 & ".NroFilial AND " & sNomeTabelaEFL_Temp01 & ".CodLotacao IS NULL)"
10290:                      sAux = sAux & " OR"
10295:                      sAux = sAux & "(" & sNomeTabelaEFL_Temp01 & ".NroFilial IS NULL AND " & sNomeTabelaEFL_Temp01 & ".CodLotacao IS NULL)"

10300:                      sComando = "CREATE VIEW " & sNomeTabelaEFL_Temp02 & " AS "
10305:                      sComando = sComando & sAux

10310:                      CR77LibLogin.HSIS.BDConexao.Execute(sComando, , ADODB.CommandTypeEnum.adCmdText)

                            '###############
                            '#FIM USO DE "COMANDOS SQL"

10315:                      sFrom = " FROM "
10320:                      sFrom = sFrom & sNomeTabelaEFL_Temp02

10325:                      sAux = "SELECT " & "COUNT(1) AS TotReg"
10330:                      sAux = sAux & sFrom

                            'Recordset recebe a contagem de registro
10333:                      vRecord.Close()
10335:                      vRecord = CR77LibLogin.HSIS.BDConexao.Execute(sAux, , ADODB.CommandTypeEnum.adCmdText)

                            'Testa se o Recordset tem registros
10340:                      If vRecord.Fields("TotReg").Value > 0 Then

                                'Calculo em percentual
10345:                          lAux = 100 / vRecord.Fields("TotReg").Value

                                'CARREGA AS CONFIGURACOES DE BARRA DE PROGRESSO
10350:                          With CR77Lib.oProgresso
10355:                              .CR_iAtivaGlobal = False
10360:                              .CR_iPermiteInterromper = False
10365:                              .CR_iTituloJanela = "Montagem de Restrição Empresa, Filial e Lotação"
10370:                              .CR_iTituloProcesso = "Processando Restrição conforme o Perfis vinculados ao Usuário..."
10375:                          End With

10380:                          sInsert = "INSERT INTO SIS_RESTRICAO_EFL_USR "
10385:                          sInsert = sInsert & "("
10390:                          sInsert = sInsert & "CodEmpresaLocal,"
10395:                          sInsert = sInsert & "NroEstacaoLocal,"
10400:                          sInsert = sInsert & "CodEmpresa,"
10405:                          sInsert = sInsert & "NroFilial,"
10410:                          sInsert = sInsert & "CodLotacao"
10415:                          sInsert = sInsert & ")"
10420:                          sInsert = sInsert & " VALUES "
10425:                          sInsert = sInsert & "("
10430:                          sInsert = sInsert & "'" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "',"
10435:                          sInsert = sInsert & CR77LibLogin.HSIS.NroEstacao & ","

10440:                          sAux = "SELECT " & "CODEMPRESA, NROFILIAL, CODLOTACAO"
10445:                          sAux = sAux & " FROM "
10450:                          sAux = sAux & sNomeTabelaEFL_Temp02

10453:                          vRecord.Close()
10455:                          vRecord = CR77LibLogin.HSIS.BDConexao.Execute(sAux, , ADODB.CommandTypeEnum.adCmdText)

                                'Contador de registros
10460:                          iAux = 0

10465:                          Do While Not vRecord.EOF

10470:                              sAux = sInsert
10475:                              sAux = sAux & ("'" & Replace(vRecord.Fields("CODEMPRESA").Value & "", "'", "''") & "',")
10480:                              sAux = sAux & (vRecord.Fields("NROFILIAL").Value & ",")
10485:                              sAux = sAux & ("'" & Replace(vRecord.Fields("CODLOTACAO").Value & "", "'", "''") & "'")
10490:                              sAux = sAux & ")"

                                    'EXECUCAO DO "INSERT" NA TABELA TEMPORARIA
10495:                              CR77LibLogin.HSIS.BDConexao.Execute(sAux)

                                    'Contador
10500:                              iAux = iAux + 1

                                    'Atualiza barra de progresso
10505:                              CR77Lib.oProgresso.CR_SetProgresso("", iAux * lAux)

10510:                              vRecord.MoveNext()
10515:                          Loop

10520:                      End If
10525:                  End If

10530:          End Select

10535:      Else

10540:          sAux = "SELECT COUNT(1) AS TotReg"
10545:          sAux = sAux & " FROM "
10550:          sAux = sAux & "("
10555:          sAux = sAux & "("
10560:          sAux = sAux & "FILIAL INNER JOIN EMPRESA_DESCRITOR ON "
10565:          sAux = sAux & "FILIAL.filCodEmpresa = EMPRESA_DESCRITOR.dcrCodEmpresa"
10570:          sAux = sAux & ") "
10575:          sAux = sAux & "INNER JOIN LOTACAO ON EMPRESA_DESCRITOR.dcrCodEmpLotac = LOTACAO.lotCodEmpresa"
10580:          sAux = sAux & ") "
                'MOD. PARA TRATAR OS CASOS DE RESTRICAO DE USUARIO E OPERADOR
                'o if de baixo foi inserido para enfocar a restricao por empresa, pois nesse caso
                'esta funcionalidade esta operando, porem como um complemento ao novo recurso de 
                'restricao de empresa, filial e lotacao para usuario
10585:          If pUsaPorEmpresa = True Then
10590:              sAux = sAux & " WHERE FILIAL.filCodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
10595:          End If

10600:          vRecord = CR77LibLogin.HSIS.BDConexao.Execute(sAux, , ADODB.CommandTypeEnum.adCmdText)
                '###############
                '#FIM USO DE "COMANDOS SQL"

                'Testa se o vRecord tem registros
10605:          If vRecord.Fields("TotReg").Value > 0 Then

                    'Calculo em percentual
10610:              lAux = 100 / vRecord.Fields("TotReg").Value

                    'CARREGA AS CONFIGURACOES DE BARRA DE PROGRESSO
10615:              With CR77Lib.oProgresso
10620:                  .CR_iAtivaGlobal = False
10625:                  .CR_iPermiteInterromper = False
10630:                  .CR_iTituloJanela = "Montagem de Restrição Empresa, Filial e Lotação"
10635:                  .CR_iTituloProcesso = "Processando Restrição conforme o Perfis vinculados ao Usuário..."
10640:              End With

10645:              sInsert = "INSERT INTO SIS_RESTRICAO_EFL_USR "
10650:              sInsert = sInsert & "("
10655:              sInsert = sInsert & "CodEmpresaLocal,"
10660:              sInsert = sInsert & "NroEstacaoLocal,"
10665:              sInsert = sInsert & "CodEmpresa,"
10670:              sInsert = sInsert & "NroFilial,"
10675:              sInsert = sInsert & "CodLotacao"
10680:              sInsert = sInsert & ")"
10685:              sInsert = sInsert & " VALUES "
10690:              sInsert = sInsert & "("
10695:              sInsert = sInsert & "'" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "',"
10700:              sInsert = sInsert & CR77LibLogin.HSIS.NroEstacao & ","

10705:              sAux = "SELECT " & "FILIAL.filCodEmpresa AS CODEMPRESA, FILIAL.filNroFilial AS NROFILIAL, LOTACAO.lotCodlotacao AS CODLOTACAO"
10710:              sAux = sAux & " FROM "
10715:              sAux = sAux & "("
10720:              sAux = sAux & "("
10725:              sAux = sAux & "FILIAL INNER JOIN EMPRESA_DESCRITOR ON "
10730:              sAux = sAux & "FILIAL.filCodEmpresa = EMPRESA_DESCRITOR.dcrCodEmpresa"
10735:              sAux = sAux & ") "
10740:              sAux = sAux & "INNER JOIN LOTACAO ON EMPRESA_DESCRITOR.dcrCodEmpLotac = LOTACAO.lotCodEmpresa"
10745:              sAux = sAux & ") "

                    'MOD. PARA TRATAR OS CASOS DE RESTRICAO DE USUARIO E OPERADOR
                    'o if de baixo foi inserido para enfocar a restricao por empresa, pois nesse caso
                    'esta funcionalidade esta operando, porem como um complemento ao novo recurso de 
                    'restricao de empresa, filial e lotacao para usuario
10750:              If pUsaPorEmpresa = True Then
10755:                  sAux = sAux & " WHERE FILIAL.filCodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
10760:              End If

10763:              vRecord.Close()
10765:              vRecord = CR77LibLogin.HSIS.BDConexao.Execute(sAux, , ADODB.CommandTypeEnum.adCmdText)

                    'Contador de registros
10770:              iAux = 0

10775:              Do While Not vRecord.EOF

10780:                  sAux = sInsert
10785:                  sAux = sAux & ("'" & Replace(vRecord.Fields("CODEMPRESA").Value & "", "'", "''") & "',")
10790:                  sAux = sAux & (vRecord.Fields("NROFILIAL").Value & ",")
10795:                  sAux = sAux & ("'" & Replace(vRecord.Fields("CODLOTACAO").Value & "", "'", "''") & "'")
10800:                  sAux = sAux & ")"

                        'EXECUCAO DO "INSERT" NA TABELA TEMPORARIA
10805:                  CR77LibLogin.HSIS.BDConexao.Execute(sAux)

                        'Contador
10810:                  iAux = iAux + 1

                        'Atualiza barra de progresso
10815:                  CR77Lib.oProgresso.CR_SetProgresso("", iAux * lAux)

10820:                  vRecord.MoveNext()
10825:              Loop

10830:          End If
10835:      End If

10840:  Else

            '### E SE A EFL USAR RESTRICAO DEVE NAO USA-LA?
            'No caso de ser UsaRestricao = "N" ou seja a rotina de restricao de empresa nao esta em uso, um registro basico
            'com o CodigoEmpresaLocal da HSIS.CodEmpresa e o NroEstacao logado na rotina de empresas, sera incluido junto com
            'todos os demais correspondentes. 
10845:      sAux = "SELECT COUNT(1) AS TotReg"
10850:      sAux = sAux & " FROM "
10855:      sAux = sAux & "("
10860:      sAux = sAux & "("
10865:      sAux = sAux & "FILIAL INNER JOIN EMPRESA_DESCRITOR ON "
10870:      sAux = sAux & "FILIAL.filCodEmpresa = EMPRESA_DESCRITOR.dcrCodEmpresa"
10875:      sAux = sAux & ") "
10880:      sAux = sAux & "INNER JOIN LOTACAO ON EMPRESA_DESCRITOR.dcrCodEmpLotac = LOTACAO.lotCodEmpresa"
10885:      sAux = sAux & ") "
10890:      If pUsaPorEmpresa = True Then
10895:          sAux = sAux & " WHERE FILIAL.filCodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
10900:      End If

10905:      vRecord = CR77LibLogin.HSIS.BDConexao.Execute(sAux, , ADODB.CommandTypeEnum.adCmdText)
            '###############
            '#FIM USO DE "COMANDOS SQL"


            'Testa se o vRecord tem registros
10910:      If vRecord.Fields("TotReg").Value > 0 Then

                'Calculo em percentual
10915:          lAux = 100 / vRecord.Fields("TotReg").Value

                'CARREGA AS CONFIGURACOES DE BARRA DE PROGRESSO
10920:          With CR77Lib.oProgresso
10925:              .CR_iAtivaGlobal = False
10930:              .CR_iPermiteInterromper = False
10935:              .CR_iTituloJanela = "Montagem de Restrição Empresa, Filial e Lotação"
10940:              .CR_iTituloProcesso = "Processando Restrição conforme o Perfis vinculados ao Usuário..."
10945:          End With

10950:          sInsert = "INSERT INTO SIS_RESTRICAO_EFL_USR "
10955:          sInsert = sInsert & "("
10960:          sInsert = sInsert & "CodEmpresaLocal,"
10965:          sInsert = sInsert & "NroEstacaoLocal,"
10970:          sInsert = sInsert & "CodEmpresa,"
10975:          sInsert = sInsert & "NroFilial,"
10980:          sInsert = sInsert & "CodLotacao"
10985:          sInsert = sInsert & ")"
10990:          sInsert = sInsert & " VALUES "
10995:          sInsert = sInsert & "("
11000:          sInsert = sInsert & "'" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "',"
11005:          sInsert = sInsert & CR77LibLogin.HSIS.NroEstacao & ","

11010:          sAux = "SELECT " & "FILIAL.filCodEmpresa AS CODEMPRESA, FILIAL.filNroFilial AS NROFILIAL, LOTACAO.lotCodlotacao AS CODLOTACAO"
11015:          sAux = sAux & " FROM "
11020:          sAux = sAux & "("
11025:          sAux = sAux & "("
11030:          sAux = sAux & "FILIAL INNER JOIN EMPRESA_DESCRITOR ON "
11035:          sAux = sAux & "FILIAL.filCodEmpresa = EMPRESA_DESCRITOR.dcrCodEmpresa"
11040:          sAux = sAux & ") "
11045:          sAux = sAux & "INNER JOIN LOTACAO ON EMPRESA_DESCRITOR.dcrCodEmpLotac = LOTACAO.lotCodEmpresa"
11050:          sAux = sAux & ") "

11055:          If pUsaPorEmpresa = True Then
11060:              sAux = sAux & " WHERE FILIAL.filCodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
11065:          End If

11068:          vRecord.Close()
11070:          vRecord = CR77LibLogin.HSIS.BDConexao.Execute(sAux, , ADODB.CommandTypeEnum.adCmdText)

                'Contador de registros
11075:          iAux = 0

11080:          Do While Not vRecord.EOF

11085:              sAux = sInsert
11090:              sAux = sAux & ("'" & Replace(vRecord.Fields("CODEMPRESA").Value & "", "'", "''") & "',")
11095:              sAux = sAux & (vRecord.Fields("NROFILIAL").Value & ",")
11100:              sAux = sAux & ("'" & Replace(vRecord.Fields("CODLOTACAO").Value & "", "'", "''") & "'")
11105:              sAux = sAux & ")"

                    'EXECUCAO DO "INSERT" NA TABELA TEMPORARIA
11110:              CR77LibLogin.HSIS.BDConexao.Execute(sAux)

                    'Contador
11115:              iAux = iAux + 1

                    'Atualiza barra de progresso
11120:              CR77Lib.oProgresso.CR_SetProgresso("", iAux * lAux)

11125:              vRecord.MoveNext()
11130:          Loop

11135:      End If
11140:  End If

11145:
' Both the normal end and the error path reach this point. So the recordset is closed, the
' progress window ended and the form re-enabled even when the build stops early. pFrm is disabled
' before any work starts, with DoEvents6 letting it repaint, so the user cannot act on it while
' rows are written.
TrataErro:
11150:  CR77Lib.CR_ReleaseObject(vRecord)
11155:  vRecord = Nothing

11160:  CR77Lib.oProgresso.CR_Termina()

11165:  pFrm.Enabled = True
11170:  Exit Sub

11175:
' An error numbered -2147217865 resumes at the next statement without any message. Any other error
' is shown with the failing label from Erl(), which is why every statement carries a numeric
' label. Answering Ignore resumes at the next statement, and any other answer jumps to the cleanup
' at TrataErro.
Trata_Erro:
11180:  If Err.Number = -2147217865 Then Resume Next
11185:  iAuxEFL = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "sMonta_Restricao_EFL77 - Linha: " & Erl(), 0)
11190:  If iAuxEFL = vbIgnore Then Resume Next

11195:  Resume TrataErro
    End Sub

End Module
