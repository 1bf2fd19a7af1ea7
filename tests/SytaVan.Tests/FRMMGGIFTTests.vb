''' <summary>
''' Checks the gift-card sheet FRMMGGIFT, which edits the single articogift row of article GIFT1.
''' The constructor leaves the article without a row, and some tests insert one before opening the
''' sheet. Valore reads the stored value back, returning -1 when no row exists. Answers to the
''' sheet's questions are queued in oApp.Risposte before each click, and oApp.Messaggi records what
''' was asked, so each test drives save, exit, close and restore through the sheet's toolbar.
''' </summary>
Public Class FRMMGGIFTTests
    Implements IDisposable

    Private ReadOnly oApp As New TestApp

    Public Sub New()
        oApp.Sql("DELETE FROM articogift; DELETE FROM artico")
        oApp.Sql("INSERT INTO artico (codditt, ar_codart, ar_descr) VALUES ('PROVA', 'GIFT1', 'Gift card')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList() : f.Dispose() : Next
    End Sub

    Private Function Apri() As FRMMGGIFT
        Return oApp.Apri(Of FRMMGGIFT)(New CLE__CLDP With {.strPar2 = "GIFT1"})
    End Function

    Private Function Valore() As Decimal
        Dim dt As DataTable = oApp.Sql("SELECT ag_valore FROM articogift WHERE ag_codart = 'GIFT1'")
        ' -1 cannot be confused with a stored value in these tests, so it marks "nothing was
        ' written".
        Return If(dt.Rows.Count = 0, -1D, CDec(dt.Rows(0)!ag_valore))
    End Function

    <Fact>
    Public Sub Apri_MostraLaRigaDellArticolo()
        oApp.Sql("INSERT INTO articogift (codditt, ag_codart, ag_asaldo, ag_rimbors, ag_durata, ag_valore) VALUES ('PROVA', 'GIFT1', 'S', 'N', 30, 50)")
        Dim frm As FRMMGGIFT = Apri()
        Assert.Equal(50D, CDec(frm.edAg_valore.Text))
        Assert.Equal("30", frm.edAg_durata.Text)
        Assert.True(frm.ckAg_asaldo.Checked)
        Assert.False(frm.ckAg_rimbors.Checked)
    End Sub

    <Fact>
    Public Sub Salva_ScriveLaRigaConfermata()
        Dim frm As FRMMGGIFT = Apri()
        ' With no row in the database, the sheet starts from a new row in the Added state instead
        ' of an empty table.
        Assert.Equal(DataRowState.Added, frm.dttGift.Rows(0).RowState)
        frm.edAg_valore.Text = "25"
        frm.ckAg_asaldo.Checked = True
        frm.tlbSalva.PerformClick()
        Dim dt As DataTable = oApp.Sql("SELECT ag_valore, ag_asaldo FROM articogift WHERE ag_codart = 'GIFT1'")
        Assert.Equal(25D, CDec(dt.Rows(0)!ag_valore))
        Assert.Equal("S", dt.Rows(0)!ag_asaldo)
        ' Saving asks for confirmation first, and with no queued answer the row is written.
        Assert.True(oApp.Detto("Confermi il salvataggio?"))
    End Sub

    <Fact>
    Public Sub Esci_NoRipristinaCancelResta()
        oApp.Sql("INSERT INTO articogift (codditt, ag_codart, ag_valore) VALUES ('PROVA', 'GIFT1', 10)")
        Dim frm As FRMMGGIFT = Apri()
        frm.edAg_valore.Text = "99"
        ' Cancel keeps the sheet open with the edit intact. No then closes it and discards the
        ' edit, so the database still holds 10.
        oApp.Risposte.Enqueue(DialogResult.Cancel)
        frm.tlbEsci.PerformClick()
        Assert.True(frm.Visible)
        Assert.Equal(99D, CDec(frm.edAg_valore.Text))
        oApp.Risposte.Enqueue(DialogResult.No)
        frm.tlbEsci.PerformClick()
        Assert.False(frm.Visible)
        Assert.Equal(10D, Valore())
    End Sub

    <Fact>
    Public Sub Esci_RigaNuova_ChiedeSoloSeCambiata()
        Dim frm As FRMMGGIFT = Apri()
        frm.tlbEsci.PerformClick()
        Assert.False(frm.Visible)
        ' An untouched new row closes without any question.
        Assert.False(oApp.Detto("ASK:"))
        frm = Apri()
        frm.edAg_valore.Text = "7"
        oApp.Risposte.Enqueue(DialogResult.No)
        frm.tlbEsci.PerformClick()
        Assert.False(frm.Visible)
        ' A changed new row asks exactly once, and answering No leaves no row behind.
        Assert.Equal(1, oApp.Messaggi.Where(Function(m) m.StartsWith("ASK:")).Count())
        Assert.Equal(-1D, Valore())
    End Sub

    <Fact>
    Public Sub Chiudi_SiSalvaPrimaDiChiudere()
        oApp.Sql("INSERT INTO articogift (codditt, ag_codart, ag_valore) VALUES ('PROVA', 'GIFT1', 10)")
        Dim frm As FRMMGGIFT = Apri()
        frm.edAg_valore.Text = "12"
        ' No answer is queued before this close, and it ends with 12 written.
        frm.Close()
        Assert.False(frm.Visible)
        Assert.Equal(12D, Valore())
    End Sub

    <Fact>
    Public Sub Ripristina_RigaEsistenteENuova()
        oApp.Sql("INSERT INTO articogift (codditt, ag_codart, ag_valore) VALUES ('PROVA', 'GIFT1', 10)")
        Dim frm As FRMMGGIFT = Apri()
        frm.edAg_valore.Text = "77"
        oApp.Risposte.Enqueue(DialogResult.No)
        ' Answering No to the restore question keeps 77. The next click has no queued answer and
        ' brings back the stored 10, leaving no pending change.
        frm.tlbRipristina.PerformClick()
        Assert.Equal(77D, CDec(frm.edAg_valore.Text))
        frm.tlbRipristina.PerformClick()
        Assert.Equal(10D, CDec(frm.edAg_valore.Text))
        Assert.False(frm.oCleArmd.GiftRecordIsChanged)

        oApp.Sql("DELETE FROM articogift")
        Dim frmNuovo As FRMMGGIFT = Apri()
        frmNuovo.edAg_valore.Text = "5"
        frmNuovo.tlbRipristina.PerformClick()
        ' Restoring a new row resets the value to 0, but the row stays in place and can still be
        ' saved.
        Assert.Equal(0D, CDec(frmNuovo.edAg_valore.Text))
        frmNuovo.edAg_valore.Text = "8"
        frmNuovo.tlbSalva.PerformClick()
        Assert.Equal(8D, Valore())
    End Sub

    <Fact>
    Public Sub Guida_ApreLaGuidaDellaScheda()
        Dim frm As FRMMGGIFT = Apri()
        ' The Guida button sends F1 to the active window; here the key is handed to the form directly.
        frm.PreProcessMessage(Message.Create(frm.edAg_valore.Handle, &H100, New IntPtr(Keys.F1), IntPtr.Zero))
        Assert.True(oApp.Detto("Guida non disponibile"))
    End Sub
End Class
