''' <summary>
''' Checks the stock-detail window FRMMGDEPR, which FRMMGHLAP opens for article ART1; that article
''' manages commesse, lotti and ubicazioni. The constructor empties every table involved and seeds
''' three stock rows at warehouse 1, phase 2. It also seeds two 99/9 rows, one at phase 0 and one at
''' warehouse 2, and no expected total ever includes them. Each test opens the window through
''' Dettaglio and flattens its LOTCPRO table with Righe into one string that can be compared whole.
''' The toolbar buttons toggle grouping, and the pressed state is stored per operator in setting, so
''' each test starts from emptied tables.
''' </summary>
Public Class FRMMGDEPRTests
    Implements IDisposable

    Private ReadOnly oApp As New TestApp

    Public Sub New()
        ' Every table the window reads is emptied first, so the rows inserted below are the only
        ' data and the expected strings can list them exactly.
        oApp.Sql("DELETE FROM artico; DELETE FROM artpro; DELETE FROM tabmaga; DELETE FROM setting; DELETE FROM lotcpro; DELETE FROM commess; DELETE FROM lotti; DELETE FROM artfasi")
        oApp.Sql("INSERT INTO artico (codditt, ar_codart, ar_descr, ar_gescomm, ar_geslotti, ar_gesubic) VALUES ('PROVA', 'ART1', 'Articolo uno', 'S', 'S', 'S')")
        oApp.Sql("INSERT INTO tabmaga VALUES ('PROVA', 1, 'Sede')")
        oApp.Sql("INSERT INTO artfasi (codditt, af_codart, af_fase, af_descr) VALUES ('PROVA', 'ART1', 2, 'Taglio')")
        oApp.Sql("INSERT INTO artpro (codditt, ap_codart, ap_magaz, ap_fase) VALUES ('PROVA', 'ART1', 1, 2)")
        oApp.Sql("INSERT INTO commess VALUES ('PROVA', 11, 'Commessa undici'), ('PROVA', 12, 'Commessa dodici')")
        oApp.Sql("INSERT INTO lotti VALUES ('PROVA', 'ART1', 1, 'Lotto A'), ('PROVA', 'ART1', 2, 'Lotto B')")
        ' Columns are magaz, fase, commessa, lotto, ubicaz, esist, vgiaini. Only the first three
        ' rows sit at warehouse 1 and phase 2, so a total such as 10 + 30 = 40 for A1 never picks
        ' up a 99/9 row.
        oApp.Sql("INSERT INTO lotcpro (codditt, lp_codart, lp_magaz, lp_fase, lp_commeca, lp_lotto, lp_ubicaz, lp_esist, lp_vgiaini) VALUES " &
                 "('PROVA', 'ART1', 1, 2, 11, 1, 'A1', 10, 1), ('PROVA', 'ART1', 1, 2, 11, 2, 'A2', 20, 2), ('PROVA', 'ART1', 1, 2, 12, 1, 'A1', 30, 4), " &
                 "('PROVA', 'ART1', 1, 0, 12, 1, 'A1', 99, 9), ('PROVA', 'ART1', 2, 2, 12, 1, 'A1', 99, 9)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a copy first, because disposing a form removes it from
        ' Application.OpenForms while the loop is still walking it.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList() : f.Dispose() : Next
    End Sub

    ''' <summary>Opens FRMMGDEPR from FRMMGHLAP's "Dettaglio progressivi", as the program does.</summary>
    Private Sub Dettaglio(ByVal azione As Action(Of FRMMGDEPR))
        ' dPar1 = 2 makes the detail show phase 2, which the window decodes as Taglio.
        Dim frm As FRMMGHLAP = oApp.Apri(Of FRMMGHLAP)(New CLE__CLDP With {.strPar2 = "ART1", .dPar1 = 2})
        ' The click on Dettaglio progressivi is what shows FRMMGDEPR. The azione then receives
        ' that window while it is open, and the parent is closed afterwards.
        Modale(Of FRMMGDEPR)(Sub() frm.tlbDettaglioProgressivi.PerformClick(), azione)
        frm.Close()
    End Sub

    Private Shared Function Righe(ByVal d As FRMMGDEPR) As String
        ' Each row becomes commessa|description|lotto|description|ubicaz|esist|vgiaini, and rows
        ' are joined by ';'. Amounts use format "0", so a stored 10.000 compares as "10".
        Return String.Join(";", d.dsDepr.Tables("LOTCPRO").Rows.Cast(Of DataRow).Select(Function(r) r!lp_commeca & "|" & r!xx_commeca & "|" & r!lp_lotto & "|" & r!xx_lotto & "|" & r!lp_ubicaz & "|" & CDec(r!lp_esist).ToString("0") & "|" & CDec(r!lp_vgiaini).ToString("0")))
    End Function

    <Fact>
    Public Sub Apri_TutteLeRigheDecodificate()
        Dettaglio(Sub(d)
                      Assert.Equal("Taglio", d.lbXx_fase.Text)
                      ' Without grouping, each matching row appears once, with its commessa and
                      ' lotto decoded.
                      Assert.Equal("11|Commessa undici|1|Lotto A|A1|10|1;11|Commessa undici|2|Lotto B|A2|20|2;12|Commessa dodici|1|Lotto A|A1|30|4", Righe(d))
                      Assert.True(d.lp_commeca.Visible AndAlso d.lp_lotto.Visible AndAlso d.lp_ubicaz.Visible)
                      d.tlbEsci.PerformClick()
                      Assert.False(d.Visible)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Raggruppa_SommaPerLeDimensioniPremute()
        Dettaglio(Sub(d)
                      d.tlbCommessa.PerformClick()
                      ' Grouping by commessa alone gives commessa 11 the sums 10 + 20 = 30 and 1 +
                      ' 2 = 3. The lotto drops to 0 with no description, and the ubicazione is
                      ' blank.
                      Assert.Equal("11|Commessa undici|0|||30|3;12|Commessa dodici|0|||30|4", Righe(d))
                      Assert.False(d.lp_lotto.Visible OrElse d.lp_ubicaz.Visible)
                      d.tlbUbicazioni.PerformClick()
                      ' With commessa and ubicazione both pressed, every pair is already distinct,
                      ' so the three source rows come back with only the lotto blanked.
                      Assert.Equal("11|Commessa undici|0||A1|10|1;11|Commessa undici|0||A2|20|2;12|Commessa dodici|0||A1|30|4", Righe(d))
                      d.tlbCommessa.PerformClick()
                      ' A second press releases Commessa, leaving ubicazione alone: A1 sums 10 +
                      ' 30 = 40 and 1 + 4 = 5.
                      Assert.Equal("0||0||A1|40|5;0||0||A2|20|2", Righe(d))
                      Assert.False(d.lp_commeca.Visible)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Raggruppamento_RicordatoPerUtente()
        Dettaglio(Sub(d) d.tlbLotti.PerformClick())
        ' The pressed state is written under program BNMGDEPR for operator tester, as "-1" when
        ' pressed and "0" when released.
        Assert.Equal("-1", oApp.Sql("SELECT ts_valore FROM setting WHERE ts_prog = 'BNMGDEPR' AND ts_chiave = 'RaggrLotto' AND ts_opnome = 'tester'").Rows(0)(0))
        Assert.Equal("0", oApp.Sql("SELECT ts_valore FROM setting WHERE ts_prog = 'BNMGDEPR' AND ts_chiave = 'RaggrCommeca'").Rows(0)(0))
        Dettaglio(Sub(d)
                      Assert.True(d.tlbLotti.Down)
                      Assert.False(d.tlbCommessa.Down)
                      ' Reopening restores grouping by lotto: lotto 1 sums 10 + 30 = 40 and 1 + 4
                      ' = 5, and lotto 2 keeps 20 and 2.
                      Assert.Equal("0||1|Lotto A||40|5;0||2|Lotto B||20|2", Righe(d))
                  End Sub)

        ' With one managed dimension only, no grouping is offered, whatever was remembered.
        oApp.Sql("UPDATE artico SET ar_gescomm = 'N', ar_gesubic = 'N'")
        Dettaglio(Sub(d)
                      Assert.False(d.tlbLotti.Down OrElse d.tlbLotti.Enabled OrElse d.tlbCommessa.Enabled)
                      ' The remembered lotto grouping is ignored, so all three rows stay separate.
                      Assert.Equal(3, d.dsDepr.Tables("LOTCPRO").Rows.Count)
                      Assert.False(d.lp_commeca.Visible OrElse d.lp_ubicaz.Visible)
                  End Sub)
    End Sub
End Class
