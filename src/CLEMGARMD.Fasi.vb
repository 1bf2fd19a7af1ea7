''' <summary>
''' The production phases of an article (ARTFASI) for FRMMGFASI: open, number a new phase by itself,
''' decode the work type, save, restore, and refuse to delete a phase the article still uses.
''' </summary>
Partial Public Class CLEMGARMD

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
        Return dttFasi IsNot Nothing AndAlso dttFasi.GetChanges() IsNot Nothing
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

End Class
