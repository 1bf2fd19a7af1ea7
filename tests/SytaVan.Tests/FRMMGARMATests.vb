''' <summary>
''' Drives the FRMMGARMA grid of per-warehouse rows for article ART1 through toolbar buttons and
''' grid focus, then checks the form's dataset, the artmaga table and the messages TestApp recorded.
''' The constructor rebuilds the same data before every test. Apri opens the form with the caller,
''' phases flag and last phase given, and Righe reads artmaga back without going through the form.
''' Saving is reached through the Salva button, Salva(), leaving a changed row and Esci, and each
''' route is checked.
''' </summary>
Public Class FRMMGARMATests
    Implements IDisposable

    Private ReadOnly oApp As New TestApp

    Public Sub New()
        oApp.Sql("DELETE FROM artmaga; DELETE FROM artfasi; DELETE FROM tabmaga; DELETE FROM artico; UPDATE busrelease SET rel_maior = 15, rel_pers = ''")
        oApp.Sql("INSERT INTO artico (codditt, ar_codart, ar_descr) VALUES ('PROVA', 'ART1', 'Articolo')")
        oApp.Sql("INSERT INTO tabmaga VALUES ('PROVA', 1, 'Sede'), ('PROVA', 2, 'Filiale'), ('PROVA', 3, 'Deposito')")
        oApp.Sql("INSERT INTO artfasi (codditt, af_codart, af_fase, af_descr) VALUES ('PROVA', 'ART1', 1, 'Taglio'), ('PROVA', 'ART1', 2, 'Cucitura')")
        ' The single starting row is warehouse 1, phase 0, minimum stock 5. Tests revert to 5 and
        ' treat warehouse 1 as a duplicate, and with only warehouses 1 to 3 in tabmaga, warehouse
        ' 9 counts as unknown.
        oApp.Sql("INSERT INTO artmaga (codditt, am_codart, am_codmaga, am_fase, am_scomin) VALUES ('PROVA', 'ART1', 1, 0, 5)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList() : f.Dispose() : Next
    End Sub

    Private Function Apri(Optional ByVal strParent As String = "", Optional ByVal bFasi As Boolean = False, Optional ByVal strUltfase As String = "") As FRMMGARMA
        ' strPar1 carries the calling program, strPar3 the article, bPar1 turns phases mode on and
        ' strPar2 holds the last phase as text.
        Return oApp.Apri(Of FRMMGARMA)(New CLE__CLDP With {.strPar1 = strParent, .strPar3 = "ART1", .bPar1 = bFasi, .strPar2 = strUltfase})
    End Function

    Private Function Righe() As DataTable
        ' Rows are ordered by warehouse then phase, so after warehouse 2 or 3 is added the new row
        ' is Rows(1).
        Return oApp.Sql("SELECT * FROM artmaga WHERE am_codart = 'ART1' ORDER BY am_codmaga, am_fase")
    End Function

    ''' <summary>A new row with the warehouse given, left focused.</summary>
    Private Sub NuovaRiga(ByVal frm As FRMMGARMA, ByVal nMaga As Object)
        frm.tlbNuovo.PerformClick()
        frm.grvArma.FocusedColumn = frm.am_codmaga
        ' Passing Nothing leaves the warehouse empty so the mandatory-field check can be reached.
        If nMaga IsNot Nothing Then frm.grvArma.SetFocusedRowCellValue(frm.am_codmaga, nMaga)
    End Sub

    <Fact>
    Public Sub Apri_RigheDellArticoloConMagazzinoDecodificato()
        Dim frm As FRMMGARMA = Apri()
        Dim dt As DataTable = frm.dsArma.Tables("ARTMAGA")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("Sede", dt.Rows(0)!xx_codmaga)
        ' The grid has one more row than the table: the empty bottom row for a new record, which
        ' the Zoom test types into.
        Assert.Equal(2, frm.grArma.Grid.Rows.Count)
        ' On a saved row the warehouse key is locked. It opens only on a new row, which is checked
        ' after tlbNuovo and again after moving off and back.
        Assert.False(frm.am_codmaga.Enabled)
        Assert.False(frm.tlbRecordDispVariante.Visible)
    End Sub

    <Fact>
    Public Sub UltimaFaseZero_ChiudeConMessaggio()
        Dim frm As FRMMGARMA = Apri(bFasi:=True, strUltfase:="0")
        Assert.True(oApp.Detto("Impostare l'ultima fase in anagrafica articoli."))
        Assert.False(frm.Visible)
        Assert.True(Apri(bFasi:=True, strUltfase:="2").CheckUltfase())
    End Sub

    <Fact>
    Public Sub Nuovo_SalvaDaToolbar()
        Dim frm As FRMMGARMA = Apri()
        NuovaRiga(frm, 2)
        Assert.True(frm.am_codmaga.Enabled)
        frm.grvArma.FocusedColumn = frm.am_scomin
        ' EditingValue changes the cell while it is still in edit, so the saved 7 shows that the
        ' Salva button commits the pending edit.
        frm.grvArma.EditingValue = 7
        frm.tlbSalva.PerformClick()
        Dim dt As DataTable = Righe()
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal(7D, CDec(dt.Rows(1)!am_scomin))
        Assert.Equal("PROVA", dt.Rows(1)!codditt)
        Assert.Equal("Filiale", frm.dsArma.Tables("ARTMAGA").Rows(1)!xx_codmaga)
        frm.grvArma.FocusRow(0)
        frm.grvArma.FocusRow(1)
        Assert.False(frm.am_codmaga.Enabled)
    End Sub

    <Fact>
    Public Sub LasciareLaRigaModificata_LaSalva()
        Dim frm As FRMMGARMA = Apri()
        NuovaRiga(frm, 3)
        ' Only focus moving away, with no save call, is expected to write the warehouse 3 row.
        frm.grvArma.FocusRow(0)
        Assert.Equal(2, Righe().Rows.Count)
    End Sub

    <Fact>
    Public Sub Salva_RifiutaMagazzinoMancanteInesistenteDuplicato()
        Dim frm As FRMMGARMA = Apri()
        NuovaRiga(frm, Nothing)
        ' The refusals come in order: empty warehouse, warehouse 9 missing from tabmaga, then
        ' warehouse 1 already used with phase 0. None of them reaches the database.
        frm.grvArma.SetFocusedRowCellValue(frm.am_scomin, 1)
        frm.tlbSalva.PerformClick()
        Assert.True(oApp.Detto("'Codice magazzino' è obbligatorio"))
        frm.grvArma.SetFocusedRowCellValue(frm.am_codmaga, 9)
        Assert.False(frm.Salva())
        Assert.True(oApp.Detto("Codice magazzino 9 inesistente."))
        frm.grvArma.SetFocusedRowCellValue(frm.am_codmaga, 1)
        Assert.False(frm.Salva())
        Assert.True(oApp.Detto("è già presente"))
        Assert.Equal(1, Righe().Rows.Count)
    End Sub

    <Fact>
    Public Sub Salva_RispostaNoRipristinaCancelResta()
        Dim frm As FRMMGARMA = Apri()
        frm.grvArma.FocusedColumn = frm.am_scomin
        frm.grvArma.EditingValue = 9
        ' Risposte answers the save question. Cancel returns False and keeps the edited 9, while
        ' No returns True, restores 5 and writes nothing new.
        oApp.Risposte.Enqueue(DialogResult.Cancel)
        Assert.False(frm.Salva())
        Assert.Equal(9D, CDec(frm.dsArma.Tables("ARTMAGA").Rows(0)!am_scomin))
        oApp.Risposte.Enqueue(DialogResult.No)
        Assert.True(frm.Salva())
        Assert.Equal(5D, CDec(frm.dsArma.Tables("ARTMAGA").Rows(0)!am_scomin))
        Assert.Equal(5D, CDec(Righe().Rows(0)!am_scomin))
    End Sub

    <Fact>
    Public Sub Digitato_FuoriIntervalloOIlleggibileRifiutato()
        Dim frm As FRMMGARMA = Apri()
        Dim g As DataGridView = frm.grArma.Grid
        ' '1,000' is expected to give the 0 to 999 range message and 'abc' the unreadable-value
        ' message. Only 12 reaches the row, and each time the cell leaves edit mode.
        For Each strValore As String In {"1,000", "abc", "12"}
            frm.grvArma.FocusedColumn = frm.am_ggragg
            g.BeginEdit(True)
            g.EditingControl.Text = strValore
            g.EndEdit()
            Assert.False(g.IsCurrentCellInEditMode)
        Next
        Assert.True(oApp.Detto("'Giorni Raggr.' deve essere compreso tra 0 e 999"))
        Assert.True(oApp.Detto("Il valore di 'Giorni Raggr.' non è valido."))
        Assert.Equal(12, frm.dsArma.Tables("ARTMAGA").Rows(0)!am_ggragg)
    End Sub

    <Fact>
    Public Sub PoliticaSenzaScortaMinima_Avvisa()
        Dim frm As FRMMGARMA = Apri()
        frm.grvArma.SetFocusedRowCellValue(frm.am_polriord, "M")
        frm.grvArma.SetFocusedRowCellValue(frm.am_scomin, 0)
        ' Policy M with minimum stock 0 only warns: Salva still returns True and writes the
        ' policy.
        Assert.True(frm.Salva())
        Assert.True(oApp.Detto("indicare la scorta minima"))
        Assert.Equal("M", Righe().Rows(0)!am_polriord)
    End Sub

    <Fact>
    Public Sub Cancella_TogliLaRigaDalDatabase()
        oApp.Sql("INSERT INTO artmaga (codditt, am_codart, am_codmaga, am_fase) VALUES ('PROVA', 'ART1', 2, 0)")
        Dim frm As FRMMGARMA = Apri()
        frm.grvArma.FocusRow(1)
        frm.tlbCancella.PerformClick()
        Dim dt As DataTable = Righe()
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(1, dt.Rows(0)!am_codmaga)
    End Sub

    <Fact>
    Public Sub Ripristina_RigaModificata()
        Dim frm As FRMMGARMA = Apri()
        frm.grvArma.SetFocusedRowCellValue(frm.am_scomin, 11)
        frm.tlbRipristina.PerformClick()
        Assert.Equal(5D, CDec(frm.dsArma.Tables("ARTMAGA").Rows(0)!am_scomin))
        Assert.False(frm.oCleArmd.ArmaRecordIsChanged)
    End Sub

    <Fact>
    Public Sub Zoom_MagazzinoEFase()
        Dim frm As FRMMGARMA = Apri(bFasi:=True, strUltfase:="2")
        ' The warehouse typed in the bottom row, its cell still in edit mode.
        frm.grvArma.FocusRow(1)
        frm.grvArma.FocusedColumn = frm.am_codmaga
        ' The editing control still holds the text 2 and is active when the zoom runs, yet the
        ' zoom choice, warehouse 3, is what ends up in the row.
        frm.grArma.Grid.BeginEdit(True)
        frm.grArma.Grid.EditingControl.Text = "2"
        frm.ActiveControl = frm.grArma.Grid.EditingControl
        oApp.Zoom = Function(dt) dt.Select("tb_codmaga = 3")(0)
        frm.tlbZoom.PerformClick()
        Assert.Equal(3, frm.grvArma.NTSGetCurrentDataRow!am_codmaga)
        frm.grvArma.FocusedColumn = frm.am_fase
        oApp.Zoom = Function(dt) dt.Select("af_fase = 2")(0)
        frm.tlbZoom.PerformClick()
        Assert.Equal(2, frm.grvArma.NTSGetCurrentDataRow!am_fase)
        Assert.Equal("Cucitura", frm.grvArma.NTSGetCurrentDataRow!xx_fase)
        frm.grvArma.SetFocusedRowCellValue(frm.am_codart, "")
        frm.tlbZoom.PerformClick()
        Assert.True(oApp.Detto("Indicare l'articolo prima di inserire la fase."))
    End Sub

    <Fact>
    Public Sub FaseBloccata_NonPrendeIlFuocoNeLoZoom()
        Dim frm As FRMMGARMA = Apri()
        frm.ActiveControl = frm.grArma
        ' Without phases mode the phase column refuses focus, so this assignment is ignored. The
        ' zoom, which would answer phase 2 only for a phases table, leaves am_fase at 0.
        frm.grvArma.FocusedColumn = frm.am_fase
        Assert.NotSame(frm.am_fase, frm.grvArma.FocusedColumn)
        oApp.Zoom = Function(dt) If(dt.Columns.Contains("af_fase"), dt.Select("af_fase = 2")(0), Nothing)
        frm.tlbZoom.PerformClick()
        Assert.Equal(0, frm.grvArma.NTSGetCurrentDataRow!am_fase)
    End Sub

    <Fact>
    Public Sub DisponibilitaPerVariante_SoloDaBNTCARTVVersoProgrammaEsterno()
        ' Only caller BNTCARTV shows the availability button. Pressing it starts FRMTCSCOR,
        ' reported as not present.
        Dim frm As FRMMGARMA = Apri("BNTCARTV")
        Assert.True(frm.tlbRecordDispVariante.Visible)
        frm.tlbRecordDispVariante.PerformClick()
        Assert.True(oApp.Detto("Il programma FRMTCSCOR non è presente."))
    End Sub

    <Fact>
    Public Sub Release_ColonneUbicazioniDa15O14Personalizzata()
        ' Release 15 shows am_ubicpr and release 14 hides it. Release 14 with a non-empty rel_pers
        ' is expected to show am_scominpk.
        Assert.True(Apri().am_ubicpr.Visible)
        oApp.Sql("UPDATE busrelease SET rel_maior = 14")
        Assert.False(Apri().am_ubicpr.Visible)
        oApp.Sql("UPDATE busrelease SET rel_pers = 'X'")
        Assert.True(Apri().am_scominpk.Visible)
    End Sub

    <Fact>
    Public Sub Licenza_ZoomUbicazioniSpento()
        Dim frm As FRMMGARMA = Apri()
        Assert.False(frm.am_ubicaz.NTSForzaVisZoom)
    End Sub

    <Fact>
    Public Sub Esci_SalvaEChiude()
        Dim frm As FRMMGARMA = Apri()
        frm.grvArma.SetFocusedRowCellValue(frm.am_scomin, 6)
        frm.tlbEsci.PerformClick()
        Assert.False(frm.Visible)
        Assert.Equal(6D, CDec(Righe().Rows(0)!am_scomin))
    End Sub
End Class
