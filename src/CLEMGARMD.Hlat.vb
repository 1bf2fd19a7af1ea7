''' <summary>
''' The article's total stock progressives (FRMMGHLAT, FRMMGHLAT_F): its ARTPROX row for a phase,
''' with the availabilities, the executive and open ordered and committed, and the average cost
''' computed from the stored figures.
''' </summary>
Partial Public Class CLEMGARMD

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
        dttHlat.Rows.Add(dr)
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
