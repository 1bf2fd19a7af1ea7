''' <summary>
''' Exercises FRMMGHLAT and FRMMGHLAT_F, which show and edit one artprox row for an article and
''' phase 2. Each test starts from artico holding HL1, with no size code, and HLT, with size code 3.
''' Riga adds the phase-2 row with fixed quantities and values, Apri opens a form through the menu
''' as the program does, and Db reads a saved column back. Confirmation prompts are answered from
''' oApp.Risposte, which gives Yes when the queue is empty, and oApp.Detto checks which questions
''' and errors were recorded. The checks cover computed fields, saving only the editable columns,
''' restoring, cancelling an exit, and unreadable input falling back to the previous value.
''' </summary>
Public Class FRMMGHLATTests
    Implements IDisposable

    Private ReadOnly oApp As New TestApp

    Public Sub New()
        ' Both tables are emptied so each test sees only its own rows.
        oApp.Sql("DELETE FROM artprox; DELETE FROM artico")
        oApp.Sql("INSERT INTO artico (codditt, ar_codart, ar_descr, ar_codtagl) VALUES ('PROVA', 'HL1', 'Progressivi', 0), ('PROVA', 'HLT', 'Con taglie', 3)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList() : f.Dispose() : Next
    End Sub

    ''' <summary>The ARTPROX row of HL1, phase 2.</summary>
    Private Sub Riga(Optional ByVal strCodart As String = "HL1")
        ' Fixed figures for the computed checks: 100 existing, 5 reserved, 30 ordered with 10
        ' open, 20 committed with 8 open, and loads of 40, 50 and 10 worth 400, 700 and 200. The
        ' article code goes in as @p0.
        oApp.Sql("INSERT INTO artprox (codditt, apx_codart, apx_fase, apx_esist, apx_prenot, apx_vprenot, apx_ordin, apx_vordin, apx_ordinap, apx_vordinap, " &
                 "apx_impeg, apx_vimpeg, apx_impegap, apx_vimpegap, apx_giaini, apx_vgiaini, apx_carfor, apx_vcarfor, apx_carvar, apx_vcarvar, apx_ultcos, apx_ultpre, apx_dtulcar) " &
                 "VALUES ('PROVA', @p0, 2, 100, 5, 50, 30, 300, 10, 100, 20, 200, 8, 80, 40, 400, 50, 700, 10, 200, 9.75, 12.5, '2024-02-10')", strCodart)
    End Sub

    Private Function Apri(Of T As Form)(Optional ByVal strCodart As String = "HL1") As T
        ' dPar2 is 2, matching the phase Riga writes and the phase a new row receives.
        Return oApp.Apri(Of T)(New CLE__CLDP With {.strPar1 = "BNMGFASI", .strPar2 = strCodart, .dPar2 = 2})
    End Function

    Private Function Db(ByVal strCol As String) As Object
        ' Always reads HL1 in phase 2; Rows(0) throws when that row is missing, so call this only
        ' after Riga or a save.
        Return oApp.Sql("SELECT " & strCol & " FROM artprox WHERE apx_codart = 'HL1' AND apx_fase = 2").Rows(0)(0)
    End Function

    <Fact>
    Public Sub Apri_MostraValoriCalcolatiETotali()
        Riga()
        Dim frm As FRMMGHLAT = Apri(Of FRMMGHLAT)()
        Assert.Equal(100D, NTSCDec(frm.edApx_esist.Text))
        Assert.Equal(20D, NTSCDec(frm.edXx_ordin.Text))      ' executive = total - open
        Assert.Equal(10D, NTSCDec(frm.edXx_ordinap.Text))
        ' Same rule as for ordered quantities: 12 = 20 − 8 and 120 = 200 − 80.
        Assert.Equal(12D, NTSCDec(frm.edXx_impeg.Text))
        Assert.Equal(120D, NTSCDec(frm.edXx_vimpeg.Text))
        Assert.Equal(110D, NTSCDec(frm.edXx_disp.Text))      ' 100 + 30 - 20
        Assert.Equal(108D, NTSCDec(frm.edXx_dispesec.Text))  ' 100 + 20 - 12
        Assert.Equal(105D, NTSCDec(frm.edXx_dispnet.Text))   ' 110 - 5 reserved
        Assert.Equal(13D, NTSCDec(frm.edXx_costmed.Text))    ' (400 + 700 + 200) / (40 + 50 + 10)
        ' The totals are the stored columns, shown unchanged.
        Assert.Equal(30D, NTSCDec(frm.edXx_ordintot.Text))
        Assert.Equal(300D, NTSCDec(frm.edXx_vordintot.Text))
        Assert.Equal(20D, NTSCDec(frm.edXx_impegtot.Text))
        Assert.Equal(200D, NTSCDec(frm.edXx_vimpegtot.Text))
        Assert.Equal(New Date(2024, 2, 10), CDate(frm.edApx_dtulcar.Text))
        ' apx_dtulsca is null in the row, so the field shows empty text.
        Assert.Equal("", frm.edApx_dtulsca.Text)
        ' HL1 has ar_codtagl 0, so the per-variant availability button stays off.
        Assert.False(frm.tlbRecordDispVariante.Enabled)
        Assert.False(frm.edXx_disp.Enabled)
        Assert.True(frm.edApx_ultcos.Enabled)
    End Sub

    <Fact>
    Public Sub Apri_SenzaRiga_MostraUnaRigaNuova()
        ' Only a phase-0 row exists, so the phase-2 form must build a new row rather than show
        ' this one.
        oApp.Sql("INSERT INTO artprox (codditt, apx_codart, apx_fase, apx_esist) VALUES ('PROVA', 'HL1', 0, 9)")   ' another phase
        Dim frm As FRMMGHLAT_F = Apri(Of FRMMGHLAT_F)()
        Dim dr As DataRow = frm.dsHlat.Tables("ARTPROX").Rows(0)
        ' The row stays Added and is not yet written, with its key fields filled and its
        ' quantities at zero.
        Assert.Equal(DataRowState.Added, dr.RowState)
        Assert.Equal("HL1", dr!apx_codart)
        Assert.Equal(2, CInt(dr!apx_fase))
        Assert.Equal(0D, NTSCDec(frm.edApx_esist.Text))
        Assert.Equal(0D, NTSCDec(frm.edXx_ordintot.Text))
    End Sub

    <Fact>
    Public Sub Salva_Si_ScriveSoloICampiModificabili()
        Riga()
        Dim frm As FRMMGHLAT = Apri(Of FRMMGHLAT)()
        ' Changed behind the form after loading; apx_esist still being 77 after the save shows
        ' that only the edited columns are written, not the form's stale copy.
        oApp.Sql("UPDATE artprox SET apx_esist = 77")          ' a movement meanwhile
        frm.edApx_ultcos.Text = "11.25"
        frm.edApx_peucos.Text = "12"
        frm.edApx_ultpre.Text = "15.5"
        ' Formatted with the current culture's short date pattern, so the field can parse it back.
        frm.edApx_dtulsca.Text = New Date(2024, 5, 3).ToString("d")
        ' Empty date text is expected to be saved as NULL.
        frm.edApx_dtulcar.Text = ""
        frm.tlbSalva.PerformClick()
        Assert.True(oApp.Detto("Confermi il salvataggio?"))
        Assert.Equal(11.25D, CDec(Db("apx_ultcos")))
        Assert.Equal(12D, CDec(Db("apx_peucos")))
        Assert.Equal(15.5D, CDec(Db("apx_ultpre")))
        Assert.Equal(New Date(2024, 5, 3), CDate(Db("apx_dtulsca")))
        Assert.True(IsDBNull(Db("apx_dtulcar")))
        Assert.Equal(77D, CDec(Db("apx_esist")))
        ' After saving, the record no longer counts as changed.
        Assert.False(frm.oCleArmd.HlatRecordIsChanged)
    End Sub

    <Fact>
    Public Sub Salva_SenzaModifiche_NonChiede()
        Riga()
        Dim frm As FRMMGHLAT = Apri(Of FRMMGHLAT)()
        frm.tlbSalva.PerformClick()
        frm.tlbEsci.PerformClick()
        ' No ASK message at all: with nothing changed, neither save nor exit asks a question.
        Assert.False(oApp.Detto("ASK:"))
        Assert.True(frm.IsDisposed OrElse Not frm.Visible)
    End Sub

    <Fact>
    Public Sub Esci_No_Ripristina_Annulla_TieneAperto()
        Riga()
        Dim frm As FRMMGHLAT_F = Apri(Of FRMMGHLAT_F)()
        frm.edApx_ultcos.Text = "1"
        ' Cancel on the exit question keeps the form open and leaves the edit in place.
        oApp.Risposte.Enqueue(DialogResult.Cancel)
        frm.tlbEsci.PerformClick()
        Assert.True(frm.Visible)
        Assert.Equal(1D, NTSCDec(frm.edApx_ultcos.Text))
        ' No on the save question discards the edit: the field returns to 9.75 from Riga and the
        ' table is not written.
        oApp.Risposte.Enqueue(DialogResult.No)
        frm.tlbSalva.PerformClick()
        Assert.Equal(9.75D, NTSCDec(frm.edApx_ultcos.Text))
        Assert.Equal(9.75D, CDec(Db("apx_ultcos")))
        Assert.False(frm.oCleArmd.HlatRecordIsChanged)
    End Sub

    <Fact>
    Public Sub RigaNuova_SalvataInteraORipristinata()
        ' No Riga call here, so the form starts with a new, unsaved row.
        Dim frmF As FRMMGHLAT_F = Apri(Of FRMMGHLAT_F)()
        frmF.edApx_ultpre.Text = "8"
        ' Restoring a new row must keep it a new row, so the save that follows still inserts it.
        frmF.tlbRipristina.PerformClick()
        frmF.edApx_ultcos.Text = "2"
        frmF.tlbSalva.PerformClick()
        Assert.Equal(2D, CDec(Db("apx_ultcos")))
        frmF.Close()
        oApp.Sql("DELETE FROM artprox")
        ' The table is emptied again so FRMMGHLAT also starts from a new row.
        Dim frm As FRMMGHLAT = Apri(Of FRMMGHLAT)()
        frm.edApx_ultpre.Text = "8"
        frm.tlbRipristina.PerformClick()
        Assert.True(oApp.Detto("Ripristinare le modifiche apportate?"))
        Assert.Equal(DataRowState.Added, frm.dsHlat.Tables("ARTPROX").Rows(0).RowState)
        Assert.Equal(0D, NTSCDec(frm.edApx_ultpre.Text))
        frm.edApx_ultcos.Text = "4.5"
        frm.tlbSalva.PerformClick()
        ' The whole new row is written: the edited 4.5, the restored 0 instead of 8, and the zero
        ' quantity.
        Assert.Equal(4.5D, CDec(Db("apx_ultcos")))
        Assert.Equal(0D, CDec(Db("apx_ultpre")))
        Assert.Equal(0D, CDec(Db("apx_esist")))
    End Sub

    <Fact>
    Public Sub Esci_ChiudeConValoriDaMilleInSu()
        Riga()
        ' 1250 fills four digits in the field; exiting must not take the displayed text for an
        ' edit.
        oApp.Sql("UPDATE artprox SET apx_esist = 1250")
        Dim frm As FRMMGHLAT = Apri(Of FRMMGHLAT)()
        frm.tlbEsci.PerformClick()
        Assert.False(oApp.Detto("ASK:"))
        Assert.True(frm.IsDisposed OrElse Not frm.Visible)
    End Sub

    <Fact>
    Public Sub TestoIlleggibile_TornaAlValorePrecedente()
        Riga()
        Dim frm As FRMMGHLAT = Apri(Of FRMMGHLAT)()
        frm.edApx_ultcos.Text = "abc"
        frm.edApx_dtulcar.Text = "31/31/2024"
        ' Saves with text that cannot be read as a number or as a date.
        frm.tlbSalva.PerformClick()
        ' Lets queued UI messages run so the fields settle back before the checks.
        Application.DoEvents()
        ' No question is asked, because both fields fall back to their loaded values.
        Assert.False(oApp.Detto("ASK:"))
        Assert.Equal(9.75D, NTSCDec(frm.edApx_ultcos.Text))
        Assert.Equal(New Date(2024, 2, 10), CDate(frm.edApx_dtulcar.Text))
    End Sub

    <Fact>
    Public Sub DisponibilitaPerVariante_RaggiungeFRMTCDIPT()
        Riga("HLT")
        Dim frm As FRMMGHLAT = Apri(Of FRMMGHLAT)("HLT")
        ' HLT has size code 3, so the button is enabled.
        Assert.True(frm.tlbRecordDispVariante.Enabled)
        frm.tlbRecordDispVariante.PerformClick()
        Assert.True(oApp.Detto("ERR:Il programma FRMTCDIPT non è presente."))
        ' With no rows left, the same button reports that there is nothing to show instead of
        ' opening the program.
        frm.dsHlat.Tables("ARTPROX").Rows.Clear()
        frm.tlbRecordDispVariante.PerformClick()
        Assert.True(oApp.Detto("ERR:Non esistono dati da visualizzare"))
    End Sub
End Class
