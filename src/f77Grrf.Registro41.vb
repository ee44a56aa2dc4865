' Builds one fixed-width type "41" text line for the employee at the current row of dsetgro. It
' first resets every Reg41 field to blank or zero filler, then overwrites the identity, date and
' money fields from form options, class-level values and the row's columns. It joins the fields in
' a fixed order into Reg41Tx, splits that text into two parts and saves them through oGrrf along
' with separate key columns. A save whose Retorno is true, or any runtime error, goes to
' oErr.CR_TrataErros, whose answer decides between retrying, carrying on or failing. It returns 0
' on success and -1 on failure.
Partial Class f77Grrf
    Inherits VBLibrary.VB6Form

    Private Function fGeraReg41() As Short
        On Error GoTo errTrata

        ' Reset every field to its filler width first, so no value from a previous employee
        ' survives. The day, avos and overtime-count fields are never assigned again below, so
        ' they always go out as these zero strings.
        Reg41.grr41TpReg.Value = "41"
        Reg41.grr41TpInscr.Value = Space(1)
        Reg41.grr41NrInscr.Value = Space(14)
        Reg41.grr41TpInscrTom.Value = Space(1)
        Reg41.grr41NrInscrTom.Value = Space(14)
        Reg41.grr41NrFun.Value = Space(11)
        Reg41.grr41DtAdm.Value = Space(8)
        Reg41.grr41CatTrab.Value = Space(2)
        Reg41.grr41DSaldoSalario.Value = VBLibrary.VB6Methods.String6(2, "0")
        Reg41.grr41VSaldoSalario.Value = VBLibrary.VB6Methods.String6(15, "0")
        Reg41.grr41Avos13Sal.Value = VBLibrary.VB6Methods.String6(2, "0")
        Reg41.grr41V13Sal.Value = VBLibrary.VB6Methods.String6(15, "0")
        Reg41.grr41Avos13SalIndenizado.Value = VBLibrary.VB6Methods.String6(2, "0")
        Reg41.grr41V13SalIndenizado.Value = VBLibrary.VB6Methods.String6(15, "0")
        Reg41.grr41VFerVenc.Value = VBLibrary.VB6Methods.String6(15, "0")
        Reg41.grr41AvosFerProp.Value = VBLibrary.VB6Methods.String6(2, "0")
        Reg41.grr41VFerProp.Value = VBLibrary.VB6Methods.String6(15, "0")
        Reg41.grr41V13SalFerias.Value = VBLibrary.VB6Methods.String6(15, "0")
        Reg41.grr41DiasSalFamilia.Value = VBLibrary.VB6Methods.String6(2, "0")
        Reg41.grr41VSalFamilia.Value = VBLibrary.VB6Methods.String6(15, "0")
        Reg41.grr41VAdcNoturno.Value = VBLibrary.VB6Methods.String6(15, "0")
        Reg41.grr41VComissao.Value = VBLibrary.VB6Methods.String6(15, "0")
        Reg41.grr41VGratificacao.Value = VBLibrary.VB6Methods.String6(15, "0")
        Reg41.grr41QHorasExtras.Value = VBLibrary.VB6Methods.String6(3, "0")
        Reg41.grr41VHorasExtras.Value = VBLibrary.VB6Methods.String6(15, "0")
        Reg41.grr41VAdcInsPeric.Value = VBLibrary.VB6Methods.String6(15, "0")
        Reg41.grr41VDedPrevid.Value = VBLibrary.VB6Methods.String6(15, "0")
        Reg41.grr41VDedPrevid13.Value = VBLibrary.VB6Methods.String6(15, "0")
        Reg41.grr41VDedAdtos.Value = VBLibrary.VB6Methods.String6(15, "0")
        Reg41.grr41VDedIRRF.Value = VBLibrary.VB6Methods.String6(15, "0")
        Reg41.grr41Fill2.Value = Space(53)
        Reg41.grr41FinalLin.Value = "*"

        Reg41.grr41TpReg.Value = "41"

        ' Option 0 of opTpProc takes the class-level tipo_inscr; any other choice takes
        ' tipoFilial.
        If opTpProc(0).Value Then
            Reg41.grr41TpInscr.Value = tipo_inscr
        Else
            Reg41.grr41TpInscr.Value = tipoFilial
        End If

        ' Left-pads the number with zeros and keeps the last 14 characters: "12345" becomes
        ' "00000000012345". A longer value loses its leading characters.
        Reg41.grr41NrInscr.Value = Microsoft.VisualBasic.Right("00000000000000" & inscr_empr, 14)

        ' Only collection types 2 and 3 carry the row's second inscription. Any other type fills
        ' those fields with zeros, so the line width stays the same.
        If dsetgro.Fields("grpTipoRecolhimento").Value = 2 Or dsetgro.Fields("grpTipoRecolhimento").Value = 3 Then
            Reg41.grr41TpInscrTom.Value = dsetgro.Fields("grtTpInscrTom").Value
            Reg41.grr41NrInscrTom.Value = Microsoft.VisualBasic.Right("00000000000000" & dsetgro.Fields("grtInscrTom").Value, 14)
        Else
            Reg41.grr41TpInscrTom.Value = VBLibrary.VB6Methods.String6(1, "0")
            Reg41.grr41NrInscrTom.Value = VBLibrary.VB6Methods.String6(14, "0")
        End If

        ' The 11-placeholder @ mask sizes the PIS column to the width of grr41NrFun.
        Reg41.grr41NrFun.Value = VBLibrary.VB6Methods.Format6(dsetgro.Fields("pfiPISNumeroDigito").Value, "@@@@@@@@@@@", 0, 0)

        ' Builds the admission date as DDMMYYYY: a contract start of 5 March 2010 gives "05", "03"
        ' and 2010, so "05032010". dd, mm and aa are not declared in this method, so they are
        ' shared state of the form.
        dd = Microsoft.VisualBasic.Right("0" & DateAndTime.Day(dsetgro.Fields("pfuDtInicioContrato").Value), 2)
        mm = Microsoft.VisualBasic.Right("0" & Month(dsetgro.Fields("pfuDtInicioContrato").Value), 2)
        aa = Year(dsetgro.Fields("pfuDtInicioContrato").Value)

        Reg41.grr41DtAdm.Value = dd & mm & aa

        Reg41.grr41CatTrab.Value = CategTrab

        ' Each amount is formatted as 13 integer digits, a separator and 2 decimals, 16 characters
        ' in all. The first 13 and last 2 are kept, which drops the separator: 1234.5 gives
        ' "0000000001234.50" and then "000000000123450". The same pattern holds for every SGrupo
        ' value down to SGrupo66V.
        Reg41.grr41VSaldoSalario.Value = Microsoft.VisualBasic.Left(VBLibrary.VB6Methods.Format6(SGrupo51V, "0000000000000.00", 0, 0), 13) & Microsoft.VisualBasic.Right(VBLibrary.VB6Methods.Format6(SGrupo51V, "0000000000000.00", 0, 0), 2)
        Reg41.grr41V13Sal.Value = Microsoft.VisualBasic.Left(VBLibrary.VB6Methods.Format6(SGrupo52V, "0000000000000.00", 0, 0), 13) & Microsoft.VisualBasic.Right(VBLibrary.VB6Methods.Format6(SGrupo52V, "0000000000000.00", 0, 0), 2)
        Reg41.grr41V13SalIndenizado.Value = Microsoft.VisualBasic.Left(VBLibrary.VB6Methods.Format6(SGrupo53V, "0000000000000.00", 0, 0), 13) & Microsoft.VisualBasic.Right(VBLibrary.VB6Methods.Format6(SGrupo53V, "0000000000000.00", 0, 0), 2)
        Reg41.grr41VFerVenc.Value = Microsoft.VisualBasic.Left(VBLibrary.VB6Methods.Format6(SGrupo54V, "0000000000000.00", 0, 0), 13) & Microsoft.VisualBasic.Right(VBLibrary.VB6Methods.Format6(SGrupo54V, "0000000000000.00", 0, 0), 2)
        Reg41.grr41VFerProp.Value = Microsoft.VisualBasic.Left(VBLibrary.VB6Methods.Format6(SGrupo55V, "0000000000000.00", 0, 0), 13) & Microsoft.VisualBasic.Right(VBLibrary.VB6Methods.Format6(SGrupo55V, "0000000000000.00", 0, 0), 2)
        Reg41.grr41V13SalFerias.Value = Microsoft.VisualBasic.Left(VBLibrary.VB6Methods.Format6(SGrupo56V, "0000000000000.00", 0, 0), 13) & Microsoft.VisualBasic.Right(VBLibrary.VB6Methods.Format6(SGrupo56V, "0000000000000.00", 0, 0), 2)
        Reg41.grr41VSalFamilia.Value = Microsoft.VisualBasic.Left(VBLibrary.VB6Methods.Format6(SGrupo57V, "0000000000000.00", 0, 0), 13) & Microsoft.VisualBasic.Right(VBLibrary.VB6Methods.Format6(SGrupo57V, "0000000000000.00", 0, 0), 2)
        Reg41.grr41VAdcNoturno.Value = Microsoft.VisualBasic.Left(VBLibrary.VB6Methods.Format6(SGrupo58V, "0000000000000.00", 0, 0), 13) & Microsoft.VisualBasic.Right(VBLibrary.VB6Methods.Format6(SGrupo58V, "0000000000000.00", 0, 0), 2)
        Reg41.grr41VComissao.Value = Microsoft.VisualBasic.Left(VBLibrary.VB6Methods.Format6(SGrupo59V, "0000000000000.00", 0, 0), 13) & Microsoft.VisualBasic.Right(VBLibrary.VB6Methods.Format6(SGrupo59V, "0000000000000.00", 0, 0), 2)
        Reg41.grr41VGratificacao.Value = Microsoft.VisualBasic.Left(VBLibrary.VB6Methods.Format6(SGrupo60V, "0000000000000.00", 0, 0), 13) & Microsoft.VisualBasic.Right(VBLibrary.VB6Methods.Format6(SGrupo60V, "0000000000000.00", 0, 0), 2)
        Reg41.grr41VHorasExtras.Value = Microsoft.VisualBasic.Left(VBLibrary.VB6Methods.Format6(SGrupo61V, "0000000000000.00", 0, 0), 13) & Microsoft.VisualBasic.Right(VBLibrary.VB6Methods.Format6(SGrupo61V, "0000000000000.00", 0, 0), 2)
        Reg41.grr41VAdcInsPeric.Value = Microsoft.VisualBasic.Left(VBLibrary.VB6Methods.Format6(SGrupo62V, "0000000000000.00", 0, 0), 13) & Microsoft.VisualBasic.Right(VBLibrary.VB6Methods.Format6(SGrupo62V, "0000000000000.00", 0, 0), 2)
        Reg41.grr41VDedPrevid.Value = Microsoft.VisualBasic.Left(VBLibrary.VB6Methods.Format6(SGrupo63V, "0000000000000.00", 0, 0), 13) & Microsoft.VisualBasic.Right(VBLibrary.VB6Methods.Format6(SGrupo63V, "0000000000000.00", 0, 0), 2)
        Reg41.grr41VDedPrevid13.Value = Microsoft.VisualBasic.Left(VBLibrary.VB6Methods.Format6(SGrupo64V, "0000000000000.00", 0, 0), 13) & Microsoft.VisualBasic.Right(VBLibrary.VB6Methods.Format6(SGrupo64V, "0000000000000.00", 0, 0), 2)
        Reg41.grr41VDedAdtos.Value = Microsoft.VisualBasic.Left(VBLibrary.VB6Methods.Format6(SGrupo65V, "0000000000000.00", 0, 0), 13) & Microsoft.VisualBasic.Right(VBLibrary.VB6Methods.Format6(SGrupo65V, "0000000000000.00", 0, 0), 2)
        Reg41.grr41VDedIRRF.Value = Microsoft.VisualBasic.Left(VBLibrary.VB6Methods.Format6(SGrupo66V, "0000000000000.00", 0, 0), 13) & Microsoft.VisualBasic.Right(VBLibrary.VB6Methods.Format6(SGrupo66V, "0000000000000.00", 0, 0), 2)

        ' Filler and the "*" end mark are set again so the tail of the line is fixed just before
        ' the join.
        Reg41.grr41Fill2.Value = Space(53)
        Reg41.grr41FinalLin.Value = "*"

        ' The concatenation order is the record layout. Each field's position depends on the
        ' widths of all the fields before it, so reordering or resizing a field shifts everything
        ' after it.
        Reg41Tx = Reg41.grr41TpReg.Value & Reg41.grr41TpInscr.Value & Reg41.grr41NrInscr.Value
        Reg41Tx &= Reg41.grr41TpInscrTom.Value & Reg41.grr41NrInscrTom.Value & Reg41.grr41NrFun.Value

        Reg41Tx &= Reg41.grr41DtAdm.Value & Reg41.grr41CatTrab.Value & Reg41.grr41DSaldoSalario.Value
        Reg41Tx &= Reg41.grr41VSaldoSalario.Value
        Reg41Tx &= Reg41.grr41Avos13Sal.Value & Reg41.grr41V13Sal.Value & Reg41.grr41Avos13SalIndenizado.Value
        Reg41Tx &= Reg41.grr41V13SalIndenizado.Value & Reg41.grr41VFerVenc.Value
        Reg41Tx &= Reg41.grr41AvosFerProp.Value & Reg41.grr41VFerProp.Value & Reg41.grr41V13SalFerias.Value
        Reg41Tx &= Reg41.grr41DiasSalFamilia.Value & Reg41.grr41VSalFamilia.Value
        Reg41Tx &= Reg41.grr41VAdcNoturno.Value & Reg41.grr41VComissao.Value & Reg41.grr41VGratificacao.Value
        Reg41Tx &= Reg41.grr41QHorasExtras.Value & Reg41.grr41VHorasExtras.Value
        Reg41Tx &= Reg41.grr41VAdcInsPeric.Value & Reg41.grr41VDedPrevid.Value
        Reg41Tx &= Reg41.grr41VDedPrevid13.Value & Reg41.grr41VDedAdtos.Value & Reg41.grr41VDedIRRF.Value
        Reg41Tx &= Reg41.grr41Fill2.Value & Reg41.grr41FinalLin.Value

        ' The key columns are stored next to the raw text. TpEmp and the admission, PIS and
        ' category values reuse the fields just built, so they match the text exactly.
        With oGrrf
            .CodEmpresa = sCodEmp
            .TpEmp = Reg41.grr41TpInscr.Value
            .Inscr = Microsoft.VisualBasic.Right("00000000000000" & inscr_empr, 14)
            ' This repeats the collection-type test from above. Unlike the text field, the unused
            ' second-inscription type is stored as the number 0.
            If dsetgro.Fields("grpTipoRecolhimento").Value = 2 Or dsetgro.Fields("grpTipoRecolhimento").Value = 3 Then
                .TpTom = dsetgro.Fields("grtTpInscrTom").Value
                .InscrTom = Microsoft.VisualBasic.Right("00000000000000" & dsetgro.Fields("grtInscrTom").Value, 14)
            Else
                .TpTom = 0
                .InscrTom = VBLibrary.VB6Methods.String6(14, "0")
            End If
            .AgrupReg = 3
            .PisPasep = Reg41.grr41NrFun.Value
            .Admissao = Reg41.grr41DtAdm.Value
            .CategTrab = Reg41.grr41CatTrab.Value
            .TpReg = "41"
            .NrReg = "0"
            ' The line is stored in two columns: characters 1 to 250 go in Parte1, and the next
            ' 110 characters, 251 to 360, go in Parte2.
            .Parte1 = Microsoft.VisualBasic.Left(Reg41Tx, 250)
            .Parte2 = Mid(Reg41Tx, 251, 110)
' The retry answer below jumps back to this label, so Salva runs again with the same oGrrf values.
SalvaReg:
            .Salva()
            ' A true Retorno from Salva reaches the same retry or ignore prompt as a runtime
            ' error. Retry saves again, ignore carries on, any other answer returns -1.
            If .Retorno Then
                Select Case oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "grrf-Reg41 - Matr: " & dsetgro.Fields("pesMatrExterna").Value)
                    Case vbRetry
                        GoTo SalvaReg
                    Case vbIgnore
                    Case Else
                        fGeraReg41 = -1
                        Exit Function
                End Select
            End If
        End With
        ' Reached only after a save that returned false or whose failure was ignored.
        fGeraReg41 = 0
        Exit Function
errTrata:
        ' Retry re-runs the statement that raised the error. Ignore continues with the next
        ' statement, so a failed assignment leaves its field at the value it already had. Any
        ' other answer falls through and returns -1.
        Select Case oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "grrf-Reg41 - Matr: " & dsetgro.Fields("pesMatrExterna").Value)
            Case vbRetry
                Resume
            Case vbIgnore
                Resume Next
        End Select
        fGeraReg41 = -1
        Exit Function
    End Function

End Class
