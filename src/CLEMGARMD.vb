''' <summary>
''' The article's business entity: its data per warehouse, barcodes, phases, gift card and stock
''' progressives, read and written in the program's database.
''' </summary>
Partial Public Class CLEMGARMD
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
    ''' A new or deleted row, or a loaded one with a stored value other than the loaded one (a form
    ''' writes every bound field back, which marks the row modified even when nothing changed).
    ''' </summary>
    Protected Function TabellaCambiata(ByVal dtt As DataTable) As Boolean
        If dtt Is Nothing Then Return False
        For Each dr As DataRow In dtt.Rows
            If dr.RowState = DataRowState.Added OrElse dr.RowState = DataRowState.Deleted Then Return True
            If dr.RowState <> DataRowState.Modified Then Continue For
            For Each dc As DataColumn In dtt.Columns
                If dc.ColumnName.StartsWith("xx_") Then Continue For
                If Not dr(dc, DataRowVersion.Original).Equals(dr(dc, DataRowVersion.Current)) Then Return True
            Next
        Next
        Return False
    End Function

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
        dttGift.Rows.Add(dr)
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

End Class
