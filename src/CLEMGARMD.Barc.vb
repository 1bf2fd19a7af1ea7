''' <summary>
''' The article's barcodes (BARCODE): open, save, restore, the units and sizes the screen offers, the
''' phase decode, and the EAN8/EAN13 codes: generation on the company prefix or internal numbering,
''' check digits, per size, variable weight or value, gift cards.
''' </summary>
Partial Public Class CLEMGARMD

#Region "Barc"
    ''' <summary>The article, its units (main, second package, second unit) and their quantities, as the caller gives them.</summary>
    Public strBarcCodart As String = ""
    Public strBarcUnmis As String = ""
    Public strBarcConfez2 As String = ""
    Public strBarcunmis2 As String = ""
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
        For Each strUm As String In {strBarcUnmis, strBarcConfez2, strBarcunmis2}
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
        Return dttBarc IsNot Nothing AndAlso dttBarc.GetChanges() IsNot Nothing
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

End Class
