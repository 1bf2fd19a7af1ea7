''' <summary>
''' Exercises FRMMGLOTC, a per-size grid of lotcprotc quantities by apt_commeca and lot. It is
''' reached the way the program reaches it: FRMMGHLAP, then its progressive detail FRMMGDEPR, then
''' that form's size detail, each modal form driven by the nested Modale calls in Dettaglio. The
''' fixture gives ART1 size code 7, whose tabtagl row names only sizes 01, 02 and 24, plus one
''' warehouse-1 artpro row, a named lot 2 and four lotcprotc rows, the last one in warehouse 2.
''' Righe flattens the grid's table to one string, so a whole result is checked in a single
''' comparison.
''' </summary>
Public Class FRMMGLOTCTests
    Implements IDisposable

    Private ReadOnly oApp As New TestApp

    Public Sub New()
        oApp.Sql("DELETE FROM artico; DELETE FROM artpro; DELETE FROM tabmaga; DELETE FROM setting; DELETE FROM lotcpro; DELETE FROM lotcprotc; DELETE FROM lotti; DELETE FROM tabtagl")
        oApp.Sql("INSERT INTO artico (codditt, ar_codart, ar_descr, ar_codtagl, ar_gescomm, ar_geslotti) VALUES ('PROVA', 'ART1', 'Articolo uno', 7, 'S', 'S')")
        oApp.Sql("INSERT INTO tabtagl (tb_codtagl, tb_dest01, tb_dest02, tb_dest24) VALUES (7, 'S', 'M', 'XXL')")
        oApp.Sql("INSERT INTO tabmaga VALUES ('PROVA', 1, 'Sede')")
        oApp.Sql("INSERT INTO artpro (codditt, ap_codart, ap_magaz, ap_fase) VALUES ('PROVA', 'ART1', 1, 0)")
        oApp.Sql("INSERT INTO lotti VALUES ('PROVA', 'ART1', 2, 'Lotto B')")
        oApp.Sql("INSERT INTO lotcpro (codditt, lp_codart, lp_magaz, lp_fase, lp_commeca, lp_lotto, lp_esist) VALUES ('PROVA', 'ART1', 1, 0, 11, 1, 10)")
        oApp.Sql("INSERT INTO lotcprotc (codditt, apt_codart, apt_magaz, apt_fase, apt_commeca, apt_lotto, apt_esist01, apt_esist24, apt_ordin02, apt_impeg24) VALUES " &
                 "('PROVA', 'ART1', 1, 0, 11, 1, 4, 1, 2, 3), ('PROVA', 'ART1', 1, 0, 11, 2, 5, 2, 1, 1), ('PROVA', 'ART1', 1, 0, 12, 2, 6, 3, 7, 0), ('PROVA', 'ART1', 2, 0, 12, 2, 99, 9, 9, 9)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList() : f.Dispose() : Next
    End Sub

    ''' <summary>FRMMGHLAP, its "Dettaglio progressivi", then FRMMGDEPR's "Dettaglio taglie e colori", as the program opens them.</summary>
    Private Sub Dettaglio(ByVal azione As Action(Of FRMMGLOTC))
        ' Opened with only the article code; the form's first row is warehouse 1, the only artpro
        ' row.
        Dim frm As FRMMGHLAP = oApp.Apri(Of FRMMGHLAP)(New CLE__CLDP With {.strPar2 = "ART1"})
        Modale(Of FRMMGDEPR)(Sub() frm.tlbDettaglioProgressivi.PerformClick(),
                             Sub(d)
                                 ' The inner Modale runs inside the outer one's tick while
                                 ' FRMMGDEPR's dialog is still open, and azione then runs on
                                 ' FRMMGLOTC.
                                 Assert.True(d.tlbDettTCO.Enabled)
                                 Modale(Of FRMMGLOTC)(Sub() d.tlbDettTCO.PerformClick(), azione)
                             End Sub)
        frm.Close()
    End Sub

    Private Shared Function Righe(ByVal l As FRMMGLOTC) As String
        ' Each row becomes commeca|lot|lot name|esist01|esist24|ordin02|impeg24, with quantities
        ' shown without decimals and rows joined by semicolons.
        Return String.Join(";", l.dsLotc.Tables("LOTCPROTC").Rows.Cast(Of DataRow).Select(Function(r) r!apt_commeca & "|" & r!apt_lotto & "|" & r!xx_lotto & "|" & CDec(r!apt_esist01).ToString("0") & "|" & CDec(r!apt_esist24).ToString("0") & "|" & CDec(r!apt_ordin02).ToString("0") & "|" & CDec(r!apt_impeg24).ToString("0")))
    End Function

    <Fact>
    Public Sub Apri_TaglieDellArticoloConLeSueDescrizioni()
        Dettaglio(Sub(l)
                      Assert.Equal("ART1", l.lbAr_codart.Text)
                      Assert.Equal("Sede", l.lbXx_magaz.Text)
                      ' The warehouse-2 row is left out, and lot 1 has no lotti row, so its name
                      ' is empty.
                      Assert.Equal("11|1||4|1|2|3;11|2|Lotto B|5|2|1|1;12|2|Lotto B|6|3|7|0", Righe(l))
                      Assert.Equal("(Esist.) S", l.apt_esist01.Caption)
                      Assert.Equal("(Ordin.) M", l.apt_ordin02.Caption)
                      Assert.Equal("(Impegn.) XXL", l.apt_impeg24.Caption)
                      Assert.Equal("(Pren.) S", l.apt_prenot01.Caption)
                      ' Sizes 03 and 23 have no tabtagl description, so their columns are hidden,
                      ' while size 24 has one and stays visible.
                      Assert.False(l.apt_esist03.Visible OrElse l.apt_prenot03.Visible OrElse l.apt_ordin03.Visible OrElse l.apt_impeg23.Visible)
                      Assert.True(l.apt_esist24.Visible)
                      ' Quantity columns use the application's quantity format.
                      Assert.Equal(oApp.FormatQta, l.apt_ordin01.DisplayFormat)
                      l.tlbEsci.PerformClick()
                      Assert.False(l.Visible)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Raggruppa_SommaLeTaglieERicordaLaScelta()
        Dettaglio(Sub(l)
                      l.tlbLotti.PerformClick()
                      ' Grouped by lot, lot 2's two rows add up: 5 + 6 = 11, 2 + 3 = 5, 1 + 7 = 8
                      ' and 1 + 0 = 1, with apt_commeca shown as 0.
                      Assert.Equal("0|1||4|1|2|3;0|2|Lotto B|11|5|8|1", Righe(l))
                      Assert.False(l.apt_commeca.Visible OrElse l.apt_ubicaz.Visible)
                      Assert.True(l.apt_lotto.Visible)
                  End Sub)
        ' The lot grouping is stored for user tester as -1.
        Assert.Equal("-1", oApp.Sql("SELECT ts_valore FROM setting WHERE ts_prog = 'BNMGLOTC' AND ts_chiave = 'RaggrLotto' AND ts_opnome = 'tester'").Rows(0)(0))
        Dettaglio(Sub(l)
                      ' Reopening the form restores the saved choice.
                      Assert.True(l.tlbLotti.Down)
                      l.tlbCommessa.PerformClick()
                      ' Switching to commessa gives back the three ungrouped rows, because each
                      ' commeca and lot pair appears only once.
                      Assert.Equal("11|1||4|1|2|3;11|2|Lotto B|5|2|1|1;12|2|Lotto B|6|3|7|0", Righe(l))
                  End Sub)
    End Sub

    <Fact>
    Public Sub Raggruppa_ColonneVisibiliRestanoInOrdine()
        Dettaglio(Sub(l)
                      Dim attese As Func(Of String) = Function() String.Join(",", l.grvLotc.Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).Select(Function(c) c.Name))
                      Dim mostrate As Func(Of String) = Function() String.Join(",", l.grLotc.Grid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).Select(Function(c) c.Name))
                      ' Two clicks check the grid with locations first shown and then hidden
                      ' again.
                      For i As Integer = 1 To 2
                          l.tlbUbicazioni.PerformClick()
                          ' The visible columns of the grid view definition must match the display
                          ' order of the underlying DataGridView.
                          Assert.Equal(attese(), mostrate())
                      Next
                  End Sub)
    End Sub

    <Fact>
    Public Sub SenzaTaglie_DettaglioDisabilitato()
        ' Without a size code, the size detail button must be off.
        oApp.Sql("UPDATE artico SET ar_codtagl = 0")
        Dim frm As FRMMGHLAP = oApp.Apri(Of FRMMGHLAP)(New CLE__CLDP With {.strPar2 = "ART1"})
        Modale(Of FRMMGDEPR)(Sub() frm.tlbDettaglioProgressivi.PerformClick(), Sub(d) Assert.False(d.tlbDettTCO.Enabled))
    End Sub
End Class
