''' <summary>The article's data per warehouse (and phase): table ARTMAGA.</summary>
Partial Public Class CLEMGARMD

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
        Return dsArma IsNot Nothing AndAlso dsArma.Tables("ARTMAGA").GetChanges() IsNot Nothing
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

End Class
