''' <summary>
''' Shows the stock progress rows of one article, one row per warehouse, in a read-only grid, and
''' lets the user open related programs for the selected row. Init must run first: it creates and
''' initialises the oCleArmd entity and copies the parent program, article code and phase from the
''' call parameters into it. Load then reads those values, fills dsHlap through HlapApri and binds
''' its ARTPRO table to the grid through dcHlap. Each toolbar handler takes the warehouse from the
''' current row or dcHlap position and combines it with the entity's article code and phase, either
''' to build the parameter string for another program or, for the detail button, to load the
''' entity's Depr fields before opening a modal child that receives the same entity.
''' </summary>
Public Class FRMMGHLAP

    ''' <summary>
    ''' Created in Init and passed unchanged to the FRMMGDEPR child, so values set here before
    ''' opening the child are the ones it receives.
    ''' </summary>
    Public oCleArmd As CLEMGARMD
    Public oCallParams As CLE__CLDP

    ''' <summary>
    ''' Filled by HlapApri in Load; the toolbar handlers read its ARTPRO table.
    ''' </summary>
    Public dsHlap As New DataSet
    ''' <summary>
    ''' Sits between ARTPRO and the grid; its Position picks the row whose warehouse the toolbar
    ''' handlers pass on.
    ''' </summary>
    Public dcHlap As New BindingSource

    Public dttHlap As DataTable = Nothing
    Public dtrHlap() As DataRow = Nothing

    ''' <summary>
    ''' Returns False if the entity cannot be created or its own Init fails, so the caller should
    ''' not show the form. Load dereferences oCleArmd, so Init must succeed before the form loads.
    ''' </summary>
    Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, _
                         Optional ByVal Ditta As String = "", _
                         Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
        Dim oEntity As Object
        Dim strErrore As String

        oMenu = Menu
        oApp = oMenu.App

        oCallParams = Param

        ' An empty Ditta falls back to the application's current company.
        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If

        GctlTipoDoc = ""

        InitializeComponent()

        ' Set after InitializeComponent so the designed size becomes the smallest size the user
        ' can resize to.
        Me.MinimumSize = Me.Size

        strErrore = ""
        oEntity = Nothing
        ' Creates the entity by library and class name; on failure the error text from the call is
        ' shown and Init stops before remoting or handlers are set up.
        If Not CLN__STD.NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BNMGARMD", "BEMGARMD", oEntity, strErrore, False, "", "") Then
            oApp.MsgBoxErr(oApp.Tr(Me, 128550728307822408, "ERRORE in fase di creazione Entity:" & vbCrLf & strErrore))
            Return False
        End If
        oCleArmd = CType(oEntity, CLEMGARMD)

        ' Remoting server and port are resolved before entity Init, which receives them.
        bRemoting = Menu.Remoting("BNMGARMD", strRemoteServer, strRemotePort)

        ' The handler is attached before the entity's Init, so events raised during Init already
        ' reach GestisciEventiEntity.
        AddHandler oCleArmd.RemoteEvent, AddressOf GestisciEventiEntity

        If Not oCleArmd.Init(oApp, oScript, oMenu.oCleComm, "", bRemoting, strRemoteServer, strRemotePort) Then
            Return False
        End If

        ''PER CALL PARAMS
        oCleArmd.strPrgParent = oCallParams.strPar1
        ' strPar2 is the article code and dPar1 the phase. Later handlers treat a negative phase
        ' as none: they send 0 or leave out the phase filter.
        oCleArmd.strHlapCodart = oCallParams.strPar2
        oCleArmd.dHlapFase = oCallParams.dPar1

        Return True
    End Function

    ''' <summary>
    ''' Runs inside InitControlsBeginEndInit(False/True); the closing call sits after the Try, so it
    ''' runs even when setup fails.
    ''' </summary>
    Public Overridable Sub InitControls()
        InitControlsBeginEndInit(Me, False)
        Try
            ' Glyph errors are swallowed here so a missing image does not stop the field setup
            ' that follows.
            Try

                tlbMovimenti.GlyphPath = oApp.ChildImageDir & "\doc.gif"
                tlbSaldoMatricoleAperte.GlyphPath = oApp.ChildImageDir & "\doc_1.gif"
                tlbOrdini.GlyphPath = oApp.ChildImageDir & "\ordini.gif"
                tlbDettaglioProgressivi.GlyphPath = oApp.ChildImageDir & "\visualizza.gif"
                tlbTaglie.GlyphPath = oApp.ChildImageDir & "\tc.gif"
                tlbNavigazione.GlyphPath = oApp.ChildImageDir & "\movmrp.gif"
                tlbGuida.GlyphPath = oApp.ChildImageDir & "\help.gif"
                tlbEsci.GlyphPath = oApp.ChildImageDir & "\exit.gif"

            Catch ex As Exception

            End Try

            tlbMain.NTSSetToolTip()

            grvHlap.NTSSetParam(oMenu, oApp.Tr(Me, 128828971526205441, "Progressivi"))

            codditt.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828971576205761, "Cod. ditta"), 12, False)
            ap_codart.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828971595580885, "Codice articolo"), CLN__STD.CodartMaxLen, False)
            ' Warehouse code is limited to 0–9999, which matches the four-digit zero padding used
            ' in the toolbar parameter strings.
            ap_magaz.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971611674738, "Codice"), "0", 4, 0, 9999)
            xx_magaz.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828971624799822, "Magazzino"), 0, True)
            ' Every quantity field below uses the same three-decimal thousands format and width
            ' 15.
            ap_esist.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971638706161, "Esistenza"), "#,##0.000", 15)
            ap_ordin.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971656050022, "Ordinato"), "#,##0.000", 15)
            ap_impeg.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971669643859, "Impegnato"), "#,##0.000", 15)
            ap_prenot.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971686206465, "Prenotato"), "#,##0.000", 15)
            xx_disp.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971700894059, "Disponibilità"), "#,##0.000", 15)
            xx_dispnet.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971715581653, "Disponibilità netta"), "#,##0.000", 15)
            ap_giaini.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971730738000, "Giacenza iniziale"), "#,##0.000", 15)

            ap_carfor.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971746519351, "Carichi fornitore"), "#,##0.000", 15)
            ap_carpro.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971763863212, "Carichi produzione"), "#,##0.000", 15)
            ap_carvar.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971779332061, "Carichi vari"), "#,##0.000", 15)
            ap_rescli.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971795582165, "Resi da clienti"), "#,##0.000", 15)
            xx_totcarichi.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971808238496, "Totale carichi"), "#,##0.000", 15)

            ap_scacli.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971825894859, "Scarichi a clienti"), "#,##0.000", 15)
            ap_scapro.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971842144963, "Scarichi produzione"), "#,##0.000", 15)
            ap_scavar.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971869645139, "Scarichi vari"), "#,##0.000", 15)
            ap_resfor.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971911520407, "Resi a fornitori"), "#,##0.000", 15)
            xx_totscarichi.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971927926762, "Totale scarichi"), "#,##0.000", 15)

            xx_ordes.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971946051878, "Ordinato esecutivo"), "#,##0.000", 15)
            xx_ordap.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971961520727, "Ordinato aperto"), "#,##0.000", 15)
            xx_impeges.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971976677074, "Impegnato esecutivo"), "#,##0.000", 15)
            xx_impegap.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971993083429, "Impegnato aperto"), "#,##0.000", 15)
            xx_dispones.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828972008083525, "Disponibilità esecutiva"), "#,##0.000", 15)

            ' The script hook runs after the standard setup, so it sees the settings made above.
            NTSScriptExec("InitControls", Me, Nothing)

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
        InitControlsBeginEndInit(Me, True)
    End Sub

    Public Overridable Sub FRMMGHLAP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strErrore As String
        Dim sPrgParent As String
        Dim dtTemp As New DataTable

        ' Upper-cased here so the "BN" prefix test below does not depend on case.
        sPrgParent = oCleArmd.strPrgParent.ToUpper

        Try
            InitControls()

            strErrore = Nothing
            ' If the article is found and all three flags ar_gescomm, ar_geslotti and ar_gesubic
            ' are "N", detail is disabled. For example N, N, S leaves the button enabled.
            If oMenu.ValCodiceDb(oCleArmd.strHlapCodart, DittaCorrente, "ARTICO", "S", strErrore, dtTemp, "", "", "") Then
                If Not dtTemp.Rows(0).Item("ar_codart").Equals(DBNull.Value) Then
                    With dtTemp.Rows(0)
                        If NTSCStr(.Item("ar_gescomm")) = "N" And _
                        NTSCStr(.Item("ar_geslotti")) = "N" And _
                        NTSCStr(.Item("ar_gesubic")) = "N" Then
                            tlbDettaglioProgressivi.Enabled = False
                        End If
                    End With
                End If
            End If

            If sPrgParent.Trim <> "" Then
                ' A parent name starting with "BN" is switched to "BS" before reading settings,
                ' e.g. "BNABCD" becomes "BSABCD".
                If Microsoft.VisualBasic.Left(sPrgParent, 2) = "BN" Then
                    sPrgParent = "BS" & Mid(sPrgParent, 3)
                End If
            End If

            ' Reads the VisProgrMagazzini option from the parent program's section. The " "
            ' default becomes "" after Trim, which skips the cleanup below. The value is stored on
            ' the entity before HlapApri runs.
            oCleArmd.strElencoCodici = Trim(oMenu.GetSettingBus(sPrgParent, "OPZIONIUT", ".", "VisProgrMagazzini", "", " ", ""))
            If oCleArmd.strElencoCodici <> "" Then
                ' Semicolons become commas and one trailing comma is dropped: "1;2;3;" → "1,2,3,"
                ' → "1,2,3".
                oCleArmd.strElencoCodici = Trim(Replace(oCleArmd.strElencoCodici, ";", ","))
                If Microsoft.VisualBasic.Right(oCleArmd.strElencoCodici, 1) = "," Then oCleArmd.strElencoCodici = Trim(Mid(oCleArmd.strElencoCodici, 1, Len(oCleArmd.strElencoCodici) - 1))
            End If

            ' If loading fails the form closes and the rest of Load is skipped; Finally still
            ' disposes dtTemp.
            If Not oCleArmd.HlapApri(DittaCorrente, oCleArmd.strHlapCodart, dsHlap) Then
                Close()
                Exit Sub
            End If

            ' Binding through dcHlap keeps its Position in step with the grid's selected row.
            dcHlap.DataSource = dsHlap.Tables("ARTPRO")
            grHlap.DataSource = dcHlap

            ' The grid is display-only: no delete, insert or update.
            grvHlap.NTSAllowDelete = False
            grvHlap.NTSAllowInsert = False
            grvHlap.NTSAllowUpdate = False

            ' The size/colour button stays active only when the entity reports bHlapTCO.
            If Not oCleArmd.bHlapTCO Then tlbTaglie.Enabled = False

            GctlSetRoules()

            Cursor = Windows.Forms.Cursors.Default

            ' In FRIENDLY mode two toolbar buttons and four fields are hidden.
            If FRIENDLY Then
                tlbTaglie.Visible = False
                tlbNavigazione.Visible = False
                ap_prenot.Visible = False
                xx_dispnet.Visible = False
                ap_carpro.Visible = False
                ap_scapro.Visible = False
            End If

            If Not oCleArmd.ArticoloGestitoAMatricole Then tlbSaldoMatricoleAperte.Enabled = False

        Catch ex As Exception
            ' Resets the cursor here too, because the normal reset above is skipped when an
            ' exception is thrown.
            Cursor = Windows.Forms.Cursors.Default
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            ' Runs on every path, including the early exit after a failed HlapApri.
            dtTemp.Clear()
            dtTemp.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Releases the binding source and dataset; errors during disposal are ignored.
    ''' </summary>
    Public Overridable Sub FRMMGHLAP_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            dcHlap.Dispose()
            dsHlap.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds an "APRI:" string and opens BSMGSCHE. Example: article "ABC" right-padded to
    ''' CodartMaxLen, warehouse 5, phase -1 → "APRI:ABC…;0005;000000000;A;0000;". With no rows the
    ''' warehouse is 0.
    ''' </summary>
    Public Overridable Sub tlbMovimenti_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbMovimenti.ItemClick
        Dim sData As String = ""
        Dim nMagaz As Integer

        Try

            If dsHlap.Tables("ARTPRO").Rows.Count > 0 Then
                ' Uses the row at the binding source's current position as the index into the
                ' ARTPRO rows.
                nMagaz = NTSCInt(dsHlap.Tables("ARTPRO").Rows(dcHlap.Position)("ap_magaz"))
            Else
                nMagaz = 0
            End If

            sData = "APRI:" & NTSCStr(oCleArmd.strHlapCodart).PadRight(CLN__STD.CodartMaxLen, " "c) & ";" & _
                    nMagaz.ToString.PadLeft(4, "0"c) & ";" & _
                    "000000000;A;" & _
                    NTSCInt(IIf(oCleArmd.dHlapFase >= 0, oCleArmd.dHlapFase, 0)).ToString.PadLeft(4, "0"c) & ";"

            oMenu.RunChild("BSMGSCHE", "CLSMGSCHE", " ", DittaCorrente, "", "", Nothing, sData, True, True)

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Same layout as the movements string but with mode "K" and a trailing "-1", e.g.
    ''' "APRI:ABC…;0005;000000000;K;0000;-1".
    ''' </summary>
    Public Overridable Sub tlbSaldoMatricoleAperte_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbSaldoMatricoleAperte.ItemClick
        Dim sData As String = ""
        Dim nMagaz As Integer = 0

        Try

            If dsHlap.Tables("ARTPRO").Rows.Count > 0 Then
                nMagaz = NTSCInt(dsHlap.Tables("ARTPRO").Rows(dcHlap.Position)("ap_magaz"))
            End If

            sData = "APRI:" & NTSCStr(oCleArmd.strHlapCodart).PadRight(CLN__STD.CodartMaxLen, " "c) & ";" & _
                    nMagaz.ToString.PadLeft(4, "0"c) & ";" & _
                    "".PadLeft(9, "0"c) & ";K;" & _
                    NTSCInt(IIf(oCleArmd.dHlapFase >= 0, oCleArmd.dHlapFase, 0)).ToString.PadLeft(4, "0"c) & ";-1"

            oMenu.RunChild("BSMGSCHE", "CLSMGSCHE", " ", DittaCorrente, "", "", Nothing, sData, True, True)

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the ZOOMMOVORD zoom filtered to this warehouse, company and article.
    ''' </summary>
    Public Overridable Sub tlbOrdini_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbOrdini.ItemClick
        Dim nMagaz As Integer
        Dim oParam As New CLE__PATB
        Dim sWhereAgg As String

        Try

            If dsHlap.Tables("ARTPRO").Rows.Count > 0 Then
                nMagaz = NTSCInt(dsHlap.Tables("ARTPRO").Rows(dcHlap.Position)("ap_magaz"))
            Else
                nMagaz = 0
            End If

            ' Matches the warehouse on either mo_magaz or mo_magaz2, requires mo_flevas 'C' and
            ' excludes mo_tipork 'Q'. The company goes through CStrSQL.
            sWhereAgg = " (movord.mo_magaz = " & nMagaz & " OR movord.mo_magaz2 = " & nMagaz & ") AND " & _
                        "movord.mo_flevas = 'C' AND " & _
                        "movord.mo_tipork <> 'Q' AND " & _
                        "movord.codditt = " & CStrSQL(DittaCorrente)

            ' The phase clause is added only for a phase of 0 or more; e.g. warehouse 3, phase 2
            ' appends " AND mo_fase = 2".
            If NTSCInt(oCleArmd.dHlapFase) >= 0 Then
                sWhereAgg = sWhereAgg & " AND mo_fase = " & NTSCInt(oCleArmd.dHlapFase)
            End If

            oParam.strDescr = sWhereAgg
            oParam.strTipo = " "
            oParam.lContoCF = 0
            oParam.strCodart = oCleArmd.strHlapCodart
            oParam.nFase = NTSCInt(oCleArmd.dHlapFase)
            oParam.dImporto = 0
            oParam.nTipologia = 0
            oParam.oParam = Nothing
            ' nMastro is 10 when an article code is set, otherwise 1.
            oParam.nMastro = NTSCInt(IIf(oCleArmd.strHlapCodart <> "", 10, 1))

            NTSZOOM.ZoomStrIn("ZOOMMOVORD", DittaCorrente, oParam)

            ' Returns early when the zoom leaves no result table or an empty one.
            If oParam.oParam Is Nothing Then Exit Sub

            If DirectCast(oParam.oParam, DataTable).Rows.Count = 0 Then Exit Sub

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    ''' <summary>
    ''' Requires a current row with a non-blank ap_codart. Copies that row's article, warehouse,
    ''' description and phase into the entity, then opens FRMMGDEPR modally on the same entity.
    ''' </summary>
    Public Overridable Sub tlbDettaglioProgressivi_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbDettaglioProgressivi.ItemClick
        Dim oChild As FRMMGDEPR = Nothing
        Dim oParam As New CLE__CLDP

        Try

            If grvHlap.NTSGetCurrentDataRow Is Nothing Then
                Exit Sub
            End If
            If NTSCStr(grvHlap.NTSGetCurrentDataRow.Item("ap_codart")).Trim = "" Then
                Exit Sub
            End If

            oCleArmd.strDeprCodart = NTSCStr(grvHlap.NTSGetCurrentDataRow.Item("ap_codart"))
            oCleArmd.dDeprMagaz = NTSCInt(grvHlap.NTSGetCurrentDataRow.Item("ap_magaz"))
            oCleArmd.strDeprDesMagaz = NTSCStr(grvHlap.NTSGetCurrentDataRow.Item("xx_magaz"))
            oCleArmd.dDeprFase = NTSCInt(grvHlap.NTSGetCurrentDataRow.Item("ap_fase"))

            ' InitEntity runs after Init so the child works on this form's entity, whose Depr
            ' fields were just set.
            oChild = CType(NTSNewFormModal("FRMMGDEPR"), FRMMGDEPR)
            oChild.Init(oMenu, oParam, DittaCorrente, Nothing)
            oChild.InitEntity(oCleArmd)

            oChild.ShowDialog()

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            ' The child is disposed even if showing it throws.
            If Not (oChild Is Nothing) Then
                oChild.Dispose()
                oChild = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Shows a message and stops when ARTPRO is empty; also stops if no grid row is current.
    ''' </summary>
    Public Overridable Sub tlbTaglie_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbTaglie.ItemClick
        Dim oParam As New CLE__CLDP

        Try

            If dsHlap.Tables("ARTPRO").Rows.Count = 0 Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128566340162716163, "Non esistono dati da visualizzare nel dettaglio delle quantità per taglie."))
                Exit Sub
            End If


            If grvHlap.NTSGetCurrentDataRow Is Nothing Then
                Exit Sub
            End If

            oParam.Ditta = DittaCorrente
            oParam.strNomProg = "BS--HLAP"

            ' Pipe-delimited from/to pairs: blank to twelve "z" characters, the same article
            ' twice, the same warehouse twice, blank to eighteen "z" characters, 0 to 999999999
            ' twice, and the phase twice, then "ARTPROTC", six "S" and fourteen "N". Example:
            ' warehouse 5, phase -1 gives "5|5" and "0|0".
            oParam.strParam = "".PadLeft(12) & "|" & _
                                "".PadLeft(12, "z"c) & "|" & _
                                NTSCStr(grvHlap.NTSGetCurrentDataRow.Item("ap_codart")) & "|" & _
                                NTSCStr(grvHlap.NTSGetCurrentDataRow.Item("ap_codart")) & "|" & _
                                NTSCInt(grvHlap.NTSGetCurrentDataRow.Item("ap_magaz")).ToString & "|" & _
                                NTSCInt(grvHlap.NTSGetCurrentDataRow.Item("ap_magaz")).ToString & "|" & _
                                "".PadLeft(18) & "|" & _
                                "".PadLeft(18, "z"c) & "|0|" & _
                                "999999999|0|" & _
                                "999999999|" & _
                                NTSCStr(IIf(oCleArmd.dHlapFase >= 0, oCleArmd.dHlapFase, "0")) & "|" & _
                                NTSCStr(IIf(oCleArmd.dHlapFase >= 0, oCleArmd.dHlapFase, "0")) & "|" & _
                                "ARTPROTC|" & _
                                "".PadLeft(6, "S"c) & _
                                "".PadLeft(14, "N"c) & "|0|0"

            oMenu.RunChild("SytaVan", "FRMTCDIPT", "", DittaCorrente, "", "BNTCDIPT", oParam, "", True, True)

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbNavigazione_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbNavigazione.ItemClick
        Dim nMagaz As Integer
        Dim sData As String = ""

        Try

            If dsHlap.Tables("ARTPRO").Rows.Count > 0 Then
                nMagaz = NTSCInt(dsHlap.Tables("ARTPRO").Rows(dcHlap.Position)("ap_magaz"))
            Else
                nMagaz = 0
            End If

            ' Unlike the other strings, the article is left-padded here, so it ends up
            ' right-aligned. Example: article "ABC", phase 2, warehouse 5 → "A;   …ABC;0002;0005".
            sData = "A;" & NTSCStr(oCleArmd.strHlapCodart).PadLeft(CLN__STD.CodartMaxLen, " "c) & ";" & _
                    NTSCInt(IIf(oCleArmd.dHlapFase >= 0, oCleArmd.dHlapFase, 0)).ToString.PadLeft(4, "0"c) & ";" & _
                    nMagaz.ToString.PadLeft(4, "0"c)

            oMenu.RunChild("BSDBNMRP", "CLSDBNMRP", " ", DittaCorrente, "", "", Nothing, sData, True, True)

        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    ''' <summary>
    ''' Sends an F1 keystroke so the standard help handling of the focused control runs.
    ''' </summary>
    Public Overridable Sub tlbGuida_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGuida.ItemClick
        System.Windows.Forms.SendKeys.Send("{F1}")
    End Sub

    ''' <summary>
    ''' Closing raises FormClosed, which disposes dcHlap and dsHlap.
    ''' </summary>
    Public Overridable Sub tlbEsci_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbEsci.ItemClick
        Me.Close()
    End Sub
End Class
