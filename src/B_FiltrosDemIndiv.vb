' Builds the list of filter descriptors. Eleven entries are filled into the module array vFiltros
' in a fixed order. A copy is then sorted by Index, and only its visible entries are copied out,
' with Index renumbered from 1. The Lotação and Cargo entries take their Empresa flag and label
' from P_EmpLotac and P_EmpCargo. The Rubrica entry derives Habilitado and Label from its own
' Grupo flag. Errors pass to CR_TrataErros, whose result decides whether execution resumes or the
' function exits.
#If Not MODULE_MULTIEMPRESA Then
#End If
Partial Module B_FiltrosDemIndiv
   Private vFolha() As TFolha

   ''' <summary>
   ''' Rebuilt from empty on every call to fMontaEstruturaFiltros. Slot 0 keeps default values, and
   ''' the eleven filters sit in slots 1 to 11 in their Dados order.
   ''' </summary>
   Private vFiltros() As TEstruturaFiltros

   ''' <summary>
   ''' Returns an array whose slot 0 holds default values. Visible filters follow from slot 1
   ''' onward, each with Index equal to its slot.
   ''' </summary>
   Public Function fMontaEstruturaFiltros() As TEstruturaFiltros()
      On Error GoTo Err_Sub

      Dim lFiltrosFinal() As TEstruturaFiltros
      Dim lFiltros() As TEstruturaFiltros
      Dim i As Short
      Dim j As Short
      Dim k As Short
      Dim n As Short
      Dim lSwap As Boolean

      Dim sEmpresa As String = ""
      Dim iDados As String = ""
      Dim iIndice As String = ""
      Dim sVisivel As String = ""
      Dim sGrupo As String = ""
      Dim sHabilitado As String = ""
      Dim sGuia As String = ""
      Dim sLabel As String = ""


      ' Starts empty so each call rebuilds the list. Because i starts at 0, the first ReDim
      ' Preserve creates slots 0 and 1, and the first filter lands in slot 1.
      ReDim vFiltros(-1)

      'Informações da Empresa
      i = i + 1
      ReDim Preserve vFiltros(i)
      vFiltros(i).Empresa = False
      vFiltros(i).Dados = 1
      vFiltros(i).Index = 1
      vFiltros(i).Visivel = True
      vFiltros(i).Grupo = False
      vFiltros(i).Habilitado = False
      vFiltros(i).Guia = "Empresa"
      vFiltros(i).Label = "Empresa - Denominação"

      'Informações da Filial
      i = i + 1
      ReDim Preserve vFiltros(i)
      vFiltros(i).Empresa = True
      vFiltros(i).Dados = 2
      vFiltros(i).Index = 2
      vFiltros(i).Visivel = True
      vFiltros(i).Grupo = False
      vFiltros(i).Habilitado = False
      vFiltros(i).Guia = "Filial"
      vFiltros(i).Label = "Empresa - Filial - Denominação"

      'Informações da Lotação
      i = i + 1
      ReDim Preserve vFiltros(i)
      ' When P_EmpLotac is "000", Empresa is False and the label drops the company part. Any other
      ' value sets Empresa to True and uses the longer label.
      vFiltros(i).Empresa = IIf(P_EmpLotac <> "000", True, False)
      vFiltros(i).Dados = 3
      vFiltros(i).Index = 3
      vFiltros(i).Visivel = True
      vFiltros(i).Grupo = False
      vFiltros(i).Habilitado = True
      vFiltros(i).Guia = "Lotação"
      vFiltros(i).Label = IIf(P_EmpLotac <> "000", "Empresa - Lotação - Denominação", "Lotação - Denominação")

      'Informações do Cargo
      i = i + 1
      ReDim Preserve vFiltros(i)
      ' Same rule as Lotação, driven by P_EmpCargo.
      vFiltros(i).Empresa = IIf(P_EmpCargo <> "000", True, False)
      vFiltros(i).Dados = 4
      vFiltros(i).Index = 4
      vFiltros(i).Visivel = False
      vFiltros(i).Grupo = False
      vFiltros(i).Habilitado = True
      vFiltros(i).Guia = "Cargo"
      vFiltros(i).Label = IIf(P_EmpCargo <> "000", "Empresa - Cargo - Denominação", "Cargo - Denominação")

      'Informações do GPS
      i = i + 1
      ReDim Preserve vFiltros(i)
      vFiltros(i).Empresa = True
      vFiltros(i).Dados = 5
      vFiltros(i).Index = 5
      vFiltros(i).Visivel = False
      vFiltros(i).Grupo = False
      vFiltros(i).Habilitado = True
      vFiltros(i).Guia = "GPS"
      vFiltros(i).Label = "Empresa - GPS - Denominação"


      'Informações do Tipo de Pessoa
      i = i + 1
      ReDim Preserve vFiltros(i)
      vFiltros(i).Empresa = False
      vFiltros(i).Dados = 6
      vFiltros(i).Index = 6
      vFiltros(i).Visivel = False
      vFiltros(i).Grupo = False
      vFiltros(i).Habilitado = False
      vFiltros(i).Guia = "Tipo de Pessoa"
      vFiltros(i).Label = "Tipo de Pessoa - Denominação"

      'Informações da Situacao
      i = i + 1
      ReDim Preserve vFiltros(i)
      vFiltros(i).Empresa = False
      vFiltros(i).Dados = 7
      vFiltros(i).Index = 7
      vFiltros(i).Visivel = False
      vFiltros(i).Grupo = False
      vFiltros(i).Habilitado = False
      vFiltros(i).Guia = "Situação"
      vFiltros(i).Label = "Situação - Denominação"

      'Informações do Banco
      i = i + 1
      ReDim Preserve vFiltros(i)
      vFiltros(i).Empresa = False
      vFiltros(i).Dados = 8
      vFiltros(i).Index = 8
      vFiltros(i).Visivel = False
      vFiltros(i).Grupo = True
      vFiltros(i).Habilitado = True
      vFiltros(i).Guia = "Banco"
      vFiltros(i).Label = "Banco - Denominação"

      'Informações do Folha
      i = i + 1
      ReDim Preserve vFiltros(i)
      vFiltros(i).Empresa = True
      vFiltros(i).Dados = 9
      vFiltros(i).Index = 9
      vFiltros(i).Visivel = True
      vFiltros(i).Grupo = False
      vFiltros(i).Habilitado = False
      vFiltros(i).Guia = "Folha"
      vFiltros(i).Label = "Ano/Mês Ref."

      'Informações do Rubrica
      i = i + 1
      ReDim Preserve vFiltros(i)
      vFiltros(i).Empresa = False
      vFiltros(i).Dados = 10
      vFiltros(i).Index = 10
      vFiltros(i).Visivel = True
      vFiltros(i).Grupo = True
      ' Both Habilitado and Label read the Grupo value set just above. With Grupo True, Rubrica is
      ' disabled and uses the Sub Grupo label, so changing Grupo flips both.
      vFiltros(i).Habilitado = IIf(vFiltros(i).Grupo, False, True)
      vFiltros(i).Guia = "Rubrica"
      vFiltros(i).Label = IIf(vFiltros(i).Grupo, "Sub Grupo - Rubrica - Denominação", "Rubrica - Denominação")

      'Informações do Colaborador
      i = i + 1
      ReDim Preserve vFiltros(i)
      vFiltros(i).Empresa = False
      vFiltros(i).Dados = 11
      vFiltros(i).Index = 11
      vFiltros(i).Visivel = True
      vFiltros(i).Grupo = False
      vFiltros(i).Habilitado = True
      vFiltros(i).Guia = "Colaborador"
      vFiltros(i).Label = "Empresa - Filial - Matrícula - Nome - Situação"

      ReDim lFiltrosFinal(0)

      ' Sorting works on a copy, so vFiltros keeps its build order.
      lFiltros = VBLibrary.VB6Support.CloneArray6(vFiltros, False)

      ' lSwap starts False, so at least one pass runs. Each pass sets it True and any swap clears
      ' it, so passes repeat until one finds nothing out of order. Index is set 1 to 11 in
      ' ascending order above, so the first pass swaps nothing and the loop ends. The loops start
      ' at 1, which leaves slot 0 out of the sort.
      Do While Not lSwap
         lSwap = True
         For j = 1 To UBound(lFiltros)
            For k = j + 1 To UBound(lFiltros)
               If Val(lFiltros(j).Index) > Val(lFiltros(k).Index) Then
                  ' Each field moves through a temporary, one by one. A new field in
                  ' TEstruturaFiltros needs a line in all three blocks, or it stays with the wrong
                  ' entry after a swap.
                  sEmpresa = lFiltros(j).Empresa
                  iDados = lFiltros(j).Dados
                  iIndice = lFiltros(j).Index
                  sVisivel = lFiltros(j).Visivel
                  sGrupo = lFiltros(j).Grupo
                  sHabilitado = lFiltros(j).Habilitado
                  sGuia = lFiltros(j).Guia
                  sLabel = lFiltros(j).Label

                  lFiltros(j).Empresa = lFiltros(K).Empresa
                  lFiltros(j).Dados = lFiltros(K).Dados
                  lFiltros(j).Index = lFiltros(K).Index
                  lFiltros(j).Visivel = lFiltros(K).Visivel
                  lFiltros(j).Grupo = lFiltros(K).Grupo
                  lFiltros(j).Habilitado = lFiltros(K).Habilitado
                  lFiltros(j).Guia = lFiltros(K).Guia
                  lFiltros(j).Label = lFiltros(K).Label

                  lFiltros(K).Empresa = sEmpresa
                  lFiltros(K).Dados = iDados
                  lFiltros(K).Index = iIndice
                  lFiltros(K).Visivel = sVisivel
                  lFiltros(K).Grupo = sGrupo
                  lFiltros(K).Habilitado = sHabilitado
                  lFiltros(K).Guia = sGuia
                  lFiltros(K).Label = sLabel

                  lSwap = False
               End If
            Next K
         Next j
      Loop

      ' Hidden entries are dropped here: Cargo, GPS, Tipo de Pessoa, Situação and Banco. The six
      ' visible ones get Index 1 to 6 in sorted order, while Dados keeps the original number. For
      ' example, Folha ends with Index 4 and Dados 9.
      For j = 1 To UBound(lFiltros)
         If Not lFiltros(j).Visivel Then Continue For
         n = n + 1
         ReDim Preserve lFiltrosFinal(n)
         lFiltrosFinal(n).Empresa = lFiltros(j).Empresa
         lFiltrosFinal(n).Dados = lFiltros(j).Dados
         lFiltrosFinal(n).Index = n
         lFiltrosFinal(n).Visivel = lFiltros(j).Visivel
         lFiltrosFinal(n).Grupo = lFiltros(j).Grupo
         lFiltrosFinal(n).Habilitado = lFiltros(j).Habilitado
         lFiltrosFinal(n).Guia = lFiltros(j).Guia
         lFiltrosFinal(n).Label = lFiltros(j).Label
      Next j
      ' The caller receives a copy, so changes it makes do not reach lFiltrosFinal.
      fMontaEstruturaFiltros = VBLibrary.VB6Support.CloneArray6(lFiltrosFinal, False)
Err_SubExit:
      Exit Function

Err_Sub:
      ' A handler result of 5 resumes at the statement after the one that failed. Any other result
      ' exits the function. If the failure came before the final assignment, the function returns
      ' Nothing.
      If CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Func: fMontaEstruturaFiltros") = 5 Then Resume Next
      Resume Err_SubExit

   End Function

End Module
#If Not MODULE_MULTIEMPRESA Then
#End If
