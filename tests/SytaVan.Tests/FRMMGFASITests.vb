''' <summary>
''' Checks the phase list FRMMGFASI of article FAS1 against the artfasi table, which is seeded with
''' phases 1 and 2 using lavorazioni 10 and 20. Apri opens the form with a caller, a colour and
''' dPar1 = 3. Righe reads the rows on screen, and Descr reads a phase's description straight from
''' the database, so each test can compare the screen with what was actually written. Zoom drives
''' the lookup button through oApp.Zoom, which picks the row the test wants. The remaining tests
''' cover numbering, validation, deletion checks, restore, the linked progressive windows, licence
''' checks and help.
''' </summary>
Public Class FRMMGFASITests
    Implements IDisposable

    Private ReadOnly oApp As New TestApp

    Public Sub New()
        oApp.Sql("DELETE FROM artfasi; DELETE FROM artmaga; DELETE FROM barcode; DELETE FROM artpro; DELETE FROM artprox; DELETE FROM tablavo; DELETE FROM artico")
        oApp.Sql("INSERT INTO artico (codditt, ar_codart, ar_descr) VALUES ('PROVA', 'FAS1', 'Giacca'), ('PROVA', 'FAS1R', 'Giacca rossa')")
        oApp.Sql("INSERT INTO tablavo (codditt, tb_codlavo, tb_deslavo) VALUES ('PROVA', 10, 'Taglio'), ('PROVA', 20, 'Cucitura')")
        oApp.Sql("INSERT INTO artfasi (codditt, af_codart, af_fase, af_descr, af_codlavo) VALUES ('PROVA', 'FAS1', 1, 'Taglio tessuto', 10), ('PROVA', 'FAS1', 2, 'Cucitura maniche', 20)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList() : f.Dispose() : Next
    End Sub

    Private Function Apri(Optional ByVal strParent As String = "", Optional ByVal strColore As String = "") As FRMMGFASI
        ' strPar3 is a colour suffix. It is appended to the article code when the progressive
        ' windows are opened, so "FAS1" with "R" becomes FAS1R.
        Return oApp.Apri(Of FRMMGFASI)(New CLE__CLDP With {.strPar1 = strParent, .strPar2 = "FAS1", .strPar3 = strColore, .dPar1 = 3})
    End Function

    Private Function Righe(ByVal frm As FRMMGFASI) As DataTable
        Return frm.dsFasi.Tables("ARTFASI")
    End Function

    Private Function Descr(ByVal nFase As Integer) As String
        Dim dt As DataTable = oApp.Sql("SELECT af_descr FROM artfasi WHERE codditt = 'PROVA' AND af_codart = 'FAS1' AND af_fase = @p0", nFase)
        ' Returns Nothing when the phase row is absent, which lets a test confirm that a deletion
        ' reached the database.
        Return If(dt.Rows.Count = 0, Nothing, CStr(dt.Rows(0)!af_descr))
    End Function

    Private Sub Zoom(ByVal frm As FRMMGFASI, ByVal strColonna As String, ByVal strScelta As String)
        frm.ActiveControl = frm.grFasi
        frm.grvFasi.FocusedColumn = frm.grvFasi.Columns(strColonna)
        ' The choice is placed unquoted into a DataTable.Select filter on the first column, so it
        ' must be a numeric literal such as "20". FirstOrDefault yields Nothing when no row
        ' matches.
        oApp.Zoom = Function(dt) dt.Select(dt.Columns(0).ColumnName & " = " & strScelta).FirstOrDefault()
        frm.tlbZoom.PerformClick()
    End Sub

    <Fact>
    Public Sub Apri_MostraLeFasiConLavorazioneDecodificataEBudgetNascosto()
        Dim frm As FRMMGFASI = Apri()
        Dim dt As DataTable = Righe(frm)
        ' Rows load in phase order, and each lavorazione code is decoded through tablavo: 20 reads
        ' as Cucitura.
        Assert.Equal({1, 2}, dt.Rows.Cast(Of DataRow).Select(Function(r) CInt(r!af_fase)).ToArray())
        Assert.Equal("Cucitura", dt.Rows(1)!xx_codlavo)
        Assert.Equal(0, frm.oMenu.ModuliSupDittaDitt("PROVA"))
        ' With ModuliSupDittaDitt returning 0 for the company, the four columns checked here are
        ' all hidden.
        Assert.False(frm.af_coddica.Visible Or frm.af_coddicv.Visible Or frm.af_codtcdc.Visible Or frm.xx_codtcdc.Visible)
        Assert.False(frm.af_fase.Enabled)
    End Sub

    <Fact>
    Public Sub Nuovo_NumeraLaFaseDaSolaESalva()
        Dim frm As FRMMGFASI = Apri()
        frm.tlbNuovo.PerformClick()
        Dim dr As DataRow = frm.grvFasi.NTSGetCurrentDataRow()
        ' The new phase is the highest existing one plus one, so 2 + 1 = 3. Company and article
        ' come from the caller, and af_makebuy starts as a single space.
        Assert.Equal(3, CInt(dr!af_fase))
        Assert.Equal("PROVA", dr!codditt)
        Assert.Equal("FAS1", dr!af_codart)
        Assert.Equal(" ", dr!af_makebuy)
        frm.grvFasi.SetFocusedRowCellValue(frm.af_descr, "Stiro")
        frm.tlbSalva.PerformClick()
        Dim db As DataTable = oApp.Sql("SELECT af_descr, af_opnome, af_ultagg FROM artfasi WHERE af_codart = 'FAS1' AND af_fase = 3")
        Assert.Equal("Stiro", db.Rows(0)!af_descr)
        ' Saving stamps the operator and the update time, then leaves the grid with no pending
        ' change.
        Assert.Equal("tester", db.Rows(0)!af_opnome)
        Assert.False(IsDBNull(db.Rows(0)!af_ultagg))
        Assert.False(frm.oCleArmd.FasiRecordIsChanged())
    End Sub

    <Fact>
    Public Sub FaseSvuotata_ObbligatoriaNonSalva()
        Dim frm As FRMMGFASI = Apri()
        Dim g As DataGridView = frm.grFasi.Grid
        frm.grvFasi.FocusRow(2)
        ' The values are typed through the grid's own editing control rather than set on the
        ' DataRow, so the form's cell handling runs as it would for a user.
        For Each oCella In {New With {.col = frm.af_descr, .testo = "Stiro"}, New With {.col = frm.af_fase, .testo = ""}}
            frm.grvFasi.FocusedColumn = oCella.col
            g.BeginEdit(True)
            g.EditingControl.Text = oCella.testo
            g.EndEdit()
        Next
        ' Clearing the phase cell stores DBNull, not 0 or an empty string, and that is what
        ' triggers the required-field check.
        Assert.True(IsDBNull(frm.grvFasi.NTSGetCurrentDataRow()!af_fase))
        frm.tlbSalva.PerformClick()
        Assert.True(oApp.Detto("Il campo 'Fase' è obbligatorio."))
        Assert.Equal(0, oApp.Sql("SELECT * FROM artfasi WHERE af_descr = 'Stiro'").Rows.Count)
    End Sub

    <Fact>
    Public Sub Nuovo_PrendeLaFaseOltreLaPiuAltaDelloSchermoEDelDatabase()
        Dim frm As FRMMGFASI = Apri()
        ' Phase 7 is added behind the form's back, and phase 30 belongs to another article. The
        ' next number must be max(2 on screen, 7 in the database) + 1 = 8, with ALTRO's 30
        ' ignored.
        oApp.Sql("INSERT INTO artfasi (codditt, af_codart, af_fase) VALUES ('PROVA', 'FAS1', 7), ('PROVA', 'ALTRO', 30)")
        frm.tlbNuovo.PerformClick()
        Assert.Equal(8, CInt(frm.grvFasi.NTSGetCurrentDataRow()!af_fase))
        ' Leaving the new row for another new one saves it first; one left untouched is dropped.
        frm.grvFasi.SetFocusedRowCellValue(frm.af_descr, "Lavaggio")
        frm.tlbNuovo.PerformClick()
        Assert.Equal(9, CInt(frm.grvFasi.NTSGetCurrentDataRow()!af_fase))
        Assert.Equal("Lavaggio", Descr(8))
        frm.tlbEsci.PerformClick()
        Assert.False(frm.Visible)
        ' Phase 9 was never edited, so exiting discards it instead of saving it.
        Assert.Equal(0, oApp.Sql("SELECT * FROM artfasi WHERE af_codart = 'FAS1' AND af_fase = 9").Rows.Count)
    End Sub

    <Fact>
    Public Sub Salva_ModificaSalvataLasciandoLaRigaEdEsci()
        Dim frm As FRMMGFASI = Apri()
        frm.grvFasi.FocusRow(0)
        frm.grvFasi.SetFocusedRowCellValue(frm.af_descr, "Taglio laser")
        frm.grvFasi.FocusRow(1)
        ' Moving the focus to another row is enough to write the row being left.
        Assert.Equal("Taglio laser", Descr(1))
        frm.grvFasi.SetFocusedRowCellValue(frm.af_descr, "Cucitura a mano")
        frm.tlbEsci.PerformClick()
        Assert.Equal("Cucitura a mano", Descr(2))
        Assert.False(frm.Visible)
    End Sub

    <Fact>
    Public Sub Salva_RifiutaCioCheLaTabellaNonPuoTenere()
        Dim frm As FRMMGFASI = Apri()
        ' Each case is applied to phase 2 and must be refused with the given message. The limits
        ' are a duplicate phase, a phase not above zero, af_livmindb outside 0 to 999, and an
        ' af_fcorrlt that is too large.
        Dim casi As New List(Of Tuple(Of String, Object, String)) From {
            Tuple.Create("af_fase", CObj(1), "La fase 1 è già presente"),
            Tuple.Create("af_fase", CObj(0), "maggiore di zero"),
            Tuple.Create("af_livmindb", CObj(1000), "Liv.Min.DB deve essere compreso tra 0 e 999"),
            Tuple.Create("af_fcorrlt", CObj(10000D), "Fattore Correz. L.T. deve essere compreso")}
        For Each c In casi
            frm.grvFasi.FocusRow(1)
            frm.grvFasi.SetFocusedRowCellValue(frm.grvFasi.Columns(c.Item1), c.Item2)
            oApp.Messaggi.Clear()
            frm.tlbSalva.PerformClick()
            Assert.True(oApp.Detto(c.Item3), c.Item3)
            ' A refused save leaves the row marked as changed; FasiRipristina then undoes it
            ' before the next case.
            Assert.True(frm.oCleArmd.FasiRecordIsChanged())
            frm.oCleArmd.FasiRipristina(1, "")
        Next
        ' Both seeded rows still hold zero in both limited columns, which shows that no refused
        ' value reached the table.
        Assert.Equal(2, CInt(oApp.Sql("SELECT COUNT(*) FROM artfasi WHERE af_codart = 'FAS1' AND af_livmindb = 0 AND af_fcorrlt = 0").Rows(0)(0)))
        ' A refused save keeps the form open when it is closed.
        frm.grvFasi.SetFocusedRowCellValue(frm.af_rrfence, -1)
        frm.Close()
        Assert.True(frm.Visible)
        ' An empty phase is asked for before anything is saved.
        frm.grvFasi.SetFocusedRowCellValue(frm.af_fase, DBNull.Value)
        frm.tlbSalva.PerformClick()
        Assert.True(oApp.Detto("Il campo 'Fase' è obbligatorio."))
    End Sub

    <Fact>
    Public Sub Cancella_EliminaLaFaseNonUsata()
        Dim frm As FRMMGFASI = Apri()
        frm.grvFasi.FocusRow(1)
        frm.tlbCancella.PerformClick()
        Assert.Null(Descr(2))
        Assert.Equal(1, Righe(frm).Rows.Count)
        Assert.True(oApp.Detto("Confermi la cancellazione della riga?"))
    End Sub

    <Fact>
    Public Sub Cancella_RifiutataPerFaseUsataDallArticolo()
        ' Phase 1 is used by FAS1 in artmaga, and phase 2 by FAS1's barcode 8001. Both deletions
        ' must be refused with the table named, and no confirmation is asked.
        oApp.Sql("INSERT INTO artmaga (codditt, am_codart, am_codmaga, am_fase) VALUES ('PROVA', 'FAS1', 1, 1), ('PROVA', 'ALTRO', 1, 2)")
        oApp.Sql("INSERT INTO barcode (codditt, bc_code, bc_codart, bc_fase) VALUES ('PROVA', '8001', 'FAS1', 2)")
        Dim frm As FRMMGFASI = Apri()
        frm.grvFasi.FocusRow(0)
        frm.tlbCancella.PerformClick()
        Assert.True(oApp.Detto("Impossibile cancellare la fase 1: è utilizzata in Articoli/Magazzini."))
        frm.grvFasi.FocusRow(1)
        frm.tlbCancella.PerformClick()
        Assert.True(oApp.Detto("Impossibile cancellare la fase 2: è utilizzata in Barcode."))
        Assert.NotNull(Descr(1))
        Assert.NotNull(Descr(2))
        Assert.False(oApp.Detto("Confermi la cancellazione"))
        oApp.Sql("DELETE FROM artmaga; DELETE FROM barcode; INSERT INTO artpro (codditt, ap_codart, ap_magaz, ap_fase) VALUES ('PROVA', 'FAS1', 1, 1); INSERT INTO artprox (codditt, apx_codart, apx_fase) VALUES ('PROVA', 'FAS1', 2)")
        ' After those uses are replaced with artpro and artprox rows, TestPreCancella is called
        ' directly. It returns False and names the progressive table that holds the phase.
        Assert.False(frm.oCleArmd.TestPreCancella(Righe(frm).Rows(0)))
        Assert.True(oApp.Detto("utilizzata in Progressivi articolo."))
        Assert.False(frm.oCleArmd.TestPreCancella(Righe(frm).Rows(1)))
        Assert.True(oApp.Detto("utilizzata in Progressivi totali articolo."))
    End Sub

    <Fact>
    Public Sub Ripristina_RimetteLaRigaONeTogliLaNuova()
        Dim frm As FRMMGFASI = Apri()
        frm.grvFasi.FocusRow(0)
        frm.grvFasi.SetFocusedRowCellValue(frm.af_codlavo, 20)
        ' Setting the code decodes it at once, before any save.
        Assert.Equal("Cucitura", frm.grvFasi.NTSGetCurrentDataRow()!xx_codlavo)
        frm.tlbRipristina.PerformClick()
        Assert.Equal(10, CInt(Righe(frm).Rows(0)!af_codlavo))
        Assert.Equal("Taglio", Righe(frm).Rows(0)!xx_codlavo)
        frm.tlbNuovo.PerformClick()
        ' Restoring a new row removes it instead of blanking it, so the grid is back to the two
        ' saved phases.
        frm.tlbRipristina.PerformClick()
        Assert.Equal(2, Righe(frm).Rows.Count)
        Assert.False(frm.oCleArmd.FasiRecordIsChanged())
    End Sub

    <Fact>
    Public Sub Lavorazione_ZoomDecodificaERifiutaIlCodiceInesistente()
        Dim frm As FRMMGFASI = Apri()
        frm.grvFasi.FocusRow(0)
        Zoom(frm, "af_codlavo", "20")
        ' The lookup for af_codlavo is the one announced as "Tabella 190". After the choice, both
        ' the code and its description are set on the row.
        Assert.True(oApp.Detto("ZOOM:Tabella 190"))
        Assert.Equal(20, CInt(Righe(frm).Rows(0)!af_codlavo))
        Assert.Equal("Cucitura", Righe(frm).Rows(0)!xx_codlavo)
        frm.grvFasi.SetFocusedRowCellValue(frm.af_codlavo, 99)
        ' An unknown code is rejected with a message, and the cell keeps the previous valid value
        ' 20.
        Assert.True(oApp.Detto("Codice lavorazione 99 inesistente."))
        Assert.Equal(20, CInt(Righe(frm).Rows(0)!af_codlavo))
    End Sub

    <Fact>
    Public Sub Fase_ZoomSulleFasiDellArticolo()
        oApp.Sql("INSERT INTO artfasi (codditt, af_codart, af_fase) VALUES ('PROVA', 'ALTRO', 5)")
        Dim frm As FRMMGFASI = Apri()
        frm.tlbNuovo.PerformClick()
        Dim nRighe As Integer = 0
        frm.ActiveControl = frm.grFasi
        frm.grvFasi.FocusedColumn = frm.af_fase
        oApp.Zoom = Function(dt)
                        nRighe = dt.Rows.Count
                        ' The lookup lists only FAS1's phases, so ALTRO's phase 5 is left out. The
                        ' second row picked here is phase 2.
                        Return dt.Rows(1)
                    End Function
        frm.tlbZoom.PerformClick()
        Assert.True(oApp.Detto("ZOOM:ZOOMARTFASI"))
        Assert.Equal(2, nRighe)
        Assert.Equal(2, CInt(frm.grvFasi.NTSGetCurrentDataRow()!af_fase))
    End Sub

    <Fact>
    Public Sub Progressivi_ApreFRMMGHLAPPerArticoloColoreEFaseDopoIlSalvataggio()
        Dim frm As FRMMGFASI = Apri("BNTCARTV", "R")
        frm.grvFasi.FocusRow(1)
        frm.grvFasi.SetFocusedRowCellValue(frm.af_descr, "Cucitura rossa")
        frm.tlbProgressivi.PerformClick()
        ' The pending description is saved before the progressive window opens.
        Assert.Equal("Cucitura rossa", Descr(2))
        ' The window is read as Object so that oCallParams is reached through late binding.
        Dim hlap As Object = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = "FRMMGHLAP")
        Assert.NotNull(hlap)
        Assert.Equal("BNTCARTV", hlap.oCallParams.strPar1)
        Assert.Equal("FAS1R", hlap.oCallParams.strPar2)
        ' FRMMGHLAP receives the caller, the article with its colour suffix, and the focused phase
        ' as dPar1.
        Assert.Equal(2D, hlap.oCallParams.dPar1)
    End Sub

    <Fact>
    Public Sub ProgressiviTotali_ApreFRMMGHLATConQuantitaEFase()
        Dim frm As FRMMGFASI = Apri("BNTCARTV", "R")
        frm.grvFasi.FocusRow(1)
        frm.tlbProgressiviTotali.PerformClick()
        Dim hlat As Object = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = "FRMMGHLAT")
        Assert.NotNull(hlat)
        Assert.Equal("BNTCARTV", hlat.oCallParams.strPar1)
        Assert.Equal("FAS1R", hlat.oCallParams.strPar2)
        ' FRMMGHLAT receives the form's own dPar1 (3) as dPar1 and the focused phase (2) as dPar2.
        Assert.Equal(3D, hlat.oCallParams.dPar1)
        Assert.Equal(2D, hlat.oCallParams.dPar2)
    End Sub

    <Fact>
    Public Sub Progressivi_SpentiDalTecnicoSenzaColore()
        Dim frm As FRMMGFASI = Apri("BNTCARTV", "")
        ' Opened from BNTCARTV without a colour, both progressive buttons are disabled. From
        ' BNMGARTI without a colour, they stay enabled.
        Assert.False(frm.tlbProgressivi.Enabled)
        Assert.False(frm.tlbProgressiviTotali.Enabled)
        frm.Dispose()
        frm = Apri("BNMGARTI", "")
        Assert.True(frm.tlbProgressivi.Enabled And frm.tlbProgressiviTotali.Enabled)
    End Sub

    <Fact>
    Public Sub Qualita_ModuloNonAbilitatoDallaLicenza()
        Dim frm As FRMMGFASI = Apri()
        Assert.Equal(0, frm.oMenu.ModuliDittaDitt("PROVA"))
        frm.tlbQualità.PerformClick()
        ' When ModuliDittaDitt returns 0, the quality button only shows the licence message and
        ' never opens FRMSQCOQU.
        Assert.True(oApp.Detto("INFO:Modulo Sistema Qualità non abilitato." & vbCrLf & "Impossibile continuare."))
        Assert.False(oApp.Detto("FRMSQCOQU"))
    End Sub

    <Fact>
    Public Sub Guida_F1ApreLaGuidaDellaForm()
        Dim frm As FRMMGFASI = Apri()
        ' The button sends F1 to the active window (under X11 only a window manager says which it
        ' is); the key then reaches the form's key handling.
        frm.tlbGuida.PerformClick()
        ' &H100 is the Windows WM_KEYDOWN message, carrying F1 as its key code and sent from the
        ' grid's handle.
        frm.PreProcessMessage(Message.Create(frm.grFasi.Handle, &H100, New IntPtr(Keys.F1), IntPtr.Zero))
        Assert.True(oApp.Detto("Guida non disponibile"))
        ' The help request names the form's page, FRMMGFASI.html, even though no help is
        ' available.
        Assert.True(oApp.Detto("FRMMGFASI.html"))
    End Sub
End Class
