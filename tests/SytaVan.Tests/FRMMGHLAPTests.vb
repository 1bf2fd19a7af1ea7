''' <summary>Runs a click that opens a modal form of type T, acts on that form once it shows, then closes it.</summary>
Public Module Modali
    ''' <summary>
    ''' Works only when clic shows T modally: clic does not return until the form closes, and the
    ''' timer's ticks run inside that blocking loop, which is how azione reaches the form while the
    ''' click is still pending.
    ''' </summary>
    Public Sub Modale(Of T As Form)(ByVal clic As Action, ByVal azione As Action(Of T))
        Dim errore As Exception = Nothing
        Dim bVisto As Boolean = False
        ' A Windows Forms timer, so each tick runs on the UI thread from the modal form's message
        ' loop; 50 ms is the polling step.
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                 ' The form can be listed before it is shown; waiting for Visible
                                 ' lets its load finish before azione touches it.
                                 If f Is Nothing OrElse Not f.Visible Then Return
                                 ' Stopping first means azione runs once, even when it opens a
                                 ' further modal form and pumps messages again, as the nested call
                                 ' in the lot tests does.
                                 tmr.Stop()
                                 bVisto = True
                                 Try
                                     azione(f)
                                 Catch ex As Exception
                                     ' An exception escaping a tick would go to the message loop
                                     ' rather than to the test, so it is kept and rethrown after
                                     ' clic returns.
                                     errore = ex
                                 End Try
                                 ' Closing ends the dialog so clic returns; it runs even when
                                 ' azione failed, so a failed check does not leave the test
                                 ' blocked.
                                 f.Close()
                             End Sub
        tmr.Start()
        clic()
        ' Also reached when T never showed, in which case the timer is still running and would
        ' otherwise keep ticking into later code.
        tmr.Stop()
        tmr.Dispose()
        ' The caught exception stays as InnerException, so the assertion details remain in the
        ' report.
        If errore IsNot Nothing Then Throw New Exception(errore.Message, errore)
        ' Fails when the click returned without T becoming visible, such as a click that only
        ' recorded an error message.
        Assert.True(bVisto, GetType(T).Name & " non aperto")
    End Sub
End Module

''' <summary>
''' xUnit builds a new instance for each test, so the constructor rebuilds the fixture data and
''' Dispose disposes whatever forms the test left open.
''' </summary>
Public Class FRMMGHLAPTests
    Implements IDisposable

    Private ReadOnly oApp As New TestApp

    Public Sub New()
        ' The deletes have no WHERE, so each test starts from only the rows inserted below.
        oApp.Sql("DELETE FROM artico; DELETE FROM artpro; DELETE FROM tabmaga; DELETE FROM movord; DELETE FROM setting; DELETE FROM lotcpro")
        oApp.Sql("INSERT INTO artico (codditt, ar_codart, ar_descr, ar_gescomm, ar_geslotti) VALUES ('PROVA', 'ART1', 'Articolo uno', 'S', 'S')")
        oApp.Sql("INSERT INTO tabmaga VALUES ('PROVA', 1, 'Sede'), ('PROVA', 2, 'Deposito')")
        ' Rows cover warehouses 1, 2, 3 and 5 in phase 0, plus warehouse 1 in phase 4; warehouses
        ' 3 and 5 have no tabmaga name, and the phase-4 row is expected to stay out of the form.
        oApp.Sql("INSERT INTO artpro (codditt, ap_codart, ap_magaz, ap_fase, ap_esist, ap_ordin, ap_impeg, ap_prenot, ap_ordap, ap_impegap, ap_carfor, ap_carvar, ap_rescli, ap_scacli, ap_resfor) VALUES " &
                 "('PROVA', 'ART1', 1, 0, 100, 20, 30, 5, 8, 10, 120, 3, 2, 20, 5), ('PROVA', 'ART1', 2, 0, 50, 0, 10, 0, 0, 0, 50, 0, 0, 0, 0), " &
                 "('PROVA', 'ART1', 3, 0, 7, 0, 0, 0, 0, 0, 7, 0, 0, 0, 0), ('PROVA', 'ART1', 5, 0, 1, 0, 0, 0, 0, 0, 1, 0, 0, 0, 0), ('PROVA', 'ART1', 1, 4, 9, 0, 0, 0, 0, 0, 9, 0, 0, 0, 0)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the collection first, because disposing a form removes it from OpenForms
        ' while the loop runs.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList() : f.Dispose() : Next
    End Sub

    Private Function Apri(Optional ByVal strCodart As String = "ART1") As FRMMGHLAP
        ' strPar2 carries the article code, and dPar1 is 0, the phase whose rows the tests expect
        ' to see.
        Return oApp.Apri(Of FRMMGHLAP)(New CLE__CLDP With {.strPar1 = "BNTCARTV", .strPar2 = strCodart, .dPar1 = 0})
    End Function

    Private Function Magazzini(ByVal frm As FRMMGHLAP) As String
        ' Warehouse codes in the order of the form's table, e.g. 1,2,3,5 for this fixture.
        Return String.Join(",", frm.dsHlap.Tables("ARTPRO").Rows.Cast(Of DataRow).Select(Function(r) NTSCStr(r!ap_magaz)))
    End Function

    <Fact>
    Public Sub Apri_ProgressiviDellaFaseConTotaliEDisponibilita()
        Dim frm As FRMMGHLAP = Apri()
        Assert.Equal("1,2,3,5", Magazzini(frm))
        Dim dr As DataRow = frm.dsHlap.Tables("ARTPRO").Rows(0)
        Assert.Equal("Sede", dr!xx_magaz)
        ' Expected figures follow from the warehouse-1 row: availability 90 = 100 + 20 ordered −
        ' 30 committed, and net 85 = 90 − 5 reserved.
        Assert.Equal(90D, CDec(dr!xx_disp))
        Assert.Equal(85D, CDec(dr!xx_dispnet))
        ' ap_carfor + ap_carvar + ap_rescli gives 120 + 3 + 2 = 125, and ap_scacli + ap_resfor
        ' gives 20 + 5 = 25.
        Assert.Equal(125D, CDec(dr!xx_totcarichi))
        Assert.Equal(25D, CDec(dr!xx_totscarichi))
        ' Executive parts subtract the ap_ordap and ap_impegap quantities: 12 = 20 − 8 ordered, 20
        ' = 30 − 10 committed, and then 92 = 100 + 12 − 20.
        Assert.Equal(12D, CDec(dr!xx_ordes))
        Assert.Equal(8D, CDec(dr!xx_ordap))
        Assert.Equal(20D, CDec(dr!xx_impeges))
        Assert.Equal(10D, CDec(dr!xx_impegap))
        Assert.Equal(92D, CDec(dr!xx_dispones))
        ' Row 3 is warehouse 5, which has no tabmaga row, so its name is empty.
        Assert.Equal("", frm.dsHlap.Tables("ARTPRO").Rows(3)!xx_magaz)
        Assert.False(frm.grvHlap.NTSAllowUpdate)
    End Sub

    <Fact>
    Public Sub Apri_ElencoMagazziniDelProgrammaPadre()
        ' The list stored under BSTCARTV limits the rows to warehouses 1, 2 and 5.
        oApp.Sql("INSERT INTO setting VALUES ('BSTCARTV', 'OPZIONIUT', 'VisProgrMagazzini', '', '1;2;5;')")
        Assert.Equal("1,2,5", Magazzini(Apri()))
        ' The UPDATE hits the only setting row; with a comma-separated list the rows still come
        ' out in warehouse order, 1 before 3.
        oApp.Sql("UPDATE setting SET ts_valore = '3,1'")
        Assert.Equal("1,3", Magazzini(Apri()))
    End Sub

    <Fact>
    Public Sub Ordini_ZoomDegliOrdiniApertiDelMagazzinoCorrente()
        ' Only orders 1 and 2 should match warehouse 2. Order 2 is type R with warehouse 2 in
        ' mo_magaz2, while orders 3 to 7 each differ in one field: type Q, mo_flevas S, warehouse
        ' 1, ART2, or phase 4.
        oApp.Sql("INSERT INTO movord (codditt, mo_tipork, mo_anno, mo_numord, mo_riga, mo_codart, mo_magaz, mo_magaz2, mo_fase, mo_quant, mo_flevas) VALUES " &
                 "('PROVA', 'O', 2026, 1, 1, 'ART1', 2, 0, 0, 20, 'C'), ('PROVA', 'R', 2026, 2, 1, 'ART1', 9, 2, 0, 10, 'C'), " &
                 "('PROVA', 'Q', 2026, 3, 1, 'ART1', 2, 0, 0, 5, 'C'), ('PROVA', 'O', 2026, 4, 1, 'ART1', 2, 0, 0, 5, 'S'), " &
                 "('PROVA', 'O', 2026, 5, 1, 'ART1', 1, 0, 0, 5, 'C'), ('PROVA', 'O', 2026, 6, 1, 'ART2', 2, 0, 0, 5, 'C'), ('PROVA', 'O', 2026, 7, 1, 'ART1', 2, 0, 4, 5, 'C')")
        Dim frm As FRMMGHLAP = Apri()
        Dim lOrdini As New List(Of String)
        ' Records the offered order numbers and picks the second row, order 2.
        oApp.Zoom = Function(dtt)
                        lOrdini = dtt.Rows.Cast(Of DataRow).Select(Function(r) NTSCStr(r!mo_numord)).ToList()
                        Return dtt.Rows(1)
                    End Function
        ' Position 1 is the second row, warehouse 2.
        frm.dcHlap.Position = 1
        frm.tlbOrdini.PerformClick()
        Assert.True(oApp.Detto("ZOOM:ZOOMMOVORD"))
        Assert.Equal({"1", "2"}, lOrdini.ToArray())
        ' The picked row's mo_numord is expected in NTSZOOM.strIn.
        Assert.Equal("2", NTSZOOM.strIn)
    End Sub

    <Fact>
    Public Sub Esterni_NonPresentiEPulsantiSecondoLArticolo()
        Dim frm As FRMMGHLAP = Apri()
        ' ART1 has ar_gescomm and ar_geslotti set to S and no ar_gesmatr or ar_codtagl, and the
        ' expected button states follow those flags.
        Assert.False(frm.tlbSaldoMatricoleAperte.Enabled)
        Assert.False(frm.tlbTaglie.Enabled)
        Assert.True(frm.tlbDettaglioProgressivi.Enabled)
        frm.tlbMovimenti.PerformClick()
        frm.tlbNavigazione.PerformClick()
        ' Each click leaves one error message, in click order, naming a program that is not
        ' present.
        Assert.Equal({"ERR:Il programma CLSMGSCHE non è presente.", "ERR:Il programma CLSDBNMRP non è presente."}, oApp.Messaggi.ToArray())
        frm.Close()

        ' Flips every flag, so the expected state of all three buttons is inverted.
        oApp.Sql("UPDATE artico SET ar_gesmatr = 'S', ar_codtagl = 1, ar_gescomm = 'N', ar_geslotti = 'N'")
        frm = Apri()
        Assert.False(frm.tlbDettaglioProgressivi.Enabled)
        ' Cleared so that the next assertion sees only the two new messages.
        oApp.Messaggi.Clear()
        frm.tlbSaldoMatricoleAperte.PerformClick()
        frm.tlbTaglie.PerformClick()
        Assert.Equal({"ERR:Il programma CLSMGSCHE non è presente.", "ERR:Il programma FRMTCDIPT non è presente."}, oApp.Messaggi.ToArray())
    End Sub

    <Fact>
    Public Sub Dettaglio_ApreFRMMGDEPRDellaRigaCorrente()
        ' One lotcpro row per warehouse; only the warehouse-2 row, quantity 4, should reach the
        ' detail.
        oApp.Sql("INSERT INTO lotcpro (codditt, lp_codart, lp_magaz, lp_fase, lp_commeca, lp_esist) VALUES ('PROVA', 'ART1', 2, 0, 11, 4), ('PROVA', 'ART1', 1, 0, 11, 6)")
        Dim frm As FRMMGHLAP = Apri()
        frm.dcHlap.Position = 1
        ' The button opens FRMMGDEPR modally, so Modale checks it while the click is still
        ' pending.
        Modale(Of FRMMGDEPR)(Sub() frm.tlbDettaglioProgressivi.PerformClick(),
                             Sub(d)
                                 ' The detail form must receive the same oCleArmd instance, not a
                                 ' copy.
                                 Assert.Same(frm.oCleArmd, d.oCleArmd)
                                 Assert.Equal("2", d.lbAr_magaz.Text)
                                 Assert.Equal("Deposito", d.lbXx_magaz.Text)
                                 Assert.Equal("Articolo uno", d.lbXx_codart.Text)
                                 Assert.Equal(4D, CDec(d.dsDepr.Tables("LOTCPRO").Rows.Cast(Of DataRow).Single()!lp_esist))
                             End Sub)
    End Sub

    <Fact>
    Public Sub Esci_ChiudeLaMaschera()
        Dim frm As FRMMGHLAP = Apri()
        frm.tlbEsci.PerformClick()
        ' Either outcome counts, since closing may dispose the form or only hide it.
        Assert.True(frm.IsDisposed OrElse Not frm.Visible)
    End Sub
End Class
