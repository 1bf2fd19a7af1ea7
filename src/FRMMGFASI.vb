' Maintains the list of phases for one article in an editable grid, working through a CLEMGARMD
' entity created at Init from the call parameters. Init must run before the form loads: it sets
' the company, builds the entity and copies article, colour, quantity and parent program into it.
' Load then sets up the grid columns, opens the ARTFASI data into dsFasi and binds it through
' dcFasi. Every path that leaves the current row or the form (close, exit, row change,
' progressives, quality) first goes through Salva. A failed or cancelled save stops that action.
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports SytaVan.CLN__STD
Imports SytaVan.CLE__APP
Imports SytaVan.CLE__CLDP
Imports SytaVan.CLE__MENU

Partial Public Class FRMMGFASI
    Inherits FRM__CHIL

    ''' <summary>
    ''' The entity that opens, saves, restores and checks the phase rows. It is set in Init, and
    ''' every later handler depends on it.
    ''' </summary>
    Public oCleArmd As CLEMGARMD
    Public oCallParams As CLE__CLDP
    ''' <summary>
    ''' FasiApri fills this with the ARTFASI table, which the grid shows through dcFasi.
    ''' </summary>
    Public dsFasi As New DataSet
    ''' <summary>
    ''' Sits between dsFasi and the grid. Its Position and Filter are passed to FasiRipristina so
    ''' that only the current row is restored.
    ''' </summary>
    Public dcFasi As New BindingSource
    Public dttFasi As DataTable = Nothing
    Public dtrFasi As DataRow() = Nothing
    Public bServer As Boolean

    ''' <summary>
    ''' Returns False if the entity cannot be created or its own Init fails, and the caller should
    ''' then not show the form. An empty Ditta means the application's current company is used.
    ''' </summary>
    Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
        oMenu = Menu
        oApp = oMenu.App
        oCallParams = Param
        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If
        GctlTipoDoc = ""

        InitializeComponent()

        ' Taken after InitializeComponent, so the form cannot shrink below its designed size.
        Me.MinimumSize = Me.Size

        'Istanzio ENTITIES
        Dim MsgErr As String = ""
        Dim objTmp As Object = Nothing
        ' If the entity cannot be created, Init stops with the error text collected in MsgErr.
        If Not NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BNMGARMD", "BEMGARMD", objTmp, MsgErr, False, "", "") Then
            oApp.MsgBoxErr(oApp.Tr(Me, 128550728307822408, "ERRORE in fase di creazione Entity:" & vbCrLf & MsgErr))
            Return False
        End If
        oCleArmd = objTmp

        ' Decides whether the entity runs locally or remotely, and fills the server and port used
        ' by oCleArmd.Init below.
        bRemoting = Menu.Remoting("BNMGARMD", strRemoteServer, strRemotePort)
        ' Attached before oCleArmd.Init, so events the entity raises during Init already reach
        ' GestisciEventiEntity.
        AddHandler oCleArmd.RemoteEvent, AddressOf GestisciEventiEntity
        If oCleArmd.Init(oApp, oScript, oMenu.oCleComm, "", bRemoting, strRemoteServer, strRemotePort) = False Then
            Return False
        End If

        ' The caller's parameters are copied into the entity. strPar1 goes to the parent program,
        ' dPar1 to dFasiPerqta, strPar2 to the article code and strPar3 to the colour. Load and
        ' the progressive buttons read them back from the entity.
        oCleArmd.strPrgParent = oCallParams.strPar1
        oCleArmd.dFasiPerqta = oCallParams.dPar1
        oCleArmd.strFasiCodart = oCallParams.strPar2
        oCleArmd.strFasiColore = oCallParams.strPar3

        Return True
    End Function

    ''' <summary>
    ''' Sets icons, captions, lengths, ranges and lookup tables for the grid columns, then lets a
    ''' script adjust them. The InitControlsBeginEndInit calls at the start and end bracket all of
    ''' this setup.
    ''' </summary>
    Public Overridable Sub InitControls()
        InitControlsBeginEndInit(Me, False)

        Dim dttValori As New DataTable

        Try

            ' Icons are loaded inside their own empty Try, so a missing image file does not stop
            ' the column setup that follows.
            Try
                tlbNuovo.GlyphPath = oApp.ChildImageDir & "\new.gif"
                tlbSalva.GlyphPath = oApp.ChildImageDir & "\save.gif"
                tlbCancella.GlyphPath = oApp.ChildImageDir & "\delete.gif"
                tlbRipristina.GlyphPath = oApp.ChildImageDir & "\restore.gif"
                tlbZoom.GlyphPath = oApp.ChildImageDir & "\zoom.gif"
                tlbProgressivi.GlyphPath = oApp.ChildImageDir & "\ordini.gif"
                tlbProgressiviTotali.GlyphPath = oApp.ChildImageDir & "\ordini_2.gif"
                tlbGuida.GlyphPath = oApp.ChildImageDir & "\help.gif"
                tlbStrumenti.GlyphPath = oApp.ChildImageDir & "\options.gif"
                tlbEsci.GlyphPath = oApp.ChildImageDir & "\exit.gif"
            Catch ex As Exception

            End Try

            tlbMain.NTSSetToolTip()

            ' Source for the Make or Buy combo. A single space means make and "B" means buy. The
            ' combo shows "val" and stores "cod".
            dttValori.Columns.Add("cod", GetType(String))
            dttValori.Columns.Add("val", GetType(String))

            With dttValori.Rows
                .Add(" ", "Come da distinta (Make)")
                .Add("B", "Buy")
            End With
            ' Marks the two rows as unchanged, so the lookup table carries no pending additions.
            dttValori.AcceptChanges()

            grvFasi.NTSSetParam(oMenu, oApp.Tr(Me, 128828971049639891, "Fasi articolo"))

            codditt.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828971071515031, "Cod. ditta"), 12, False)

            af_codart.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828971087140131, "Codice articolo"), CodartMaxLen, False)

            af_fase.NTSSetParamNUMTabe(oMenu, oApp.Tr(Me, 128828971103390235, "Fase"), 2)

            af_descr.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828971119171586, "Descrizione Fase"), 40, True)

            af_codlavo.NTSSetParamNUMTabe(oMenu, oApp.Tr(Me, 128828971132921674, "Cod. lavorazione"), 190)

            xx_codlavo.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828971149640531, "Descr. lavorazione"), 0, True)

            af_ultagg.NTSSetParamDATA(oMenu, oApp.Tr(Me, 128828971161984360, "Ultimo agg."), False)

            af_opnome.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828971176046950, "Nome operatore"), 20, False)

            af_livmindb.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971191047046, "Liv.Min.DB"), "0", 3, 0, 999)

            af_rrfence.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971206515895, "RR  Fence"), "0", 3, 0, 999)

            ' Allows five decimals and values from 0 to 9999.99999.
            af_fcorrlt.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828971221203489, "Fattore Correz. L.T."), "#,##0.00000", 10, 0, 9999.99999D)

            af_makebuy.NTSSetParamCMB(oMenu, oApp.Tr(Me, 128828971235266079, "Make or Buy"), dttValori, "val", "cod")

            af_codtcdc.NTSSetParamNUMTabe(oMenu, oApp.Tr(Me, 129321201074263592, "Tipologia entità"), 329)

            xx_codtcdc.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129321201074419816, "Descr. Tipo. Entità"), 0, True)

            af_coddica.NTSSetParamSTRTabe(oMenu, oApp.Tr(Me, 129321201074576040, "Agg. Budget"), 328, False)

            xx_coddica.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129321201074732264, "Descr. Agg. Budget"), 0, True)

            af_coddicv.NTSSetParamSTRTabe(oMenu, oApp.Tr(Me, 129321201074888488, "Val. Agg. Budget"), 336, False)

            xx_coddicv.NTSSetParamSTR(oMenu, oApp.Tr(Me, 129321201075044712, "Descr. Val. Agg. Budget"), 0, True)


            ' The phase is mandatory, so a row cannot be saved without it.
            af_fase.NTSSetRichiesto()

            ' Runs after all defaults are set, so a script can override any of them.
            NTSScriptExec("InitControls", Me, Nothing)

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

        InitControlsBeginEndInit(Me, True)
    End Sub

    ''' <summary>
    ''' Asks whether to save, discard or cancel pending changes on the current row. It returns True
    ''' when the caller may continue. If an exception is reported, it returns the default False, so
    ''' callers treat that as a failed save.
    ''' </summary>
    Public Overridable Function Salva() As Boolean
        Dim RetSave As DialogResult
        Try

            ' Commits the value still being edited, so FasiRecordIsChanged sees it.
            ValidaLastControl()

            RetSave = grvFasi.NTSSalvaRigaCorrente(dcFasi, oCleArmd.FasiRecordIsChanged, False)
            Select Case RetSave
                Case Windows.Forms.DialogResult.Yes
                    ' A failed control check blocks the save before FasiSalva is called.
                    If GctlControllaOutNotEqual() = False Then
                        Return False
                    End If
                    If oCleArmd.FasiSalva(False) = False Then
                        Return False
                    End If
                Case Windows.Forms.DialogResult.No
                    ' Discard: only the current row is restored from the entity. The bound
                    ' position and filter identify that row.
                    oCleArmd.FasiRipristina(dcFasi.Position, dcFasi.Filter)
                Case Windows.Forms.DialogResult.Cancel
                    Return False
            End Select

            Return True

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Function

    ''' <summary>
    ''' If FasiApri fails the form closes at once. Otherwise the grid is bound and the toolbar and
    ''' columns are adjusted to the context.
    ''' </summary>
    Public Overridable Sub FRMMGFASI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            InitControls()

            If oCleArmd.FasiApri(DittaCorrente, oCleArmd.strFasiCodart, dsFasi) = False Then
                Me.Close()
                Exit Sub
            End If

            dcFasi.DataSource = dsFasi.Tables("ARTFASI")
            grFasi.DataSource = dcFasi

            ' Starts disabled. grvFasi_NTSFocusedRowChanged enables it again when there is no
            ' current row.
            af_fase.Enabled = False  'Dato automatico

            'Se sono nella schermata del tecnico e nuovo colore non è possibile visualizzare il progressivo
            If oCleArmd.strPrgParent = "BNTCARTV" And oCleArmd.strFasiColore = "" Then
                tlbProgressivi.Enabled = False
                tlbProgressiviTotali.Enabled = False
            End If

            'Controllo modulo
            If (oMenu.ModuliSupDittaDitt(DittaCorrente) And 128) = 0 Then
                af_coddica.Visible = False
                af_coddicv.Visible = False
                af_codtcdc.Visible = False
                af_coddica.Enabled = False
                af_coddicv.Enabled = False
                af_codtcdc.Enabled = False
                xx_coddica.Visible = False
                xx_coddicv.Visible = False
                xx_codtcdc.Visible = False
                xx_coddica.Enabled = False
                xx_coddicv.Enabled = False
                xx_codtcdc.Enabled = False
            End If

            'Controlli da Script
            GctlSetRoules()


            Me.Cursor = Cursors.Default

        Catch ex As Exception

            ' Reset here as well, so an error during load does not leave the wait cursor showing.
            Me.Cursor = Cursors.Default
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub


    Public Overridable Sub FRMMGFASI_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try

            'Libero la memoria quando esco dalla form
            dcFasi.Dispose()
            dsFasi.Dispose()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The close is cancelled when Salva returns False, whether because the user chose Cancel or
    ''' because the save failed.
    ''' </summary>
    Public Overridable Sub FRMMGFASI_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Salva() = False Then
            e.Cancel = True
        End If
    End Sub

    Public Overridable Sub tlbNuovo_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbNuovo.ItemClick
        Try
            grvFasi.NTSNuovo("")
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub tlbSalva_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbSalva.ItemClick
        Try
            Salva()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Deletion goes through three steps: the entity's pre-delete check, deleting the grid row
    ''' (which may ask for confirmation), then FasiSalva(True) to write it. Any step returning False
    ''' stops the rest. The result of FasiSalva is not checked.
    ''' </summary>
    Public Overridable Sub tlbCancella_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbCancella.ItemClick
        Try
            If grvFasi.NTSGetCurrentDataRow() Is Nothing Then Exit Sub

            'Chiamata alla funzione di controllo cancellazione
            If oCleArmd.TestPreCancella(grvFasi.NTSGetCurrentDataRow) = False Then Exit Sub

            'Cancello la riga corrente
            If grvFasi.NTSDeleteRigaCorrente(dcFasi, True, Nothing) = False Then Exit Sub

            oCleArmd.FasiSalva(True)
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' The grid prepares the current row, the entity restores its data, and the grid then
    ''' refreshes. The Before call can abort the whole operation.
    ''' </summary>
    Public Overridable Sub tlbRipristina_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRipristina.ItemClick
        Try
            If grvFasi.NTSRipristinaRigaCorrenteBefore(dcFasi, True) = False Then Exit Sub
            oCleArmd.FasiRipristina(dcFasi.Position, dcFasi.Filter)
            grvFasi.NTSRipristinaRigaCorrenteAfter()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub


    ''' <summary>
    ''' Opens a lookup for the focused field. For four grid columns, the lookup is filtered by
    ''' values from the current row and its result is written back into the cell. Every other field
    ''' uses the standard zoom.
    ''' </summary>
    Public Overridable Sub tlbZoom_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbZoom.ItemClick

        Dim cCtrl As Control  'Ritorna il controllo che ha il focus
        Dim clePATB As CLE__PATB

        Try
            cCtrl = NTSFindControlForZoom()

            If cCtrl Is Nothing Then Exit Sub

            'Svuoto la struttura dello zoom
            clePATB = New CLE__PATB

            ' The grid is detected by its type name containing "NTSGrid". Any other control goes
            ' straight to the standard zoom.
            If cCtrl.GetType().ToString.IndexOf("NTSGrid") > -1 Then


                'Valorizzo i parametri passati allo zoom
                SetFastZoom(NTSCStr(CType(CType(cCtrl, NTSGrid).DefaultView, NTSGridView).EditingValue), clePATB)

                ' The phase lookup is limited to the current article, which is passed in strTipo.
                ' So the article code must be filled first, and an empty one stops with a message.
                If grFasi.Focused = True And (grvFasi.FocusedColumn.Name.ToLower = "af_fase") Then
                    If grvFasi.NTSGetCurrentDataRow Is Nothing Then
                        Exit Sub
                    End If
                    If Trim(NTSCStr(grvFasi.NTSGetCurrentDataRow("af_codart"))) = "" Then
                        oApp.MsgBoxInfo(oApp.Tr(Me, 128576675171932897, "Indicare l'articolo prima di inserire la fase."))
                        Exit Sub
                    End If

                    'Valorizzo i parametri passati allo zoom
                    SetFastZoom(NTSCStr(CType(CType(cCtrl, NTSGrid).DefaultView, NTSGridView).EditingValue), clePATB)

                    clePATB.strTipo = NTSCStr(grvFasi.NTSGetCurrentDataRow()("af_codart"))
                    NTSZOOM.strIn = NTSCStr(grvFasi.EditingValue)
                    NTSZOOM.ZoomStrIn("ZOOMARTFASI", DittaCorrente, clePATB)
                    ' The cell is written only when the lookup returned a different value. Closing
                    ' the lookup without choosing leaves the row untouched.
                    If NTSZOOM.strIn <> NTSCStr(grvFasi.EditingValue) Then
                        grvFasi.SetFocusedRowCellValue(af_fase, NTSZOOM.strIn)
                    End If


                ElseIf grFasi.Focused = True And (grvFasi.FocusedColumn.Name.ToLower = "af_codtcdc") Then
                    SetFastZoom(NTSCStr(grvFasi.EditingValue), clePATB)

                    NTSZOOM.strIn = NTSCStr(grvFasi.EditingValue)
                    clePATB.strTipo = "A"
                    ' This lookup is called with an empty company, unlike the other three.
                    NTSZOOM.ZoomStrIn("ZOOMTABTCDC", "", clePATB)
                    If NTSZOOM.strIn <> NTSCStr(grvFasi.EditingValue) Then
                        grvFasi.EditingValue = NTSZOOM.strIn
                    End If
                ElseIf grFasi.Focused = True And (grvFasi.FocusedColumn.Name.ToLower = "af_coddica") Then
                    SetFastZoom(NTSCStr(grvFasi.EditingValue), clePATB)
                    NTSZOOM.strIn = NTSCStr(grvFasi.EditingValue)
                    clePATB.strTipo = "A"
                    NTSZOOM.ZoomStrIn("ZOOMTABDICA", DittaCorrente, clePATB)
                    If NTSZOOM.strIn <> NTSCStr(grvFasi.EditingValue) Then
                        grvFasi.EditingValue = NTSZOOM.strIn
                    End If
                ElseIf grFasi.Focused = True And (grvFasi.FocusedColumn.Name.ToLower = "af_coddicv") Then
                    ' The value list depends on the aggregation code, which is passed in
                    ' strCodice. So af_coddica must be filled before zooming on af_coddicv.
                    If NTSCStr(grvFasi.NTSGetCurrentDataRow()("af_coddica")).Trim = "" Then
                        oApp.MsgBoxErr(oApp.Tr(Me, 129309316650792127, "Prima specificare il codice di Aggregazione Budget"))
                        Exit Sub
                    End If
                    SetFastZoom(NTSCStr(grvFasi.EditingValue), clePATB)

                    clePATB.strCodice = NTSCStr(grvFasi.NTSGetCurrentDataRow()("af_coddica"))
                    NTSZOOM.strIn = NTSCStr(grvFasi.EditingValue)
                    NTSZOOM.ZoomStrIn("ZOOMTABDICV", DittaCorrente, clePATB)
                    If NTSZOOM.strIn <> NTSCStr(grvFasi.EditingValue) Then
                        grvFasi.EditingValue = NTSZOOM.strIn
                    End If
                Else
                    NTSCallStandardZoom()
                End If
            Else
                NTSCallStandardZoom()
            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Opens FRMMGHLAP for the focused phase, but only after a successful save and only when a
    ''' current row exists. Article and colour are joined into one key, for example "ART1" and "RED"
    ''' give "ART1RED".
    ''' </summary>
    Public Overridable Sub tlbProgressivi_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbProgressivi.ItemClick
        Dim cleDP As New CLE__CLDP

        Try
            If Salva() = False Then
                Exit Sub
            End If

            If grvFasi.NTSGetCurrentDataRow Is Nothing Then
                Exit Sub
            End If

            cleDP.strPar1 = oCleArmd.strPrgParent
            cleDP.strPar2 = oCleArmd.strFasiCodart & oCleArmd.strFasiColore
            ' Reads the phase from the ARTFASI row at the binding source's position.
            cleDP.dPar1 = NTSCInt(dsFasi.Tables("ARTFASI").Rows(dcFasi.Position)("af_fase"))
            oMenu.RunChild("SytaVan", "FRMMGHLAP", "", DittaCorrente, "", "BNMGARMD", cleDP, "", True, True)

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the single-phase progressives, but opens FRMMGHLAT. It also passes dFasiPerqta in
    ''' dPar1, and the phase moves to dPar2.
    ''' </summary>
    Public Overridable Sub tlbProgressiviTotali_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbProgressiviTotali.ItemClick
        Dim cleDP As New CLE__CLDP

        Try

            If Salva() = False Then
                Exit Sub
            End If

            If grvFasi.NTSGetCurrentDataRow Is Nothing Then
                Exit Sub
            End If

            cleDP.strPar1 = oCleArmd.strPrgParent
            cleDP.dPar1 = oCleArmd.dFasiPerqta
            cleDP.strPar2 = oCleArmd.strFasiCodart & oCleArmd.strFasiColore
            cleDP.dPar2 = NTSCInt(dsFasi.Tables("ARTFASI").Rows(dcFasi.Position)("af_fase"))
            oMenu.RunChild("SytaVan", "FRMMGHLAT", "", DittaCorrente, "", "BNMGARMD", cleDP, "", True, True)

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub


    Public Overridable Sub tlbQualità_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbQualità.ItemClick
        Dim strDP As String

        Try
            ' Runs only when bit 134217728 of the company module mask is set. Otherwise it shows a
            ' message and does nothing.
            If (oMenu.ModuliDittaDitt(DittaCorrente) And 134217728) <> 0 Then

                If Salva() = False Then
                    Exit Sub
                End If

                If grvFasi.NTSGetCurrentDataRow Is Nothing Then
                    Exit Sub
                End If

                ' Parameters go as one semicolon-separated string in fixed positions. For article
                ' A1 and phase 10 it becomes "APRI;0;0;A1;0;0;10;0;" followed by today's short
                ' date and ";B;".
                strDP = _
                "APRI;" & _
                "0;" & _
                "0;" & _
                oCleArmd.strFasiCodart & ";" & _
                "0;" & _
                "0;" & _
                NTSCStr(grvFasi.NTSGetCurrentDataRow()("af_fase")) & ";" & _
                "0;" & _
                Now.ToShortDateString & ";" & _
                "B;"

                oMenu.RunChild("SytaVan", "FRMSQCOQU", oApp.Tr(Me, 128580982589945330, "Controlli di Qualità"), DittaCorrente, "", "BNSQCOQU", Nothing, strDP, True, True)

            Else
                oApp.MsgBoxInfo(oApp.Tr(Me, 128580980054173938, "Modulo Sistema Qualità non abilitato." & vbCrLf & "Impossibile continuare."))
                Exit Sub
            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbGuida_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGuida.ItemClick
        SendKeys.Send("{F1}")
    End Sub
    ''' <summary>
    ''' The form closes only after a successful Salva. Closing then raises FormClosing, which calls
    ''' Salva again.
    ''' </summary>
    Public Overridable Sub tlbEsci_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbEsci.ItemClick
        If Salva() = False Then
        Else
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Vetoes leaving the edited row when the save is refused or fails, so the user stays on that
    ''' row.
    ''' </summary>
    Public Overridable Sub grvFasi_NTSBeforeRowUpdate(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowAllowEventArgs) Handles grvFasi.NTSBeforeRowUpdate
        Try
            If Me.Salva() = False Then
                e.Allow = False
                Exit Sub
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles editing of the phase as focus moves. With no row, the phase is enabled. With a
    ''' non-zero phase, it is disabled. A zero phase leaves the current state unchanged.
    ''' </summary>
    Public Overridable Sub grvFasi_NTSFocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grvFasi.NTSFocusedRowChanged
        Dim curRow As DataRow = Nothing

        Try
            ' Can fire before Init has created the entity. In that case nothing is done.
            If oCleArmd Is Nothing Then Exit Sub

            'Leggo i dati della riga corrente
            curRow = grvFasi.NTSGetCurrentDataRow

            If curRow Is Nothing Then
                'Viene impedita la modifica della fase solo in update
                af_fase.Enabled = True
                Exit Sub
            End If

            If NTSCInt(curRow("af_fase")) <> 0 Then
                'Viene impedita la modifica della fase solo in update
                af_fase.Enabled = False
                Exit Sub
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

End Class
