''' <summary>
''' The article's business entity: its data per warehouse, barcodes, phases, gift card and stock
''' progressives, read and written in the program's database.
''' </summary>
Public Class CLEMGARMD
    Inherits CLE__BASN

    Public strDitta As String = ""
    ''' <summary>The program that opened the screen (e.g. BNTCARTV).</summary>
    Public strPrgParent As String = ""

    ''' <summary>The supplementary modules the company's licence enables: there is no licence, so none.</summary>
    Public Function ModuliSupDittaDitt(ByVal strDittaLic As String) As Integer
        Return 0
    End Function

    ''' <summary>Tells the form an error; the answer is not needed.</summary>
    Protected Sub Errore(ByVal strMessaggio As String)
        ThrowRemoteEvent(New NTSEventArgs(NTSEventArgs.TipoErrore, oApp.Tr(Me, 0, strMessaggio)))
    End Sub

    ''' <summary>
    ''' A deleted row, a new one other than the record a part starts from (NuovaRegistrata) or that
    ''' record with a value other than the one it was made with, or a loaded one with a stored value
    ''' other than the loaded one (a form writes every bound field back, which marks the row modified
    ''' even when nothing changed).
    ''' </summary>
    Protected Function TabellaCambiata(ByVal dtt As DataTable) As Boolean
        If dtt Is Nothing Then Return False
        For Each dr As DataRow In dtt.Rows
            Select Case dr.RowState
                Case DataRowState.Deleted
                    Return True
                Case DataRowState.Added
                    If Not dtt.ExtendedProperties.ContainsKey(dr) OrElse Diversa(dr, CType(dtt.ExtendedProperties(dr), Object())) Then Return True
                Case DataRowState.Modified
                    If Diversa(dr, dtt.Columns.Cast(Of DataColumn).Select(Function(dc) dr(dc, DataRowVersion.Original)).ToArray()) Then Return True
            End Select
        Next
        Return False
    End Function

    ''' <summary>Whether a stored (not xx_) value of the row differs from the one given for its column.</summary>
    Private Function Diversa(ByVal dr As DataRow, ByVal aValori() As Object) As Boolean
        For Each dc As DataColumn In dr.Table.Columns
            If Not dc.ColumnName.StartsWith("xx_") AndAlso Not aValori(dc.Ordinal).Equals(dr(dc)) Then Return True
        Next
        Return False
    End Function

    ''' <summary>Adds the new record a part starts from, and keeps the values it is made with.</summary>
    Protected Sub NuovaRegistrata(ByVal dtt As DataTable, ByVal dr As DataRow)
        dtt.Rows.Add(dr)
        dtt.ExtendedProperties(dr) = dr.ItemArray
    End Sub

    ''' <summary>Puts the row at the position of the filtered rows back as it was loaded; True when it was a new row.</summary>
    Protected Function RipristinaRiga(ByVal dtt As DataTable, ByVal nPosition As Integer, ByVal strFilter As String) As Boolean
        Dim dv As New DataView(dtt, If(strFilter, ""), "", DataViewRowState.CurrentRows)
        If nPosition < 0 OrElse nPosition >= dv.Count Then Return False
        Dim dr As DataRow = dv(nPosition).Row
        Dim bNuova As Boolean = dr.RowState = DataRowState.Added
        dr.RejectChanges()
        Return bNuova
    End Function

#Region "Gift"
    Public dttGift As DataTable
    Private strGiftCodart As String = ""

    ''' <summary>The gift card data of the article, or a new row when it has none.</summary>
    Public Function GiftApri(ByVal strDittaApri As String, ByVal strCodart As String, ByRef dttOut As DataTable) As Boolean
        strDitta = strDittaApri
        strGiftCodart = strCodart
        dttGift = dttOut
        dttGift.Clear()
        dttGift.Merge(ApriTabella("SELECT * FROM articogift WHERE codditt = @p0 AND ag_codart = @p1", strDitta, strCodart))
        dttGift.AcceptChanges()
        If dttGift.Rows.Count = 0 Then GiftNuovo()
        Return True
    End Function

    Private Sub GiftNuovo()
        Dim dr As DataRow = dttGift.NewRow
        dr!codditt = strDitta
        dr!ag_codart = strGiftCodart
        dr!ag_asaldo = "N"
        dr!ag_rimbors = "N"
        dr!ag_durata = 0
        dr!ag_valore = 0
        NuovaRegistrata(dttGift, dr)
    End Sub

    Public Function GiftRecordIsChanged() As Boolean
        Return TabellaCambiata(dttGift)
    End Function

    Public Function GiftSalva(ByVal bDelete As Boolean) As Boolean
        SalvaTabella(dttGift, "articogift", "codditt", "ag_codart")
        dttGift.AcceptChanges()
        Return True
    End Function

    ''' <summary>Puts the row back as loaded; a new row becomes a new row again.</summary>
    Public Sub GiftRipristina(ByVal nPosition As Integer, ByVal strFilter As String)
        If RipristinaRiga(dttGift, nPosition, strFilter) Then GiftNuovo()
    End Sub
#End Region

    ' The article's data per warehouse (and phase): table ARTMAGA.
#Region "Arma"
    Public strArmaCodart As String = ""
    Public bArmaGesfasi As Boolean
    Public strArmaUltfase As String = ""
    Public nArmaCodtagl As Integer
    ''' <summary>No warning on a reorder policy that the stock levels don't support.</summary>
    Public bNoMsgCongruenzaPolSconte As Boolean
    Private dsArma As DataSet

    ''' <summary>The article's rows per warehouse into table ARTMAGA, warehouse and phase decoded.</summary>
    Public Function ArmaApri(ByVal strDittaApri As String, ByVal strCodart As String, ByRef ds As DataSet) As Boolean
        strDitta = strDittaApri
        strArmaCodart = strCodart
        dsArma = ds
        Dim dtt As DataTable = ApriTabella("SELECT artmaga.*, COALESCE(tb_desmaga, '') AS xx_codmaga, COALESCE(af_descr, '') AS xx_fase FROM artmaga" &
            " LEFT JOIN tabmaga ON tabmaga.codditt = artmaga.codditt AND tb_codmaga = am_codmaga" &
            " LEFT JOIN artfasi ON artfasi.codditt = artmaga.codditt AND af_codart = am_codart AND af_fase = am_fase" &
            " WHERE artmaga.codditt = @p0 AND am_codart = @p1 ORDER BY am_codmaga, am_fase", strDitta, strCodart)
        dtt.TableName = "ARTMAGA"
        If ds.Tables.Contains("ARTMAGA") Then ds.Tables.Remove("ARTMAGA")
        ds.Tables.Add(dtt)
        For Each c As DataColumn In dtt.Columns
            c.ReadOnly = False
            c.AllowDBNull = True
        Next
        AddHandler dtt.TableNewRow, AddressOf ArmaNuovaRiga
        AddHandler dtt.ColumnChanged, AddressOf ArmaColonnaCambiata
        Return True
    End Function

    Private Sub ArmaNuovaRiga(ByVal sender As Object, ByVal e As DataTableNewRowEventArgs)
        For Each c As DataColumn In e.Row.Table.Columns
            If c.DataType Is GetType(Decimal) OrElse c.DataType Is GetType(Integer) Then e.Row(c) = 0
            If c.DataType Is GetType(String) Then e.Row(c) = ""
        Next
        e.Row!am_codmaga = DBNull.Value
        e.Row!codditt = strDitta
        e.Row!am_codart = strArmaCodart
        e.Row!am_polriord = "F"
        e.Row!am_perragg = "G"
        e.Row!am_ultagg = Today
        e.Row!am_opnome = oApp.User
    End Sub

    Private Sub ArmaColonnaCambiata(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
        Select Case e.Column.ColumnName
            Case "am_codmaga"
                e.Row!xx_codmaga = NTSCStr(LeggiValore("SELECT tb_desmaga FROM tabmaga WHERE codditt = @p0 AND tb_codmaga = @p1", strDitta, NTSCInt(e.Row!am_codmaga)))
            Case "am_fase"
                e.Row!xx_fase = NTSCStr(LeggiValore("SELECT af_descr FROM artfasi WHERE codditt = @p0 AND af_codart = @p1 AND af_fase = @p2", strDitta, NTSCStr(e.Row!am_codart), NTSCInt(e.Row!am_fase)))
        End Select
    End Sub

    Public Function ArmaRecordIsChanged() As Boolean
        Return dsArma IsNot Nothing AndAlso TabellaCambiata(dsArma.Tables("ARTMAGA"))
    End Function

    ''' <summary>
    ''' Deletes the row with the given keys (bDelete), or writes the changed rows: refused for an
    ''' unknown warehouse, or a warehouse and phase the article already has.
    ''' </summary>
    Public Function ArmaSalva(ByVal bDelete As Boolean, ByVal strCodart As String, ByVal strMaga As String, ByVal strFase As String) As Boolean
        Dim dtt As DataTable = dsArma.Tables("ARTMAGA")
        If bDelete Then
            Esegui("DELETE FROM artmaga WHERE codditt = @p0 AND am_codart = @p1 AND am_codmaga = @p2 AND am_fase = @p3", strDitta, strCodart, NTSCInt(strMaga), NTSCInt(strFase))
            For Each dr As DataRow In dtt.Select("", "", DataViewRowState.Deleted)
                dr.AcceptChanges()
            Next
            Return True
        End If
        For Each dr As DataRow In dtt.Select("", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent)
            If NTSCInt(LeggiValore("SELECT COUNT(*) FROM tabmaga WHERE codditt = @p0 AND tb_codmaga = @p1", strDitta, NTSCInt(dr!am_codmaga))) = 0 Then
                Errore("Codice magazzino " & NTSCStr(dr!am_codmaga) & " inesistente.")
                Return False
            End If
            If dtt.Select("am_codmaga = " & NTSCInt(dr!am_codmaga) & " AND am_fase = " & NTSCInt(dr!am_fase)).Length > 1 Then
                Errore("Il magazzino " & NTSCStr(dr!am_codmaga) & " per la fase " & NTSCStr(dr!am_fase) & " è già presente per l'articolo.")
                Return False
            End If
            If Not bNoMsgCongruenzaPolSconte AndAlso (NTSCStr(dr!am_polriord) = "M" OrElse NTSCStr(dr!am_polriord) = "N") AndAlso NTSCDec(dr!am_scomin) = 0 Then
                ThrowRemoteEvent(New NTSEventArgs(NTSEventArgs.TipoInfo, oApp.Tr(Me, 0, "Con la politica di riordino a punto di riordino indicare la scorta minima (magazzino " & NTSCStr(dr!am_codmaga) & ").")))
            End If
        Next
        SalvaTabella(dtt, "artmaga", "codditt", "am_codart", "am_codmaga", "am_fase")
        dtt.AcceptChanges()
        Return True
    End Function

    Public Sub ArmaRipristina(ByVal nPosition As Integer, ByVal strFilter As String)
        RipristinaRiga(dsArma.Tables("ARTMAGA"), nPosition, strFilter)
    End Sub
#End Region

    ' The production phases of an article (ARTFASI) for FRMMGFASI: open, number a new phase by itself,
    ' decode the work type, save, restore, and refuse to delete a phase the article still uses.
#Region "Fasi"
    ''' <summary>The article whose phases are opened.</summary>
    Public strFasiCodart As String = ""
    ''' <summary>The colour of the article, joined to it when the progressives are opened.</summary>
    Public strFasiColore As String = ""
    ''' <summary>The caller's quantity, handed on to the total progressives.</summary>
    Public dFasiPerqta As Decimal
    Public dttFasi As DataTable

    Private ReadOnly aFasiChiavi() As String = {"codditt", "af_codart", "af_fase"}

    ''' <summary>The phases of the article into the table "ARTFASI" of dsOut, the work type decoded.</summary>
    Public Function FasiApri(ByVal strDittaApri As String, ByVal strCodart As String, ByRef dsOut As DataSet) As Boolean
        strDitta = strDittaApri
        strFasiCodart = strCodart
        Dim dtt As DataTable = ApriTabella("SELECT f.*, COALESCE(l.tb_deslavo, '') AS xx_codlavo, '' AS xx_codtcdc, '' AS xx_coddica, '' AS xx_coddicv" &
                                           " FROM artfasi f LEFT JOIN tablavo l ON l.codditt = f.codditt AND l.tb_codlavo = f.af_codlavo" &
                                           " WHERE f.codditt = @p0 AND f.af_codart = @p1 ORDER BY f.af_fase", strDitta, strCodart)
        dtt.TableName = "ARTFASI"
        If dsOut.Tables.Contains("ARTFASI") Then dsOut.Tables.Remove("ARTFASI")
        dsOut.Tables.Add(dtt)
        dtt.AcceptChanges()
        dttFasi = dtt
        AddHandler dttFasi.TableNewRow, AddressOf FasiNuovaRiga
        AddHandler dttFasi.ColumnChanging, AddressOf FasiColumnChanging
        Return True
    End Function

    ''' <summary>The phase number is given automatically: one past the highest of the screen and of the database.</summary>
    Private Function FasiProssima() As Integer
        Dim nMax As Integer = NTSCInt(LeggiValore("SELECT COALESCE(MAX(af_fase), 0) FROM artfasi WHERE codditt = @p0 AND af_codart = @p1", strDitta, strFasiCodart))
        For Each dr As DataRow In dttFasi.Rows
            If dr.RowState <> DataRowState.Deleted AndAlso NTSCInt(dr!af_fase) > nMax Then nMax = NTSCInt(dr!af_fase)
        Next
        Return nMax + 1
    End Function

    ''' <summary>A new row: company, article, its phase number, today and the operator.</summary>
    Private Sub FasiNuovaRiga(ByVal sender As Object, ByVal e As DataTableNewRowEventArgs)
        Dim dr As DataRow = e.Row
        dr!codditt = strDitta
        dr!af_codart = strFasiCodart
        dr!af_fase = FasiProssima()
        dr!af_descr = ""
        dr!af_codlavo = 0
        dr!xx_codlavo = ""
        dr!af_ultagg = Now
        dr!af_opnome = oApp.User
        dr!af_livmindb = 0
        dr!af_rrfence = 0
        dr!af_fcorrlt = 0
        dr!af_makebuy = " "
        dr!af_codtcdc = 0
        dr!xx_codtcdc = ""
        dr!af_coddica = ""
        dr!xx_coddica = ""
        dr!af_coddicv = ""
        dr!xx_coddicv = ""
    End Sub

    ''' <summary>The work type is decoded as it is typed; a code not in the work types table is refused.</summary>
    Private Sub FasiColumnChanging(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
        If e.Column.ColumnName.ToLower <> "af_codlavo" Then Return
        Dim nLavo As Integer = NTSCInt(e.ProposedValue)
        If nLavo = 0 Then
            e.Row!xx_codlavo = ""
            Return
        End If
        Dim oDescr As Object = LeggiValore("SELECT tb_deslavo FROM tablavo WHERE codditt = @p0 AND tb_codlavo = @p1", strDitta, nLavo)
        If oDescr Is Nothing Then
            Errore("Codice lavorazione " & nLavo & " inesistente.")
            e.ProposedValue = e.Row(e.Column)
            Return
        End If
        e.Row!xx_codlavo = NTSCStr(oDescr)
    End Sub

    Public Function FasiRecordIsChanged() As Boolean
        Return TabellaCambiata(dttFasi)
    End Function

    ''' <summary>
    ''' Writes the changed phases (bDelete: only the deleted ones). A row the table can't hold is
    ''' refused with a message, and nothing is written.
    ''' </summary>
    Public Function FasiSalva(ByVal bDelete As Boolean) As Boolean
        If bDelete Then
            Dim dttDel As DataTable = dttFasi.GetChanges(DataRowState.Deleted)
            If dttDel IsNot Nothing Then SalvaTabella(dttDel, "artfasi", aFasiChiavi)
            For Each dr As DataRow In dttFasi.Select("", "", DataViewRowState.Deleted)
                dr.AcceptChanges()
            Next
            Return True
        End If

        For Each dr As DataRow In dttFasi.Rows
            If dr.RowState <> DataRowState.Added AndAlso dr.RowState <> DataRowState.Modified Then Continue For
            For Each dc As DataColumn In dttFasi.Columns
                If IsDBNull(dr(dc)) AndAlso dc.ColumnName <> "af_ultagg" Then
                    dr(dc) = If(dc.DataType Is GetType(String), If(dc.ColumnName = "af_makebuy", " ", ""), CObj(0))
                End If
            Next
            If Not FasiRigaValida(dr) Then Return False
            dr!af_ultagg = Now
            dr!af_opnome = oApp.User
        Next

        SalvaTabella(dttFasi, "artfasi", aFasiChiavi)
        dttFasi.AcceptChanges()
        Return True
    End Function

    ''' <summary>What artfasi can't hold: a phase not above zero or already there, a description too long, values out of their ranges.</summary>
    Private Function FasiRigaValida(ByVal dr As DataRow) As Boolean
        Dim nFase As Integer = NTSCInt(dr!af_fase)
        If nFase <= 0 Then
            Errore("La fase deve essere maggiore di zero.")
            Return False
        End If
        If dr.RowState = DataRowState.Added OrElse NTSCInt(dr("af_fase", DataRowVersion.Original)) <> nFase Then
            Dim nUguali As Integer = dttFasi.Select("af_fase = " & nFase).Length
            If nUguali > 1 OrElse NTSCInt(LeggiValore("SELECT COUNT(*) FROM artfasi WHERE codditt = @p0 AND af_codart = @p1 AND af_fase = @p2", dr!codditt, dr!af_codart, nFase)) > 0 Then
                Errore("La fase " & nFase & " è già presente per l'articolo " & NTSCStr(dr!af_codart) & ".")
                Return False
            End If
        End If
        If NTSCStr(dr!af_descr).Length > 40 Then
            Errore("Fase " & nFase & ": la descrizione non può superare 40 caratteri.")
            Return False
        End If
        If Not FasiInIntervallo(dr, "af_livmindb", "Liv.Min.DB", 0, 999) Then Return False
        If Not FasiInIntervallo(dr, "af_rrfence", "RR Fence", 0, 999) Then Return False
        If Not FasiInIntervallo(dr, "af_fcorrlt", "Fattore Correz. L.T.", 0, 9999.99999D) Then Return False
        Return True
    End Function

    Private Function FasiInIntervallo(ByVal dr As DataRow, ByVal strColonna As String, ByVal strNome As String, ByVal dMin As Decimal, ByVal dMax As Decimal) As Boolean
        Dim d As Decimal = NTSCDec(dr(strColonna))
        If d >= dMin AndAlso d <= dMax Then Return True
        Errore("Fase " & NTSCInt(dr!af_fase) & ": " & strNome & " deve essere compreso tra " & dMin & " e " & dMax & ".")
        Return False
    End Function

    ''' <summary>Puts the row back as loaded; a new row goes away.</summary>
    Public Sub FasiRipristina(ByVal nPosition As Integer, ByVal strFilter As String)
        RipristinaRiga(dttFasi, nPosition, strFilter)
    End Sub

    ''' <summary>
    ''' Whether the phase of the row may be deleted: not while the article still uses it in its
    ''' warehouse data, barcodes or progressives.
    ''' </summary>
    Public Function TestPreCancella(ByVal dr As DataRow) As Boolean
        If dr.RowState = DataRowState.Added Then Return True
        Dim strCodart As String = NTSCStr(dr("af_codart", DataRowVersion.Original))
        Dim nFase As Integer = NTSCInt(dr("af_fase", DataRowVersion.Original))
        Dim aUsi(,) As String = {{"artmaga", "am", "Articoli/Magazzini"}, {"barcode", "bc", "Barcode"},
                                 {"artpro", "ap", "Progressivi articolo"}, {"artprox", "apx", "Progressivi totali articolo"}}
        For i As Integer = 0 To aUsi.GetUpperBound(0)
            If NTSCInt(LeggiValore("SELECT COUNT(*) FROM " & aUsi(i, 0) & " WHERE codditt = @p0 AND " & aUsi(i, 1) & "_codart = @p1 AND " & aUsi(i, 1) & "_fase = @p2", strDitta, strCodart, nFase)) > 0 Then
                Errore("Impossibile cancellare la fase " & nFase & ": è utilizzata in " & aUsi(i, 2) & ".")
                Return False
            End If
        Next
        Return True
    End Function
#End Region

    ' The article's barcodes (BARCODE): open, save, restore, the units and sizes the screen offers, the
    ' phase decode, and the EAN8/EAN13 codes: generation on the company prefix or internal numbering,
    ' check digits, per size, variable weight or value, gift cards.
#Region "Barc"
    ''' <summary>The article, its units (main, second package, second unit) and their quantities, as the caller gives them.</summary>
    Public strBarcCodart As String = ""
    Public strBarcUnmis As String = ""
    Public strBarcConfez2 As String = ""
    Public strBarcUnmis2 As String = ""
    Public dBarcQtacon2 As Decimal
    Public dBarcConver As Decimal
    ''' <summary>Phases managed, and the phase new barcodes get.</summary>
    Public bBarcGesfasi As Boolean
    Public dBarcFase As Decimal
    ''' <summary>The article's size table, its sizes (cod, val) and the first of them, which new barcodes get.</summary>
    Public nBarcCodtagl As Integer
    Public dttBc_tagl As New DataTable
    Public strBarcPrimaTaglia As String = ""

    ''' <summary>The options read from the settings when the screen opens.</summary>
    Public bIndicod As Boolean
    Public strPrefixEAN13 As String = ""
    Public strPrefixEAN13GiftCard As String = ""
    Public bBarcodeDerogaQtaBOLL As Boolean
    Public bBarcodeDerogaQtaGSOR As Boolean
    Public bAbilBarcodeVariabili As Boolean
    Public bCodartDaBarcode As Boolean

    Public dttBarc As DataTable

    Private Const EAN8 As Integer = 1
    Private Const EAN13 As Integer = 2
    ''' <summary>Internal numbering (restricted circulation): EAN8 on "2", EAN13 on "20"; variable weight on "21", value on "22".</summary>
    Private Const PrefixInternoEAN8 As String = "2"
    Private Const PrefixInternoEAN13 As String = "20"
    Private Const PrefixPeso As String = "21"
    Private Const PrefixValore As String = "22"

    ''' <summary>The article's barcodes into the table BARCODE of dsOut, with the phase description (xx_fase).</summary>
    Public Function BarcApri(ByVal strDittaApri As String, ByVal strCodart As String, ByRef dsOut As DataSet) As Boolean
        strDitta = strDittaApri
        strBarcCodart = strCodart
        Dim dtt As DataTable = ApriTabella("SELECT b.*, COALESCE(f.af_descr, '') AS xx_fase FROM barcode b LEFT JOIN artfasi f ON f.codditt = b.codditt AND f.af_codart = b.bc_codart AND f.af_fase = b.bc_fase " &
                                           "WHERE b.codditt = @p0 AND b.bc_codart = @p1 ORDER BY b.bc_code", strDitta, strCodart)
        If dsOut.Tables.Contains("BARCODE") Then
            dttBarc = dsOut.Tables("BARCODE")
            dttBarc.Clear()
            dttBarc.Merge(dtt)
        Else
            dtt.TableName = "BARCODE"
            dsOut.Tables.Add(dtt)
            dttBarc = dtt
            AddHandler dttBarc.TableNewRow, AddressOf BarcNuovaRiga
            AddHandler dttBarc.ColumnChanged, AddressOf BarcColonnaCambiata
        End If
        dttBarc.AcceptChanges()
        dttBc_tagl.Clear()
        Return True
    End Function

    ''' <summary>A new barcode belongs to the article, in its unit, phase and first size; its code is still blank.</summary>
    Private Sub BarcNuovaRiga(ByVal sender As Object, ByVal e As DataTableNewRowEventArgs)
        e.Row!codditt = strDitta
        e.Row!bc_code = " "
        e.Row!bc_codart = strBarcCodart
        e.Row!bc_unmis = strBarcUnmis
        e.Row!bc_quant = 1
        e.Row!bc_orins = 0
        e.Row!bc_oragg = 0
        e.Row!bc_tipo = "E"
        e.Row!bc_tagl = strBarcPrimaTaglia
        e.Row!bc_fase = NTSCInt(dBarcFase)
        e.Row!xx_fase = DescrFase(NTSCInt(dBarcFase))
    End Sub

    Private Sub BarcColonnaCambiata(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
        If e.Column.ColumnName = "bc_fase" Then e.Row!xx_fase = DescrFase(NTSCInt(e.Row!bc_fase))
    End Sub

    Private Function DescrFase(ByVal nFase As Integer) As String
        If nFase = 0 Then Return ""
        Return NTSCStr(LeggiValore("SELECT af_descr FROM artfasi WHERE codditt = @p0 AND af_codart = @p1 AND af_fase = @p2", strDitta, strBarcCodart, nFase))
    End Function

    ''' <summary>The units the Conf. column offers: the article's units (tb_codumis), described by the units table.</summary>
    Public Function BarcCaricaUnitaMisura() As DataTable
        Dim dtt As New DataTable
        dtt.Columns.Add("tb_codumis", GetType(String))
        dtt.Columns.Add("tb_desumis", GetType(String))
        For Each strUm As String In {strBarcUnmis, strBarcConfez2, strBarcUnmis2}
            If Trim(strUm) = "" OrElse dtt.Select("tb_codumis = '" & strUm.Replace("'", "''") & "'").Length > 0 Then Continue For
            dtt.Rows.Add(strUm, NTSCStr(LeggiValore("SELECT tb_desumis FROM tabumis WHERE codditt = @p0 AND tb_codumis = @p1", oApp.Ditta, strUm)))
        Next
        Return dtt
    End Function

    ''' <summary>The row of the article's size table (tb_dest01..24); all sizes blank when it has none.</summary>
    Public Sub GetTabTagl(ByRef dttOut As DataTable)
        dttOut = ApriTabella("SELECT * FROM tabtagl WHERE tb_codtagl = @p0", nBarcCodtagl)
        If dttOut.Rows.Count = 0 Then
            Dim dr As DataRow = dttOut.NewRow
            For Each c As DataColumn In dttOut.Columns
                If c.DataType Is GetType(String) Then dr(c) = "" Else dr(c) = 0
            Next
            dttOut.Rows.Add(dr)
        End If
        dttOut.AcceptChanges()
    End Sub

    Public Function BarcRecordIsChanged() As Boolean
        Return TabellaCambiata(dttBarc)
    End Function

    ''' <summary>
    ''' Writes the changed barcodes (new ones get their insertion date and time, changed ones their
    ''' update date and time). A code that another row or another article already holds is refused.
    ''' </summary>
    Public Function BarcSalva(ByVal bDelete As Boolean) As Boolean
        If dttBarc Is Nothing Then Return True
        For Each dr As DataRow In dttBarc.Rows
            If dr.RowState <> DataRowState.Added AndAlso dr.RowState <> DataRowState.Modified Then Continue For
            Dim strCode As String = NTSCStr(dr!bc_code)
            Dim strArticolo As String = ""
            If (From r As DataRow In dttBarc.Rows Where r IsNot dr AndAlso r.RowState <> DataRowState.Deleted AndAlso NTSCStr(r!bc_code) = strCode).Any() Then
                strArticolo = strBarcCodart
            ElseIf Not (dr.RowState = DataRowState.Modified AndAlso NTSCStr(dr("bc_code", DataRowVersion.Original)) = strCode) Then
                strArticolo = NTSCStr(LeggiValore("SELECT bc_codart FROM barcode WHERE codditt = @p0 AND bc_code = @p1", strDitta, strCode))
            End If
            If strArticolo = "" Then Continue For
            Errore("Il barcode '" & strCode & "' è già utilizzato dall'articolo '" & strArticolo & "'.")
            Return False
        Next
        Dim nOra As Integer = CInt(Now.ToString("HHmmss"))
        For Each dr As DataRow In dttBarc.Rows
            Select Case dr.RowState
                Case DataRowState.Added
                    dr!bc_datins = Today
                    dr!bc_orins = nOra
                Case DataRowState.Modified
                    dr!bc_datagg = Today
                    dr!bc_oragg = nOra
            End Select
        Next
        SalvaTabella(dttBarc, "barcode", "codditt", "bc_code")
        dttBarc.AcceptChanges()
        Return True
    End Function

    Public Sub BarcRipristina(ByVal nPosition As Integer, ByVal strFilter As String)
        RipristinaRiga(dttBarc, nPosition, strFilter)
    End Sub
#End Region

#Region "EAN"
    ''' <summary>The check digit of the digits given: weights 3 and 1 from the right.</summary>
    Public Shared Function CifraControlloEAN(ByVal strCifre As String) As String
        Dim nSomma As Integer = 0
        For i As Integer = 0 To strCifre.Length - 1
            nSomma += CInt(Val(strCifre.Chars(strCifre.Length - 1 - i))) * If(i Mod 2 = 0, 3, 1)
        Next
        Return CStr((10 - nSomma Mod 10) Mod 10)
    End Function

    Private Shared Function SoloCifre(ByVal str As String) As Boolean
        Return str <> "" AndAlso str.All(Function(c) Char.IsDigit(c))
    End Function

    Private Shared Function NomeEAN(ByVal nTipo As Integer) As String
        Return If(nTipo = EAN8, "EAN8", "EAN13")
    End Function

    ''' <summary>
    ''' A new code of nLen digits (check digit included) on the prefix, the next after the highest one
    ''' that BARCODE or the rows not yet saved hold; "" when the numbering is used up.
    ''' </summary>
    Private Function ProssimoCodice(ByVal strPrefisso As String, ByVal nLen As Integer, Optional ByVal strCoda As String = "") As String
        Dim nCifre As Integer = nLen - 1 - strPrefisso.Length - strCoda.Length
        Dim lMax As Long = 0
        Dim codici As New List(Of String)
        For Each r As DataRow In ApriTabella("SELECT bc_code FROM barcode WHERE codditt = @p0 AND length(bc_code) = @p1 AND left(bc_code, @p2) = @p3", strDitta, nLen, strPrefisso.Length, strPrefisso).Rows
            codici.Add(NTSCStr(r!bc_code))
        Next
        If dttBarc IsNot Nothing Then
            For Each r As DataRow In dttBarc.Rows
                If r.RowState <> DataRowState.Deleted Then codici.Add(NTSCStr(r!bc_code))
            Next
        End If
        For Each strCod As String In codici
            If strCod.Length <> nLen OrElse Not strCod.StartsWith(strPrefisso) OrElse Not SoloCifre(strCod) Then Continue For
            If Not strCod.Substring(0, nLen - 1).EndsWith(strCoda) Then Continue For
            lMax = Math.Max(lMax, CLng(strCod.Substring(strPrefisso.Length, nCifre)))
        Next
        If (lMax + 1).ToString.Length > nCifre Then Return ""
        Dim strCorpo As String = strPrefisso & (lMax + 1).ToString.PadLeft(nCifre, "0"c) & strCoda
        Return strCorpo & CifraControlloEAN(strCorpo)
    End Function

    ''' <summary>The company prefix for EAN13 when Indicod is on and it is usable (1 to 11 digits), else "".</summary>
    Private Function PrefissoAzienda() As String
        Dim strPref As String = Trim(strPrefixEAN13)
        If bIndicod AndAlso SoloCifre(strPref) AndAlso strPref.Length < 12 Then Return strPref
        Return ""
    End Function

    ''' <summary>
    ''' A new EAN8 or EAN13 code that no barcode holds yet: EAN13 on the company prefix when Indicod is
    ''' on, else (and EAN8 always) on the internal numbering. Gives the code and its type (8 or E).
    ''' </summary>
    Public Function GeneraEAN(ByRef strCodice As String, ByRef strTipo As String, ByVal nTipo As Integer) As Boolean
        Dim strPrefisso As String
        If nTipo = EAN8 Then
            strPrefisso = PrefixInternoEAN8
        Else
            strPrefisso = PrefissoAzienda()
            If strPrefisso = "" Then strPrefisso = PrefixInternoEAN13
        End If
        Dim strNuovo As String = ProssimoCodice(strPrefisso, If(nTipo = EAN8, 8, 13))
        If strNuovo = "" Then
            Errore("Numerazione dei codici " & NomeEAN(nTipo) & " sul prefisso '" & strPrefisso & "' esaurita.")
            Return False
        End If
        strCodice = strNuovo
        strTipo = If(nTipo = EAN8, "8", "E")
        Return True
    End Function

    ''' <summary>
    ''' A code of 7 (EAN8) or 12 (EAN13) digits gets its check digit; one of 8 or 13 digits has its
    ''' check digit verified. Anything else, or a wrong check digit, is refused.
    ''' </summary>
    Public Function ControllaEAN(ByRef strCodice As String, ByRef strTipo As String, ByVal nTipo As Integer) As Boolean
        Dim nLen As Integer = If(nTipo = EAN8, 8, 13)
        Dim strCod As String = Trim(strCodice)
        If Not SoloCifre(strCod) OrElse (strCod.Length <> nLen - 1 AndAlso strCod.Length <> nLen) Then
            Errore("Il codice '" & strCod & "' non è un " & NomeEAN(nTipo) & ": deve avere " & (nLen - 1) & " o " & nLen & " cifre.")
            Return False
        End If
        If strCod.Length = nLen Then
            Dim strCifra As String = CifraControlloEAN(strCod.Substring(0, nLen - 1))
            If strCod.Substring(nLen - 1) <> strCifra Then
                Errore("Il codice " & NomeEAN(nTipo) & " '" & strCod & "' non è corretto: la cifra di controllo deve essere " & strCifra & ".")
                Return False
            End If
            ThrowRemoteEvent(New NTSEventArgs(NTSEventArgs.TipoInfo, oApp.Tr(Me, 0, "Il codice " & NomeEAN(nTipo) & " '" & strCod & "' è corretto.")))
        Else
            strCod &= CifraControlloEAN(strCod)
        End If
        strCodice = strCod
        strTipo = If(nTipo = EAN8, "8", "E")
        Return True
    End Function

    ''' <summary>Writes a new barcode of the article to BARCODE.</summary>
    Private Sub ScriviBarcode(ByVal strCodice As String, ByVal strTipo As String, ByVal strTaglia As String)
        Esegui("INSERT INTO barcode (codditt, bc_code, bc_codart, bc_unmis, bc_quant, bc_datins, bc_orins, bc_tipo, bc_tagl, bc_fase) VALUES (@p0, @p1, @p2, @p3, 1, @p4, @p5, @p6, @p7, @p8)",
               strDitta, strCodice, strBarcCodart, strBarcUnmis, Today, CInt(Now.ToString("HHmmss")), strTipo, strTaglia, NTSCInt(dBarcFase))
    End Sub

    ''' <summary>One new EAN8 or EAN13 code for each size of the article's size table, written to BARCODE with its size.</summary>
    Public Function RecordGeneraEANPerTaglia(ByVal nTipo As Integer) As Boolean
        Dim taglie As List(Of String) = (From r As DataRow In dttBc_tagl.Rows Select NTSCStr(r!cod)).Distinct().ToList()
        If taglie.Count = 0 Then
            Errore("L'articolo non ha taglie.")
            Return False
        End If
        For Each strTaglia As String In taglie
            Dim strCodice As String = "", strTipo As String = ""
            If Not GeneraEAN(strCodice, strTipo, nTipo) Then Return False
            ScriviBarcode(strCodice, strTipo, strTaglia)
        Next
        Return True
    End Function

    ''' <summary>
    ''' The EAN13 of a variable weight (1) or value (2) item: the prefix (21 weight, 22 value), the
    ''' item's number of up to 5 digits (the code of the row, or the next free one), 5 zeros where the
    ''' scale puts the weight or value, and the check digit.
    ''' </summary>
    Public Function GeneraEAN13Variabili(ByRef strCodice As String, ByRef strTipo As String, ByVal nTipo As Integer) As Boolean
        Dim strPrefisso As String = If(nTipo = 1, PrefixPeso, PrefixValore)
        Dim strCod As String = Trim(strCodice)
        Dim strNuovo As String
        If strCod = "" Then
            strNuovo = ProssimoCodice(strPrefisso, 13, "00000")
            If strNuovo = "" Then
                Errore("Numerazione dei codici EAN13 sul prefisso '" & strPrefisso & "' esaurita.")
                Return False
            End If
        Else
            If Not SoloCifre(strCod) OrElse strCod.Length > 5 Then
                Errore("Per il barcode EAN13 a " & If(nTipo = 1, "peso", "valore") & " indicare un codice articolo di 5 cifre al massimo.")
                Return False
            End If
            Dim strCorpo As String = strPrefisso & strCod.PadLeft(5, "0"c) & "00000"
            strNuovo = strCorpo & CifraControlloEAN(strCorpo)
        End If
        strCodice = strNuovo
        strTipo = "E"
        Return True
    End Function

    ''' <summary>nNum new EAN13 codes on the gift card prefix, written to BARCODE.</summary>
    Public Function GeneraEANGiftCard(ByVal nNum As Integer, ByVal nTipo As Integer) As Boolean
        Dim strPrefisso As String = Trim(strPrefixEAN13GiftCard)
        If Not SoloCifre(strPrefisso) OrElse strPrefisso.Length > 11 Then
            Errore("L'opzione di registro 'BSMGARTI\OPZIONI\PrefixEAN13GiftCard' deve avere da 1 a 11 cifre.")
            Return False
        End If
        For i As Integer = 1 To nNum
            Dim strCodice As String = ProssimoCodice(strPrefisso, 13)
            If strCodice = "" Then
                Errore("Numerazione dei codici EAN13 sul prefisso '" & strPrefisso & "' esaurita.")
                Return i > 1
            End If
            ScriviBarcode(strCodice, "E", strBarcPrimaTaglia)
        Next
        Return True
    End Function
#End Region

    ' The article's stock progressives: per warehouse (FRMMGHLAP, table ARTPRO), and their detail by
    ' job order, lot and location (FRMMGDEPR, LOTCPRO) and by size (FRMMGLOTC, LOTCPROTC).
#Region "Hlap"
    ''' <summary>The article and phase whose progressives are shown.</summary>
    Public strHlapCodart As String = ""
    Public dHlapFase As Decimal
    ''' <summary>The warehouses to show, as "1,2,5" (blank: all).</summary>
    Public strElencoCodici As String = ""
    ''' <summary>True when the article is managed by sizes (it has a size table).</summary>
    Public bHlapTCO As Boolean

    ''' <summary>
    ''' The ARTPRO rows of the article and phase (only the warehouses of strElencoCodici when set),
    ''' into table "ARTPRO" of ds, with the warehouse decoded and the totals and availabilities.
    ''' </summary>
    Public Function HlapApri(ByVal strDittaApri As String, ByVal strCodart As String, ByRef ds As DataSet) As Boolean
        Dim dtt As DataTable
        Dim strSQL As String
        strDitta = strDittaApri
        strHlapCodart = strCodart

        strSQL = "SELECT artpro.*, COALESCE(tabmaga.tb_desmaga, '') AS xx_magaz FROM artpro" &
                 " LEFT JOIN tabmaga ON tabmaga.codditt = artpro.codditt AND tabmaga.tb_codmaga = artpro.ap_magaz" &
                 " WHERE artpro.codditt = @p0 AND artpro.ap_codart = @p1 AND artpro.ap_fase = @p2"
        If Trim(strElencoCodici) <> "" Then
            Dim aMagaz() As Integer = (From s As String In strElencoCodici.Split(","c) Select NTSCInt(s)).ToArray()
            dtt = ApriTabella(strSQL & " AND artpro.ap_magaz = ANY(@p3) ORDER BY artpro.ap_magaz", strDitta, strCodart, NTSCInt(dHlapFase), aMagaz)
        Else
            dtt = ApriTabella(strSQL & " ORDER BY artpro.ap_magaz", strDitta, strCodart, NTSCInt(dHlapFase))
        End If

        For Each strCol As String In {"xx_disp", "xx_dispnet", "xx_totcarichi", "xx_totscarichi", "xx_ordes", "xx_ordap", "xx_impeges", "xx_impegap", "xx_dispones"}
            dtt.Columns.Add(strCol, GetType(Decimal))
        Next
        For Each dr As DataRow In dtt.Rows
            dr!xx_disp = NTSCDec(dr!ap_esist) + NTSCDec(dr!ap_ordin) - NTSCDec(dr!ap_impeg)
            dr!xx_dispnet = NTSCDec(dr!xx_disp) - NTSCDec(dr!ap_prenot)
            dr!xx_totcarichi = NTSCDec(dr!ap_carfor) + NTSCDec(dr!ap_carpro) + NTSCDec(dr!ap_carvar) + NTSCDec(dr!ap_rescli)
            dr!xx_totscarichi = NTSCDec(dr!ap_scacli) + NTSCDec(dr!ap_scapro) + NTSCDec(dr!ap_scavar) + NTSCDec(dr!ap_resfor)
            dr!xx_ordap = NTSCDec(dr!ap_ordap)
            dr!xx_ordes = NTSCDec(dr!ap_ordin) - NTSCDec(dr!ap_ordap)
            dr!xx_impegap = NTSCDec(dr!ap_impegap)
            dr!xx_impeges = NTSCDec(dr!ap_impeg) - NTSCDec(dr!ap_impegap)
            dr!xx_dispones = NTSCDec(dr!ap_esist) + NTSCDec(dr!xx_ordes) - NTSCDec(dr!xx_impeges)
        Next
        MettiInDataSet(ds, "ARTPRO", dtt)

        bHlapTCO = NTSCInt(LeggiValore("SELECT ar_codtagl FROM artico WHERE codditt = @p0 AND ar_codart = @p1", strDitta, strCodart)) <> 0
        Return True
    End Function

    ''' <summary>True when the article is managed by serial numbers.</summary>
    Public Function ArticoloGestitoAMatricole() As Boolean
        Dim o As Object = LeggiValore("SELECT ar_gesmatr FROM artico WHERE codditt = @p0 AND ar_codart = @p1", strDitta, strHlapCodart)
        Return o IsNot Nothing AndAlso NTSCStr(o) <> "N"
    End Function

    ''' <summary>The table of ds named strTabella gets the rows of dtt (the table is added when missing).</summary>
    Private Sub MettiInDataSet(ByVal ds As DataSet, ByVal strTabella As String, ByVal dtt As DataTable)
        If ds.Tables.Contains(strTabella) Then
            ds.Tables(strTabella).Clear()
            ds.Tables(strTabella).Merge(dtt)
        Else
            dtt.TableName = strTabella
            ds.Tables.Add(dtt)
        End If
        ds.Tables(strTabella).AcceptChanges()
    End Sub
#End Region

#Region "Depr"
    ''' <summary>The progressive row FRMMGHLAP hands to its detail.</summary>
    Public strDeprCodart As String = ""
    Public dDeprMagaz As Decimal
    Public strDeprDesMagaz As String = ""
    Public dDeprFase As Decimal

    ''' <summary>The description of the detail's phase (blank when the article has no such phase).</summary>
    Public Function DecodificaFaseArticolo() As String
        Return NTSCStr(LeggiValore("SELECT af_descr FROM artfasi WHERE codditt = @p0 AND af_codart = @p1 AND af_fase = @p2", strDitta, strDeprCodart, NTSCInt(dDeprFase)))
    End Function

    ''' <summary>
    ''' The LOTCPRO rows of the article, warehouse and phase into table "LOTCPRO": every row when no
    ''' dimension is pressed, otherwise the quantities and values summed by the pressed dimensions.
    ''' </summary>
    Public Function GetDataDepr(ByVal bCommessa As Boolean, ByVal bLotti As Boolean, ByVal bUbicazioni As Boolean, ByRef ds As DataSet) As Boolean
        MettiInDataSet(ds, "LOTCPRO", Raggruppa("lotcpro", "lp_", {"esist", "qtalif", "vqtalif", "giaini", "vgiaini", "prenot", "vprenot", "ordin", "vordin", "impeg", "vimpeg"},
                                                  strDeprCodart, NTSCInt(dDeprMagaz), NTSCInt(dDeprFase), bCommessa, bLotti, bUbicazioni))
        Return True
    End Function

    ''' <summary>
    ''' The rows of a detail table (columns strPref & commeca/lotto/ubicaz and the quantities),
    ''' grouped by the pressed dimensions, with the job order and lot decoded.
    ''' </summary>
    Private Function Raggruppa(ByVal strTabella As String, ByVal strPref As String, ByVal aQuant() As String, ByVal strCodart As String, ByVal nMagaz As Integer, ByVal nFase As Integer,
                               ByVal bCommessa As Boolean, ByVal bLotti As Boolean, ByVal bUbicazioni As Boolean) As DataTable
        Dim bRaggr As Boolean = bCommessa Or bLotti Or bUbicazioni
        Dim lDim As New List(Of String)
        Dim lGroup As New List(Of String)
        Dim lQuant As New List(Of String)

        For Each oDim As Object() In {New Object() {"commeca", bCommessa, "0"}, New Object() {"lotto", bLotti, "0"}, New Object() {"ubicaz", bUbicazioni, "''::varchar"}}
            Dim strCol As String = strPref & CStr(oDim(0))
            If Not bRaggr Or CBool(oDim(1)) Then
                lDim.Add(strCol)
                lGroup.Add(strCol)
            Else
                lDim.Add(CStr(oDim(2)) & " AS " & strCol)
            End If
        Next
        For Each strQ As String In aQuant
            lQuant.Add(If(bRaggr, "SUM(" & strPref & strQ & ") AS " & strPref & strQ, strPref & strQ))
        Next

        Dim strSQL As String = "SELECT " & String.Join(", ", lDim) & ", " & String.Join(", ", lQuant) & " FROM " & strTabella &
                               " WHERE codditt = @p0 AND " & strPref & "codart = @p1 AND " & strPref & "magaz = @p2 AND " & strPref & "fase = @p3"
        If bRaggr AndAlso lGroup.Count > 0 Then strSQL &= " GROUP BY " & String.Join(", ", lGroup)

        Return ApriTabella("SELECT t." & strPref & "commeca, COALESCE((SELECT co_descr FROM commess WHERE commess.codditt = @p0 AND commess.co_comme = t." & strPref & "commeca), '') AS xx_commeca," &
                           " t." & strPref & "lotto, COALESCE((SELECT lo_descr FROM lotti WHERE lotti.codditt = @p0 AND lotti.lo_codart = @p1 AND lotti.lo_lotto = t." & strPref & "lotto), '') AS xx_lotto," &
                           " t." & strPref & "ubicaz, " & String.Join(", ", aQuant.Select(Function(q) "t." & strPref & q)) &
                           " FROM (" & strSQL & ") t ORDER BY t." & strPref & "commeca, t." & strPref & "lotto, t." & strPref & "ubicaz",
                           strDitta, strCodart, nMagaz, nFase)
    End Function
#End Region

#Region "Lotc"
    ''' <summary>The header FRMMGDEPR hands to the size detail, as its labels show it.</summary>
    Public strLotcCodart As String = ""
    Public strLotcDesCodart As String = ""
    Public strLotcMagaz As String = ""
    Public strLotcDesMagaz As String = ""
    Public strLotcFase As String = ""
    Public strLotcDesFase As String = ""

    ''' <summary>The LOTCPROTC rows (24 sizes of each quantity) into table "LOTCPROTC", grouped as GetDataDepr does.</summary>
    Public Function GetDataLotc(ByVal bCommessa As Boolean, ByVal bLotti As Boolean, ByVal bUbicazioni As Boolean, ByRef ds As DataSet) As Boolean
        Dim lQuant As New List(Of String)
        For Each strQ As String In {"esist", "prenot", "ordin", "impeg"}
            For i As Integer = 1 To 24
                lQuant.Add(strQ & i.ToString("00"))
            Next
        Next
        MettiInDataSet(ds, "LOTCPROTC", Raggruppa("lotcprotc", "apt_", lQuant.ToArray(), strLotcCodart, NTSCInt(strLotcMagaz), NTSCInt(strLotcFase), bCommessa, bLotti, bUbicazioni))
        Return True
    End Function

    ''' <summary>The size table row (tb_dest01..24) of the article; False when it has none.</summary>
    Public Function RitornaTagliaArticolo(ByRef dttTaglie As DataTable) As Boolean
        dttTaglie = ApriTabella("SELECT tabtagl.* FROM tabtagl INNER JOIN artico ON artico.ar_codtagl = tabtagl.tb_codtagl WHERE artico.codditt = @p0 AND artico.ar_codart = @p1", strDitta, strLotcCodart)
        Return dttTaglie.Rows.Count > 0
    End Function
#End Region

    ' The article's total stock progressives (FRMMGHLAT, FRMMGHLAT_F): its ARTPROX row for a phase,
    ' with the availabilities, the executive and open ordered and committed, and the average cost
    ' computed from the stored figures.
#Region "Hlat"
    Public dttHlat As DataTable
    Public strHlatCodart As String = ""
    Public dHlatFase As Decimal
    Public dHlatPerqta As Decimal
    ''' <summary>The article has a size table (so its availability can be shown per size).</summary>
    Public bHlatTCO As Boolean

    ''' <summary>The columns that are stored: kept at zero in a new row.</summary>
    Private ReadOnly aHlatNum() As String = {"apx_esist", "apx_prenot", "apx_vprenot", "apx_ordin", "apx_vordin", "apx_ordinap", "apx_vordinap",
        "apx_impeg", "apx_vimpeg", "apx_impegap", "apx_vimpegap", "apx_giaini", "apx_vgiaini", "apx_qtalif", "apx_vqtalif",
        "apx_carfor", "apx_vcarfor", "apx_carpro", "apx_vcarpro", "apx_carvar", "apx_vcarvar", "apx_ultpre", "apx_ultcos", "apx_peucos"}
    ''' <summary>The columns computed from the stored ones.</summary>
    Private ReadOnly aHlatCalc() As String = {"xx_ordin", "xx_vordin", "xx_ordinap", "xx_vordinap", "xx_impeg", "xx_vimpeg", "xx_impegap", "xx_vimpegap",
        "xx_disp", "xx_dispesec", "xx_dispnet", "xx_costmed"}

    ''' <summary>The ARTPROX row of the article and phase into table "ARTPROX" of ds (none when it has none).</summary>
    Public Function HlatApri(ByVal strDittaApri As String, ByVal strCodart As String, ByRef ds As DataSet) As Boolean
        strDitta = strDittaApri
        strHlatCodart = strCodart
        Dim dtt As DataTable = ApriTabella("SELECT * FROM artprox WHERE codditt = @p0 AND apx_codart = @p1 AND apx_fase = @p2", strDitta, strCodart, CInt(dHlatFase))
        dtt.TableName = "ARTPROX"
        For Each strCol As String In aHlatCalc
            dtt.Columns.Add(strCol, GetType(Decimal))
        Next
        For Each dr As DataRow In dtt.Rows
            HlatCalcola(dr)
        Next
        dtt.AcceptChanges()
        If ds.Tables.Contains("ARTPROX") Then ds.Tables.Remove("ARTPROX")
        ds.Tables.Add(dtt)
        dttHlat = dtt
        bHlatTCO = NTSCInt(LeggiValore("SELECT ar_codtagl FROM artico WHERE codditt = @p0 AND ar_codart = @p1", strDitta, strCodart)) <> 0
        Return True
    End Function

    ''' <summary>
    ''' Computes the xx_ fields: ordered and committed are stored in total and for open orders, so the
    ''' executive part is the difference; availability counts all orders, the executive one only
    ''' the executive orders, the net one takes the reserved away too; the average cost is the
    ''' value of the initial stock and of the loads over their quantity.
    ''' </summary>
    Private Sub HlatCalcola(ByVal dr As DataRow)
        dr!xx_ordinap = NTSCDec(dr!apx_ordinap)
        dr!xx_vordinap = NTSCDec(dr!apx_vordinap)
        dr!xx_ordin = NTSCDec(dr!apx_ordin) - NTSCDec(dr!apx_ordinap)
        dr!xx_vordin = NTSCDec(dr!apx_vordin) - NTSCDec(dr!apx_vordinap)
        dr!xx_impegap = NTSCDec(dr!apx_impegap)
        dr!xx_vimpegap = NTSCDec(dr!apx_vimpegap)
        dr!xx_impeg = NTSCDec(dr!apx_impeg) - NTSCDec(dr!apx_impegap)
        dr!xx_vimpeg = NTSCDec(dr!apx_vimpeg) - NTSCDec(dr!apx_vimpegap)
        dr!xx_disp = NTSCDec(dr!apx_esist) + NTSCDec(dr!apx_ordin) - NTSCDec(dr!apx_impeg)
        dr!xx_dispesec = NTSCDec(dr!apx_esist) + NTSCDec(dr!xx_ordin) - NTSCDec(dr!xx_impeg)
        dr!xx_dispnet = NTSCDec(dr!xx_disp) - NTSCDec(dr!apx_prenot)
        Dim dQta As Decimal = NTSCDec(dr!apx_giaini) + NTSCDec(dr!apx_carfor) + NTSCDec(dr!apx_carpro) + NTSCDec(dr!apx_carvar)
        Dim dVal As Decimal = NTSCDec(dr!apx_vgiaini) + NTSCDec(dr!apx_vcarfor) + NTSCDec(dr!apx_vcarpro) + NTSCDec(dr!apx_vcarvar)
        dr!xx_costmed = If(dQta = 0, 0D, Math.Round(dVal / dQta, 6))
    End Sub

    ''' <summary>A new row for the article and phase: all figures zero, no dates.</summary>
    Public Sub HlatNuovo()
        Dim dr As DataRow = dttHlat.NewRow
        dr!codditt = strDitta
        dr!apx_codart = strHlatCodart
        dr!apx_fase = CInt(dHlatFase)
        For Each strCol As String In aHlatNum
            dr(strCol) = 0D
        Next
        HlatCalcola(dr)
        NuovaRegistrata(dttHlat, dr)
    End Sub

    Public Function HlatRecordIsChanged() As Boolean
        Return TabellaCambiata(dttHlat)
    End Function

    ''' <summary>
    ''' Writes the row: a new one is inserted whole; of a loaded one only what the user may edit is
    ''' written (the dates of the last valued unload and load, last price, last cost, last cost with
    ''' expenses), so the figures that the movements keep are left as they are in the database.
    ''' </summary>
    Public Function HlatSalva(ByVal bDelete As Boolean) As Boolean
        For Each dr As DataRow In dttHlat.Rows
            For Each strCol As String In {"apx_ultpre", "apx_ultcos", "apx_peucos"}
                If dr.RowState <> DataRowState.Deleted AndAlso IsDBNull(dr(strCol)) Then dr(strCol) = 0D
            Next
            Select Case dr.RowState
                Case DataRowState.Added
                    Dim dttNuovi As DataTable = dttHlat.Clone
                    dttNuovi.ImportRow(dr)
                    SalvaTabella(dttNuovi, "artprox", "codditt", "apx_codart", "apx_fase")
                Case DataRowState.Modified
                    Esegui("UPDATE artprox SET apx_dtulsca = @p0, apx_dtulcar = @p1, apx_ultpre = @p2, apx_ultcos = @p3, apx_peucos = @p4 " &
                           "WHERE codditt = @p5 AND apx_codart = @p6 AND apx_fase = @p7",
                           dr!apx_dtulsca, dr!apx_dtulcar, NTSCDec(dr!apx_ultpre), NTSCDec(dr!apx_ultcos), NTSCDec(dr!apx_peucos),
                           dr("codditt", DataRowVersion.Original), dr("apx_codart", DataRowVersion.Original), dr("apx_fase", DataRowVersion.Original))
            End Select
        Next
        dttHlat.AcceptChanges()
        Return True
    End Function

    ''' <summary>Puts the row back as loaded; a new row becomes a new row again.</summary>
    Public Sub HlatRipristina(ByVal nPosition As Integer, ByVal strFilter As String)
        If RipristinaRiga(dttHlat, nPosition, strFilter) Then HlatNuovo()
    End Sub
#End Region

End Class
