''' <summary>
''' The zooms: a modal list of the rows a named zoom (or the code table of a column) selects; the
''' chosen code comes back in strIn.
''' </summary>
Public Module NTSZOOM

    ''' <summary>The value the zoom starts from, and the code chosen.</summary>
    Public strIn As String = ""

    ''' <summary>The application the zooms read through; set by CLE__MENU.</summary>
    Public oMenu As CLE__MENU

    ''' <summary>A named zoom. False when nothing was chosen.</summary>
    Public Function ZoomStrIn(ByVal strZoom As String, ByVal strDitta As String, ByRef oPatb As CLE__PATB) As Boolean
        Dim dtt As DataTable
        Select Case strZoom.ToUpper
            Case "ZOOMARTFASI"
                If oPatb Is Nothing Then Return False
                dtt = oMenu.oCleComm.ApriTabella("SELECT af_fase, af_descr FROM artfasi WHERE codditt = @p0 AND af_codart = @p1 ORDER BY af_fase", strDitta, oPatb.strTipo)
            Case "ZOOMMOVORD"
                ' The order rows that the caller's where clause (strDescr) selects, of its article when
                ' one is given; the chosen row comes back in oPatb.oParam as a DataTable.
                If oPatb Is Nothing Then Return False
                dtt = oMenu.oCleComm.ApriTabella("SELECT mo_tipork, mo_anno, mo_serie, mo_numord, mo_riga, mo_codart, mo_descr, mo_fase, mo_magaz, mo_magaz2, mo_datcons, mo_quant, mo_quaeva FROM movord WHERE " & oPatb.strDescr &
                                                 If(oPatb.strCodart <> "", " AND movord.mo_codart = @p0", "") & " ORDER BY mo_datcons, mo_tipork, mo_anno, mo_serie, mo_numord, mo_riga", oPatb.strCodart)
                Dim drScelta As DataRow = oMenu.App.ZoomScegli(strZoom, dtt)
                If drScelta Is Nothing Then Return False
                Dim dttScelte As DataTable = dtt.Clone()
                dttScelte.ImportRow(drScelta)
                oPatb.oParam = dttScelte
                strIn = NTSCStr(drScelta!mo_numord)
                Return True
            Case Else
                oMenu.App.MsgBoxErr(oMenu.App.Tr(Nothing, 0, "Zoom " & strZoom & " non disponibile."))
                Return False
        End Select
        Return Scegli(strZoom, dtt)
    End Function

    ''' <summary>The standard zoom of a code table, by its number.</summary>
    Public Function ZoomTabe(ByVal nTabe As Integer, ByVal strDitta As String) As Boolean
        Dim strSQL As String
        Select Case nTabe
            Case 200 : strSQL = "SELECT tb_codmaga, tb_desmaga FROM tabmaga WHERE codditt = @p0 ORDER BY tb_codmaga"
            Case 190 : strSQL = "SELECT tb_codlavo, tb_deslavo FROM tablavo WHERE codditt = @p0 ORDER BY tb_codlavo"
            Case Else : Return False
        End Select
        Return Scegli("Tabella " & nTabe, oMenu.oCleComm.ApriTabella(strSQL, strDitta))
    End Function

    Private Function Scegli(ByVal strTitolo As String, ByVal dtt As DataTable) As Boolean
        Dim dr As DataRow = oMenu.App.ZoomScegli(strTitolo, dtt)
        If dr Is Nothing Then Return False
        strIn = NTSCStr(dr(0))
        Return True
    End Function

End Module
