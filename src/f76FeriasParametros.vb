' Fills a checked list with person types from the database and reacts to option clicks on the
' parameter screen. The click handlers flag pending changes by setting lfAtualiza and enabling
' cmdAtualiza, but only while lfLoading is off, so code that fills controls can set lfLoading
' first and avoid false edits.
Imports CR77Saida.DB
Imports ADODB
Imports Microsoft.VisualBasic
Imports CR77Tipos
Imports CR77Dao
Imports CR77Saida
Imports CR77Display
Imports CR77Lib
Imports CR77Telas
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f76FeriasParametros
    Inherits VBLibrary.VB6Form
    Private lfModoEdicao As Short
    Private lfOptAb As Short
    Private lfDirMax As Short
    Private lfRubFlt As Short
    ''' <summary>
    ''' While nonzero, the click handlers leave lfAtualiza and cmdAtualiza untouched.
    ''' </summary>
    Private lfLoading As Short 'Inibe eventos
    Private lfFCUsuFrui As Short
    Private lfFCLicRem As Short
    ''' <summary>
    ''' Set to True (-1 in a Short) by any user click outside loading.
    ''' </summary>
    Private lfAtualiza As Short 'Habilita Controle de Alterações

    Private components As System.ComponentModel.IContainer
    Public frm As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Frame)
    Public lstDados As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckedListBox)
    Public optRetorno As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optFCUsufruicao As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opLegisFer As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPlist As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)

    ''' <summary>
    ''' Clears lstDados(2) first so reloads do not duplicate entries, then adds one "code - name"
    ''' item per person type with tppPesFisCadastro = 1, in ascending code order; an empty result
    ''' leaves the list empty.
    ''' </summary>
    Private Sub sCarregaListPessoa()

        Dim lsSQL As String
        Dim lrsPes As Recordset

        lsSQL = "SELECT tppCodTipoPessoa, tppDenominacao"
        lsSQL = lsSQL & " FROM "
        lsSQL = lsSQL & "TIPO_PESSOA"
        lsSQL = lsSQL & " WHERE "
        lsSQL = lsSQL & " tppPesFisCadastro = 1"
        lsSQL = lsSQL & " ORDER BY "
        lsSQL = lsSQL & "tppCodTipoPessoa ASC"

        lrsPes = CR77LibLogin.HSIS.BDConexao.Execute(lsSQL, , 0)

        lstDados(2).Clear()

        Do While Not lrsPes.EOF
            ' For code 3 and name "Outro", the item text is "3 - Outro".
            lstDados(2).AddItem(CStr(lrsPes.Fields("tppCodTipoPessoa").Value & " - " & lrsPes.Fields("tppDenominacao").Value), -1)
            lrsPes.MoveNext()
        Loop
        lrsPes.Close()

    End Sub

    Private Sub cbFilial_Click() Handles cbFilial.Click
        If Not lfLoading Then
            lfAtualiza = True
            cmdAtualiza.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checking enables the deduction frame, both cmdPlist buttons and chkDiaDaFalta; unchecking
    ''' resets both rubric boxes to "0" and clears chkDiaDaFalta before disabling it, so no stale
    ''' values remain.
    ''' </summary>
    Private Sub chkDedFaltas_Click() Handles chkDedFaltas.Click

        If chkDedFaltas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            frDedFaltas.Enabled = True
            cmdPlist(0).Enabled = True
            cmdPlist(1).Enabled = True
            chkDiaDaFalta.Enabled = True
        Else
            txRubFaltas.Text = CStr(0)
            txRubDedFaltas.Text = CStr(0)
            cmdPlist(0).Enabled = False
            cmdPlist(1).Enabled = False
            chkDiaDaFalta.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            chkDiaDaFalta.Enabled = False
            frDedFaltas.Enabled = False
        End If

        ' Runs for both branches, so checking and unchecking each count as a change.
        If Not lfLoading Then
            lfAtualiza = True
            cmdAtualiza.Enabled = True
        End If


    End Sub

    Private Sub chkDiaDaFalta_Click() Handles chkDiaDaFalta.Click
        If Not lfLoading Then
            lfAtualiza = True
            cmdAtualiza.Enabled = True
        End If
    End Sub

End Class
