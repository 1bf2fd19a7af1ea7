''' <summary>
''' Drives the FRMMGBARC barcode grid for article ART1, unit PZ, through its toolbar, grid focus and
''' TestApp's queued answers, inputs and zoom choices, then checks the barcode table, the dataset
''' and the recorded messages. Barcode and Opzione seed codes and options before Apri opens the
''' form, and Codici reads ART1's saved codes back sorted. EanValido checks every generated code
''' through CLEMGARMD.CifraControlloEAN, which is also tested alone on known codes.
''' </summary>
Public Class FRMMGBARCTests
    Implements IDisposable

    Private ReadOnly oApp As New TestApp

    Public Sub New()
        oApp.Sql("DELETE FROM barcode; DELETE FROM artico; DELETE FROM tabtagl; DELETE FROM artfasi; DELETE FROM tabumis; DELETE FROM setting")
        oApp.Sql("INSERT INTO artico (codditt, ar_codart, ar_descr, ar_unmis) VALUES ('PROVA', 'ART1', 'Articolo', 'PZ'), ('PROVA', 'ART2', 'Altro', 'PZ')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList() : f.Dispose() : Next
    End Sub

    Private Function Apri(Optional ByVal oPar As CLE__CLDP = Nothing) As FRMMGBARC
        If oPar Is Nothing Then oPar = New CLE__CLDP
        ' Whatever oPar brings, the article and unit are forced to ART1 and PZ. Tests vary only
        ' the caller (strPar1), the phases flag (bPar1) and the size table (dPar4).
        oPar.strPar2 = "ART1"
        oPar.strPar3 = "PZ"
        Return oApp.Apri(Of FRMMGBARC)(oPar)
    End Function

    Private Sub Barcode(ByVal strCode As String, Optional ByVal strCodart As String = "ART1", Optional ByVal nFase As Integer = 0)
        ' Each seeded code is type E, quantity 1 and unit PZ, and belongs to ART1 unless another
        ' article is given.
        oApp.Sql("INSERT INTO barcode (codditt, bc_code, bc_codart, bc_unmis, bc_quant, bc_tipo, bc_fase) VALUES ('PROVA', @p0, @p1, 'PZ', 1, 'E', @p2)", strCode, strCodart, nFase)
    End Sub

    Private Sub Opzione(ByVal strProg As String, ByVal strChiave As String, ByVal strValore As String)
        oApp.Sql("INSERT INTO setting (ts_prog, ts_sezione, ts_chiave, ts_opnome, ts_valore) VALUES (@p0, 'OPZIONI', @p1, '', @p2)", strProg, strChiave, strValore)
    End Sub

    Private Function Codici(Optional ByVal strCodart As String = "ART1") As List(Of String)
        Return oApp.Sql("SELECT bc_code FROM barcode WHERE bc_codart = @p0 ORDER BY bc_code", strCodart).Rows.Cast(Of DataRow).Select(Function(r) CStr(r!bc_code)).ToList()
    End Function

    Private Shared Function EanValido(ByVal s As String) As Boolean
        ' The check digit is recomputed from all characters but the last and compared with the
        ' last one, so s must hold at least one character.
        Return CLEMGARMD.CifraControlloEAN(s.Substring(0, s.Length - 1)) = s.Substring(s.Length - 1)
    End Function

    <Fact>
    Public Sub Apri_MostraIBarcodeDellArticoloConLaFase()
        oApp.Sql("INSERT INTO artfasi (codditt, af_codart, af_fase, af_descr) VALUES ('PROVA', 'ART1', 10, 'Taglio')")
        Barcode("111", nFase:=10)
        Barcode("222", "ART2")
        ' Opened from BNMGARTI with phases on, only ART1's code loads and phase 10 shows as
        ' Taglio. Without BNTCARTV or the variable-barcode option, the size column and the weight
        ' button stay hidden.
        Dim frm As FRMMGBARC = Apri(New CLE__CLDP With {.bPar1 = True, .strPar1 = "BNMGARTI"})
        Dim dtt As DataTable = frm.dsBarc.Tables("BARCODE")
        Assert.Equal(1, dtt.Rows.Count)
        Assert.Equal("Taglio", dtt.Rows(0)!xx_fase)
        Assert.True(frm.tlbZoom.Visible)
        Assert.False(frm.bc_tagl.Visible)
        Assert.False(frm.tlbGeneraEAN13p.Visible)
        Assert.Empty(oApp.Messaggi)
    End Sub

    <Fact>
    Public Sub NuovoModificaSalva_ScriveIBarcode()
        Dim frm As FRMMGBARC = Apri()
        frm.tlbNuovo.PerformClick()
        Assert.True(frm.bc_code.Enabled)
        frm.grvBarc.SetFocusedRowCellValue(frm.bc_code, "12345")
        ' Saving the new row stores unit PZ and today's insertion date. The later quantity change
        ' is saved by Esci with today as the update date.
        frm.tlbSalva.PerformClick()
        Dim dt As DataTable = oApp.Sql("SELECT bc_unmis, bc_quant, bc_datins FROM barcode WHERE bc_code = '12345' AND bc_codart = 'ART1'")
        Assert.Equal("PZ", dt.Rows(0)!bc_unmis)
        Assert.Equal(Today, CDate(dt.Rows(0)!bc_datins))
        frm.grvBarc.SetFocusedRowCellValue(frm.bc_quant, 6D)
        frm.tlbEsci.PerformClick()
        dt = oApp.Sql("SELECT bc_quant, bc_datagg FROM barcode WHERE bc_code = '12345'")
        Assert.Equal(6D, CDec(dt.Rows(0)!bc_quant))
        Assert.Equal(Today, CDate(dt.Rows(0)!bc_datagg))
        Assert.False(frm.Visible)
    End Sub

    <Fact>
    Public Sub Nuovo_ParteDalBarcode()
        Barcode("12345670")
        Dim frm As FRMMGBARC = Apri()
        frm.tlbNuovo.PerformClick()
        Assert.Same(frm.bc_code, frm.grvBarc.FocusedColumn)
    End Sub

    <Fact>
    Public Sub Salva_RifiutaCodiceVuotoODiAltri()
        Barcode("999", "ART2")
        Dim frm As FRMMGBARC = Apri()
        frm.tlbNuovo.PerformClick()
        ' The refusals come in order: empty code, then a code already owned by ART2. Neither is
        ' written.
        frm.grvBarc.SetFocusedRowCellValue(frm.bc_code, "")
        frm.tlbSalva.PerformClick()
        Assert.True(oApp.Detto("ERR:Il campo 'Barcode' è obbligatorio."))
        frm.grvBarc.SetFocusedRowCellValue(frm.bc_code, "999")
        frm.tlbSalva.PerformClick()
        Assert.True(oApp.Detto("ERR:Il barcode '999' è già utilizzato dall'articolo 'ART2'."))
        Assert.Empty(Codici())
        ' closing with the refused row keeps the screen open
        frm.Close()
        Assert.True(frm.Visible)
        frm.tlbRipristina.PerformClick()
        Assert.Equal(0, frm.dsBarc.Tables("BARCODE").Rows.Count)
    End Sub

    <Fact>
    Public Sub CancellaERipristina()
        Barcode("111")
        Barcode("222")
        Dim frm As FRMMGBARC = Apri()
        frm.grvBarc.SetFocusedRowCellValue(frm.bc_quant, 9D)
        ' Ripristina puts the quantity back to the stored 1. Cancella then asks for confirmation
        ' and removes code 111.
        frm.tlbRipristina.PerformClick()
        Assert.Equal(1D, CDec(frm.dsBarc.Tables("BARCODE").Rows(0)!bc_quant))
        frm.tlbCancella.PerformClick()
        Assert.Equal({"222"}, Codici())
        Assert.True(oApp.Detto("ASK:Confermi la cancellazione della riga?"))
    End Sub

    <Fact>
    Public Sub LasciareLaRigaModificata_LaSalva()
        Barcode("111")
        Barcode("222")
        Dim frm As FRMMGBARC = Apri()
        frm.grvBarc.SetFocusedRowCellValue(frm.bc_quant, 4D)
        frm.grvBarc.FocusRow(1)
        Assert.Equal(4D, CDec(oApp.Sql("SELECT bc_quant FROM barcode WHERE bc_code = '111'").Rows(0)!bc_quant))
        ' a new row leaves the changed one first, and is not saved with it
        frm.grvBarc.SetFocusedRowCellValue(frm.bc_quant, 7D)
        frm.tlbNuovo.PerformClick()
        Assert.Equal(7D, CDec(oApp.Sql("SELECT bc_quant FROM barcode WHERE bc_code = '222'").Rows(0)!bc_quant))
        Assert.Equal({"111", "222"}, Codici())
        Assert.True(frm.bc_code.Enabled)
    End Sub

    <Fact>
    Public Sub GeneraEAN_SulPrefissoAziendaOInterno()
        ' With prefix 8001234 and ART2 already holding serial 00005, the two EAN13 presses are
        ' expected to give serials 00006 and 00007, with check digits 6 and 3. The EAN8 press
        ' gives 2000001 with check digit 1, stored as type 8.
        Opzione("BSMGARTI", "Indicod", "-1")
        Opzione("BSMGARTI", "PrefixEAN13", "8001234")
        Barcode("8001234000059", "ART2")
        Dim frm As FRMMGBARC = Apri()
        frm.tlbGeneraEAN13.PerformClick()
        frm.tlbGeneraEAN13.PerformClick()
        frm.tlbGeneraEAN8.PerformClick()
        frm.tlbSalva.PerformClick()
        Dim c As List(Of String) = Codici()
        Assert.Equal({"20000011", "8001234000066", "8001234000073"}, c)
        Assert.All(c, Sub(s) Assert.True(EanValido(s)))
        Assert.Equal({"8", "E", "E"}, oApp.Sql("SELECT bc_tipo FROM barcode WHERE bc_codart = 'ART1' ORDER BY bc_code").Rows.Cast(Of DataRow).Select(Function(r) CStr(r!bc_tipo)))
    End Sub

    <Fact>
    Public Sub CifraDiControllo_CodiciNoti()
        ' For 400638133393, the digits weighted 1,3,1,3… from the left sum to 89, so the check
        ' digit is 10 − 9 = 1.
        Assert.Equal("1", CLEMGARMD.CifraControlloEAN("400638133393"))
        ' EAN8 bases are weighted 3,1,3… from the left: 27+6+9+8+15+0+21 = 86, giving 4.
        Assert.Equal("4", CLEMGARMD.CifraControlloEAN("9638507"))
        Assert.Equal("1", CLEMGARMD.CifraControlloEAN("800123400001"))
    End Sub

    <Fact>
    Public Sub ControllaEAN_CompletaVerificaERifiuta()
        Barcode("400638133393")
        Barcode("96385075")
        Barcode("ABC")
        Dim frm As FRMMGBARC = Apri()
        Dim dtt As DataTable = frm.dsBarc.Tables("BARCODE")
        ' A 12-digit code gets its check digit appended on the first press, and the second press
        ' finds the 13-digit code correct.
        frm.tlbControllaEAN13.PerformClick()
        Assert.Equal("4006381333931", dtt.Rows(0)!bc_code)
        frm.tlbControllaEAN13.PerformClick()
        Assert.True(oApp.Detto("INFO:Il codice EAN13 '4006381333931' è corretto."))
        frm.tlbSalva.PerformClick()
        frm.grvBarc.FocusRow(1)
        ' A wrong EAN8 check digit is reported with the expected digit, and the code is left
        ' unchanged. ABC is refused for not having 7 or 8 digits.
        frm.tlbControllaEAN8.PerformClick()
        Assert.True(oApp.Detto("ERR:Il codice EAN8 '96385075' non è corretto: la cifra di controllo deve essere 4."))
        Assert.Equal("96385075", dtt.Rows(1)!bc_code)
        frm.grvBarc.FocusRow(2)
        frm.tlbControllaEAN8.PerformClick()
        Assert.True(oApp.Detto("ERR:Il codice 'ABC' non è un EAN8: deve avere 7 o 8 cifre."))
        Assert.Contains("4006381333931", Codici())
    End Sub

    <Fact>
    Public Sub GeneraPerTaglia_UnCodicePerTaglia()
        oApp.Sql("INSERT INTO tabtagl (tb_codtagl, tb_dest01, tb_dest02, tb_dest04) VALUES (5, 'S', 'M', 'XL')")
        ' Size table 5 fills sizes 1, 2 and 4 only, so one EAN8 code per filled size is expected:
        ' S, M and XL in code order. A new row then starts with the first size.
        Dim frm As FRMMGBARC = Apri(New CLE__CLDP With {.strPar1 = "BNTCARTV", .dPar4 = 5})
        Assert.True(frm.bc_tagl.Visible)
        frm.tlbGeneraEAN8t.PerformClick()
        Dim dt As DataTable = oApp.Sql("SELECT bc_code, bc_tagl, bc_tipo FROM barcode WHERE bc_codart = 'ART1' ORDER BY bc_code")
        Assert.Equal({"S", "M", "XL"}, dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r!bc_tagl)))
        Assert.All(dt.Rows.Cast(Of DataRow), Sub(r) Assert.True(CStr(r!bc_code).Length = 8 AndAlso EanValido(CStr(r!bc_code)) AndAlso CStr(r!bc_tipo) = "8"))
        Assert.Equal(3, frm.dsBarc.Tables("BARCODE").Rows.Count)
        frm.tlbNuovo.PerformClick()
        Assert.Equal("S", frm.grvBarc.NTSGetCurrentDataRow!bc_tagl)
    End Sub

    <Fact>
    Public Sub TagliaSenzaTabella_NascondeLaColonna()
        ' Size table 7 does not exist, so the size column and the size-based EAN13 button are
        ' hidden without any message.
        Dim frm As FRMMGBARC = Apri(New CLE__CLDP With {.strPar1 = "BNTCARTV", .dPar4 = 7})
        Assert.False(frm.bc_tagl.Visible)
        Assert.False(frm.tlbGeneraEAN13t.Visible)
        Assert.Empty(oApp.Messaggi)
    End Sub

    <Fact>
    Public Sub GeneraEAN13PesoEValore()
        ' With this option on, the weight button turns 123 into 21, 00123, 00000 and check digit
        ' 5. The value button refuses 1234567 as too long and turns 77 into 22, 00077, 00000 and
        ' check digit 4. A weight press on an empty row is expected to give 00124.
        Opzione("BSREGDOC", "AbilBarcodeVariabili", "1")
        Dim frm As FRMMGBARC = Apri()
        Assert.True(frm.tlbGeneraEAN13p.Visible)
        frm.tlbNuovo.PerformClick()
        frm.grvBarc.SetFocusedRowCellValue(frm.bc_code, "123")
        frm.tlbGeneraEAN13p.PerformClick()
        frm.tlbNuovo.PerformClick()
        frm.grvBarc.SetFocusedRowCellValue(frm.bc_code, "1234567")
        frm.tlbGeneraEAN13v.PerformClick()
        Assert.True(oApp.Detto("ERR:Per il barcode EAN13 a valore indicare un codice articolo di 5 cifre al massimo."))
        frm.grvBarc.SetFocusedRowCellValue(frm.bc_code, "77")
        frm.tlbGeneraEAN13v.PerformClick()
        frm.tlbNuovo.PerformClick()
        frm.tlbGeneraEAN13p.PerformClick()
        Dim c As List(Of String) = Codici()
        Assert.Equal({"2100123000005", "2100124000004", "2200077000004"}, c)
        Assert.All(c, Sub(s) Assert.True(EanValido(s)))
    End Sub

    <Fact>
    Public Sub GiftCard_GeneraINumeriChiesti()
        oApp.Sql("UPDATE artico SET ar_flgift = 'S' WHERE ar_codart = 'ART1'")
        Opzione("BSMGARTI", "PrefixEAN13GiftCard", "98")
        Barcode("9800000000052", "ART2")
        Dim frm As FRMMGBARC = Apri()
        Assert.False(frm.tlbGeneraEAN13.Visible)
        Assert.True(frm.tlbGiftCard.Visible AndAlso frm.tlbGiftCard.Enabled)
        ' oApp.Input answers the number prompt. 0 and empty input create nothing, while 2 creates
        ' two codes numbered after ART2's serial 00005.
        oApp.Input.Enqueue("0")
        frm.tlbGiftCard.PerformClick()
        oApp.Input.Enqueue("")
        frm.tlbGiftCard.PerformClick()
        Assert.Empty(Codici())
        oApp.Input.Enqueue("2")
        frm.tlbGiftCard.PerformClick()
        Assert.Equal({"9800000000069", "9800000000076"}, Codici())
        Assert.Equal(2, frm.dsBarc.Tables("BARCODE").Rows.Count)
    End Sub

    <Theory>
    <InlineData("", "non è stata configurata")>
    <InlineData("8001234", "non può essere uguale")>
    Public Sub GiftCard_PrefissoMancanteOUgualeDisabilita(ByVal strPrefisso As String, ByVal strMsg As String)
        ' With the gift flag set, a missing gift prefix, or one equal to the normal EAN13 prefix,
        ' is reported on opening and disables the gift-card button.
        oApp.Sql("UPDATE artico SET ar_flgift = 'S' WHERE ar_codart = 'ART1'")
        Opzione("BSMGARTI", "PrefixEAN13", "8001234")
        Opzione("BSMGARTI", "PrefixEAN13GiftCard", strPrefisso)
        Dim frm As FRMMGBARC = Apri()
        Assert.True(oApp.Detto(strMsg))
        Assert.False(frm.tlbGiftCard.Enabled)
    End Sub

    <Fact>
    Public Sub Stampa_ElencaIBarcodeDellArticolo()
        Barcode("111")
        Barcode("O'K")
        Barcode("222", "ART2")
        If IO.Directory.Exists(oApp.PrintDir) Then IO.Directory.Delete(oApp.PrintDir, True)
        Dim frm As FRMMGBARC = Apri()
        ' The printed file lists only ART1's codes, keeps the apostrophe in O'K and counts 2 rows.
        ' The screen preview afterwards writes no second file.
        frm.tlbStampa.PerformClick()
        Dim strTesto As String = IO.File.ReadAllText(IO.Directory.GetFiles(oApp.PrintDir).Single())
        Assert.Contains("Barcode articolo : ART1", strTesto)
        Assert.Contains("O'K", strTesto)
        Assert.DoesNotContain("222", strTesto)
        Assert.Contains("Righe: 2", strTesto)
        frm.tlbStampaVideo.PerformClick()
        Dim frmAnt As Form = Application.OpenForms("CrpeAnteprima")
        Assert.Contains("111", frmAnt.Controls(0).Text)
        frmAnt.Close()
        Assert.Equal(1, IO.Directory.GetFiles(oApp.PrintDir).Length)
    End Sub

    <Fact>
    Public Sub Stampa_FormulaNonGestitaRifiutata()
        Dim oMenu As New CLE__MENU(oApp)
        Dim ss As Object = oMenu.ReportPEInit("PROVA", Nothing, "BSMGARTI", "Reports1", " ", 0, 1, "BSMGBARC.RPT", False, "x", False)
        ' Or 1 = 1 is outside what the print accepts, so ReportPEVai returns 0 and reports the
        ' formula.
        oMenu.PESetSelectionFormula(ss(0, 1), "{BARCODE.codditt} = 'PROVA' Or 1 = 1")
        Assert.Equal(0, oMenu.ReportPEVai(ss(0, 1)))
        Assert.True(oApp.Detto("ERR:Formula di selezione non gestita dalla stampa"))
    End Sub

    <Fact>
    Public Sub ZoomFase_MetteLaFaseScelta()
        oApp.Sql("INSERT INTO artfasi (codditt, af_codart, af_fase, af_descr) VALUES ('PROVA', 'ART1', 20, 'Montaggio')")
        Barcode("111")
        Dim frm As FRMMGBARC = Apri(New CLE__CLDP With {.bPar1 = True, .strPar1 = "BNMGARTI"})
        ' The zoom is answered with its first row, the only artfasi row (phase 20), and the
        ' ZOOM:ZOOMARTFASI message shows the phases zoom was used.
        oApp.Zoom = Function(dt) dt.Rows(0)
        frm.grBarc.Grid.Focus()
        frm.ActiveControl = frm.grBarc
        frm.grvBarc.FocusedColumn = frm.bc_fase
        frm.tlbZoom.PerformClick()
        Assert.True(oApp.Detto("ZOOM:ZOOMARTFASI"))
        Dim dr As DataRow = frm.dsBarc.Tables("BARCODE").Rows(0)
        Assert.Equal(20, CInt(dr!bc_fase))
        Assert.Equal("Montaggio", dr!xx_fase)
    End Sub

    <Fact>
    Public Sub ImpostaStampante_ApreLaSceltaDellaStampante()
        Dim frm As FRMMGBARC = Apri()
        Dim strVisto As String = ""
        ' PerformClick blocks while the modal dialog is open. The timer ticks inside that dialog's
        ' message loop every 50 ms, records the title of the first visible modal form other than
        ' frm, and closes it so the click returns.
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x IsNot frm AndAlso x.Visible AndAlso x.Modal)
                                 If f Is Nothing Then Return
                                 tmr.Stop()
                                 strVisto = f.Text
                                 f.Close()
                             End Sub
        tmr.Start()
        frm.tlbImpostaStampante.PerformClick()
        tmr.Stop()
        Assert.NotEqual("", strVisto)
        Assert.Empty(oApp.Messaggi)
    End Sub
End Class
