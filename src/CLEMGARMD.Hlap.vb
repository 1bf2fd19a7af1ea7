''' <summary>
''' The article's stock progressives: per warehouse (FRMMGHLAP, table ARTPRO), and their detail by
''' job order, lot and location (FRMMGDEPR, LOTCPRO) and by size (FRMMGLOTC, LOTCPROTC).
''' </summary>
Partial Public Class CLEMGARMD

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

End Class
