' Form that edits the per-warehouse settings rows (table ARTMAGA) of one article in a grid, backed
' by a CLEMGARMD business object that loads, saves, deletes and restores those rows. Init must run
' first: it creates and initializes the business object and copies the caller's parameters into
' it. Load then configures the controls, opens the dataset through ArmaApri and binds the grid via
' dcArma. Every exit path funnels through Salva, including closing, leaving a row, Exit and
' opening the availability form, so unsaved rows are saved, discarded or keep the user on the
' form.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class FRMMGARMA
    Inherits FRM__CHIL
    '-------------------------------------------------------------------------------
    'Variabili public: 
    '-------------------------------------------------------------------------------
    Public oCleArmd As CLEMGARMD

    ''' <summary>
    ''' Parameters received by Init; the Zoom handler later replaces this object with a new one to
    ''' call the location form.
    ''' </summary>
    Public oCallParams As CLE__CLDP

    ''' <summary>
    ''' Filled by ArmaApri in Load; the grid reads its ARTMAGA table, and Salva and Cancella index
    ''' that table's rows by dcArma.Position.
    ''' </summary>
    Public dsArma As New DataSet
    ''' <summary>
    ''' Binding source between the ARTMAGA table and the grid; its Position and Filter tell the
    ''' business object which row to save or restore.
    ''' </summary>
    Public dcArma As New BindingSource

    Public dttArma As DataTable = Nothing
    ''' <summary>
    ''' Filled by oMenu.GetBusRelease in Load; only row 0 is read, to decide whether the extra
    ''' location and picking fields are shown.
    ''' </summary>
    Public dttRelease As New DataTable
    Public dtrArma() As DataRow = Nothing

    Public bServer As Boolean
    '-------------------------------------------------------------------------------

    '-------------------------------------------------------------------------------
    'Metodi con conflitto di prototipo
    '-------------------------------------------------------------------------------
    Public Function Init(ByRef Menu As CLE__MENU, _
                                    ByRef Param As CLE__CLDP, _
                                      Optional ByVal Ditta As String = "", _
                                      Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
        ' Menu and application must be set before anything else, since the company default, the
        ' DLL paths and the remoting settings all come from them.
        oMenu = Menu
        oApp = oMenu.App
        oCallParams = Param

        ' An empty Ditta argument means "use the application's current company".
        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If

        '-------------------------------------------------------------------------------
        GctlTipoDoc = ""
        '-------------------------------------------------------------------------------

        InitializeComponent()

        'forza dimensione minima
        MinimumSize = Size

        ' MinimumSize is taken right after InitializeComponent, so the designer's size becomes the
        ' smallest size the user can shrink the form to.
        Dim sErrore As String

        '-------------------------------------------------------------------------------
        'Istanzia oggetto DLL di Business Logic (EnBase)
        '-------------------------------------------------------------------------------
        sErrore = ""
        ' NTSIstanziaDll returns the instance through this ByRef Object, which is then cast to
        ' CLEMGARMD; on failure the returned error text is shown and Init returns False.
        Dim oTmp As Object = Nothing

        If Not CLN__STD.NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BNMGARMD", "BEMGARMD", oTmp, sErrore) Then
            oApp.MsgBoxErr(oApp.Tr(Me, 128550728307822408, "ERRORE in fase di creazione Entity:" & vbCrLf & sErrore))
            Return False
        End If
        oCleArmd = CType(oTmp, CLEMGARMD)

        ' Remoting settings for BNMGARMD are fetched before oCleArmd.Init, which receives them.
        ' The RemoteEvent handler is attached before Init, so events raised from then on reach
        ' GestisciEventiEntity.
        bRemoting = Menu.Remoting("BNMGARMD", strRemoteServer, strRemotePort)
        AddHandler oCleArmd.RemoteEvent, AddressOf GestisciEventiEntity

        If oCleArmd.Init(oApp, oScript, oMenu.oCleComm, "", bRemoting, strRemoteServer, strRemotePort) = False Then
            Return False
        End If

        ' Caller contract: strPar1 is the parent program, bPar1 turns on phase management, strPar2
        ' is the last phase, strPar3 is the article and dPar1 is the value stored as nArmaCodtagl.
        ' Load, CheckUltfase and the availability button all read these values back from oCleArmd.
        oCleArmd.strPrgParent = oCallParams.strPar1
        oCleArmd.bArmaGesfasi = oCallParams.bPar1
        oCleArmd.strArmaUltfase = oCallParams.strPar2

        oCleArmd.strArmaCodart = oCallParams.strPar3
        ' dPar1 is a Double, and NTSCInt converts it to an integer before it is stored.
        oCleArmd.nArmaCodtagl = NTSCInt(oCallParams.dPar1)

        Return True
    End Function

    Public Overridable Sub InitControls()
        ' InitControlsBeginEndInit(Me, False) and the matching call with True bracket all control
        ' setup. The closing call sits outside the Try, so it still runs when setup throws.
        InitControlsBeginEndInit(Me, False)

        'valorizza la combobox
        Dim dttCmbPOLRIORD As New DataTable
        Dim dttCmbAM_PERRAGG As New DataTable

        ' An error in the setup is passed to GestError rather than rethrown, so the form can still
        ' open with whatever was configured before the failure.
        Try
            'valorizza imagelist
            Try
                ' The glyph assignments have their own empty Catch, so a missing image directory
                ' or file cannot stop the rest of the setup.
                tlbNuovo.GlyphPath = oApp.ChildImageDir & "\new.gif"
                tlbSalva.GlyphPath = oApp.ChildImageDir & "\save.gif"
                tlbCancella.GlyphPath = oApp.ChildImageDir & "\delete.gif"
                tlbRipristina.GlyphPath = oApp.ChildImageDir & "\restore.gif"
                tlbZoom.GlyphPath = oApp.ChildImageDir & "\zoom.gif"
                tlbRecordDispVariante.GlyphPath = oApp.ChildImageDir & "\tc.gif"
                tlbGuida.GlyphPath = oApp.ChildImageDir & "\help.gif"
                tlbEsci.GlyphPath = oApp.ChildImageDir & "\exit.gif"
            Catch ex As Exception
            End Try

            tlbMain.NTSSetToolTip()

            'Valorizzo lo lookupe dei Tipi di politica di riordino
            dttCmbPOLRIORD.Columns.Add("cod", GetType(System.String))
            ' Both lookup tables use "cod" as the stored value and "val" as the displayed text.
            ' They are passed to NTSSetParamCMB with that display/value order, so the grid saves
            ' the one-letter code.
            dttCmbPOLRIORD.Columns.Add("val", GetType(System.String))
            dttCmbPOLRIORD.Rows.Add(New Object() {"F", "Su fabbisogno con lotto"})
            dttCmbPOLRIORD.Rows.Add(New Object() {"G", "Su fabbisogno puro"})
            dttCmbPOLRIORD.Rows.Add(New Object() {"M", "A punto di riordino con lotto"})
            dttCmbPOLRIORD.Rows.Add(New Object() {"N", "A punto di riord. a ric.scorta"})
            dttCmbPOLRIORD.Rows.Add(New Object() {"O", "Su fabb. con lotto minimo"})
            ' AcceptChanges marks the added rows as unchanged, so the lookup tables start with no
            ' pending changes.
            dttCmbPOLRIORD.AcceptChanges()

            dttCmbAM_PERRAGG.Columns.Add("cod", GetType(System.String))
            dttCmbAM_PERRAGG.Columns.Add("val", GetType(System.String))
            dttCmbAM_PERRAGG.Rows.Add(New Object() {"G", "Giorno"})
            dttCmbAM_PERRAGG.Rows.Add(New Object() {"S", "Settimana"})
            dttCmbAM_PERRAGG.Rows.Add(New Object() {"D", "Decade"})
            dttCmbAM_PERRAGG.Rows.Add(New Object() {"Q", "Quindicina"})
            dttCmbAM_PERRAGG.Rows.Add(New Object() {"M", "Mese"})
            dttCmbAM_PERRAGG.Rows.Add(New Object() {"B", "Bimestre"})
            dttCmbAM_PERRAGG.Rows.Add(New Object() {"T", "Trimestre"})
            dttCmbAM_PERRAGG.Rows.Add(New Object() {"R", "Quadrimestre"})
            dttCmbAM_PERRAGG.Rows.Add(New Object() {"U", "Semestre"})
            dttCmbAM_PERRAGG.Rows.Add(New Object() {"A", "Anno"})
            dttCmbAM_PERRAGG.AcceptChanges()

            '-------------------------------------------------------------------------------
            'Imposta parametri del controllo griglia. 
            '-------------------------------------------------------------------------------
            grvArma.NTSSetParam(oMenu, oApp.Tr(Me, 128828969355717311, "Articoli per magazzino"))

            codditt.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828969392749035, "Cod. ditta"), 12, False)
            am_codart.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828969408842991, "Codice articolo"), CodartMaxLen, False)
            am_codmaga.NTSSetParamNUMTabe(oMenu, oApp.Tr(Me, 128828969422124411, "Codice magazzino"), 200)
            xx_codmaga.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828969437593359, "Magazzino"), 0, True)
            am_ubicaz.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828969450562275, "Ubicazione magazzino"), 18, True)
            ' The quantity columns (minimum and maximum stock, standard lot, sub-lot, maximum lot)
            ' all share the same three-decimal mask and the same numeric arguments.
            am_scomin.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828969466031223, "Scorta minima"), "#,##0.000", 15, 0, 9999999999D)
            am_scomax.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828969479781399, "Scorta massima"), "#,##0.000", 15, 0, 9999999999D)
            am_minord.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828969493844079, "Lotto std prod"), "#,##0.000", 15, 0, 9999999999D)
            am_polriord.NTSSetParamCMB(oMenu, oApp.Tr(Me, 128828969507125499, "Politica riordino"), dttCmbPOLRIORD, "val", "cod")
            am_ultagg.NTSSetParamDATA(oMenu, oApp.Tr(Me, 128828969522906951, "Ultimo agg "), False)
            am_opnome.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828969538532151, "Operatore"), 20, False)
            am_sublotto.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828969552594831, "Sottolotto"), "#,##0.000", 15, 0, 9999999999D)
            am_maxlotto.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828969567282519, "Lotto massimo"), "#,##0.000", 15, 0, 9999999999D)
            am_perragg.NTSSetParamCMB(oMenu, oApp.Tr(Me, 128828969583532727, "Periodo Raggr."), dttCmbAM_PERRAGG, "val", "cod")
            am_ggragg.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828969598220415, "Giorni Raggr."), "0", 3, 0, 999)
            am_fase.NTSSetParamNUMTabe(oMenu, oApp.Tr(Me, 128828969611345583, "Fase"), 2)
            xx_fase.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828969627283287, "Descrizione Fase"), 0, True)
            am_ubicpr.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128939618224927933, "Ubicazione prelievo"), 18, False)
            am_ubicri.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128939618225084188, "Ubicazione ricevimento"), 18, False)
            am_ubicst.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128939618225240443, "Ubicazione stoccaggio"), 18, False)
            am_ubicus.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128939618225396698, "Ubicazione uscita"), 18, False)
            am_indrot.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128939618225552953, "Indice rotazione"), "#,##0.00", 15)
            am_scominpk.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128939618225709208, "Scorta minima picking"), "#,##0.00", 15)

            ' The location column gets a forced zoom only when bit 4 is set in the company's
            ' module flags. This is the same test that tlbZoom uses to decide whether to open the
            ' location form.
            am_ubicaz.NTSForzaVisZoom = ((oCleArmd.ModuliSupDittaDitt(DittaCorrente) And 4) <> 0)

            ' The warehouse code is the only column marked as required here.
            am_codmaga.NTSSetRichiesto()
            ' The script hook runs after every column is configured, so a customization script
            ' sees and can override the final settings.
            NTSScriptExec("InitControls", Me)
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try

        InitControlsBeginEndInit(Me, True)
    End Sub

    ''' <summary>
    ''' Salva asks the grid whether to save, discard or keep the current row, and returns True when
    ''' the caller may go on. It returns False when a check or the save fails, or when the user
    ''' cancels. Cancel returns Nothing, which the Boolean return type turns into False. An
    ''' exception is logged and also yields the default False.
    ''' </summary>
    Public Overridable Function Salva() As Boolean
        Dim sCodart As String = "", sMaga As String = "", sFase As String = ""
        Dim dr As DataRow
        Try
            Dim Res As DialogResult

            ' The control being edited is validated first, so its pending value reaches the row
            ' before ArmaRecordIsChanged decides whether there is anything to save.
            ValidaLastControl()
            Res = grvArma.NTSSalvaRigaCorrente(dcArma, oCleArmd.ArmaRecordIsChanged)

            Select Case Res
                Case DialogResult.Cancel ' rimane qui perche potrebbe ritornare Cancel
                    Return Nothing

                Case DialogResult.Yes 'salvo il record corrente prima di procedere
                    If Not GctlControllaOutNotEqual() Then
                        Return False
                    End If

                    ' The key of the row being saved is read from the bound table at the binding
                    ' position and passed to ArmaSalva. Example: a row with article X, warehouse 1
                    ' and phase 0 is saved as ArmaSalva(False, "X", "1", "0").
                    dr = dsArma.Tables("ARTMAGA").Rows(dcArma.Position)
                    sCodart = NTSCStr(dr.Item("am_codart"))
                    sMaga = NTSCStr(dr.Item("am_codmaga"))
                    sFase = NTSCStr(dr.Item("am_fase"))
                    dr = Nothing

                    If oCleArmd.ArmaSalva(False, sCodart, sMaga, sFase) = False Then
                        Return False
                    End If

                ' Discarding goes through the business object with the same position and filter,
                ' so it restores the row the grid is showing.
                Case DialogResult.No '  non salvo il record corrente e annullo le eventuali modifiche
                    oCleArmd.ArmaRipristina(dcArma.Position, dcArma.Filter)

                ' Abort does nothing here and falls through to Return True, so the caller
                ' proceeds.
                Case DialogResult.Abort
            End Select

            Return True
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Function

    ''' <summary>
    ''' The check runs once, on first activation, after Load has already bound the data. If phase
    ''' management is on and no last phase is set, the form shows an error and closes.
    ''' </summary>
    Public Overridable Sub FRMMGARMA_ActivatedFirst(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ActivatedFirst
        Try
            If CheckUltfase() = False Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128563795351585295, "Impostare l'ultima fase in anagrafica articoli."))
                Me.Close()
                Exit Sub
            End If
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' The order matters. Controls are configured before the data is bound. ArmaApri must succeed
    ''' or the form closes. Visibility and enabled states are applied after binding, and
    ''' GctlSetRoules runs last, once the other settings are in place.
    ''' </summary>
    Public Overridable Sub FRMMGARMA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            InitControls()

            ' ArmaApri fills dsArma for the company and the article taken from the call
            ' parameters. If it returns False, the form closes without binding anything.
            If oCleArmd.ArmaApri(DittaCorrente, oCleArmd.strArmaCodart, dsArma) = False Then
                Me.Close()
                Exit Sub
            End If

            dcArma.DataSource = dsArma.Tables("ARTMAGA")
            grArma.DataSource = dcArma
            ' The focus handler is called directly after binding, so the warehouse column's
            ' enabled state matches the first row from the start.
            grvArma_NTSFocusedRowChanged(Nothing, Nothing)

            ' The availability button stays visible only when the form was opened from BNTCARTV,
            ' compared case-insensitively. Any other parent hides it.
            If UCase(oCleArmd.strPrgParent) = "BNTCARTV" Then
            Else
                tlbRecordDispVariante.Visible = False
            End If

            If oCleArmd.bArmaGesfasi Then
                am_fase.Enabled = True
            Else
                am_fase.Enabled = False
            End If

            oMenu.GetBusRelease(dttRelease)
            ' The four location fields, the rotation index and minimum picking stock are shown for
            ' release 15 or later, or for release 14 with a non-empty rel_pers. Example: rel_maior
            ' 14 with empty rel_pers hides them, and rel_maior 15 shows them.
            If (NTSCInt(dttRelease.Rows(0).Item("rel_maior")) >= 15) Or (NTSCInt(dttRelease.Rows(0).Item("rel_maior")) = 14 And NTSCStr(dttRelease.Rows(0).Item("rel_pers")) <> "") Then
                am_ubicst.Visible = True
                am_ubicri.Visible = True
                am_ubicus.Visible = True
                am_ubicpr.Visible = True
                am_indrot.Visible = True
                am_scominpk.Visible = True
            Else
                am_ubicst.Visible = False
                am_ubicri.Visible = False
                am_ubicus.Visible = False
                am_ubicpr.Visible = False
                am_indrot.Visible = False
                am_scominpk.Visible = False
            End If

            ' The setting defaults to "0", so the consistency message stays enabled unless
            ' NoMsgCongruenzaPolSconte is set to a non-zero value.
            oCleArmd.bNoMsgCongruenzaPolSconte = NTSCInt(oMenu.GetSettingBus("BSMGARTI", "OPZIONI", ".", "NoMsgCongruenzaPolSconte", "0", " ", "0")) <> 0

            GctlSetRoules()
            ' The cursor is reset on both the success path and the error path.
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Disposes the binding source and the dataset when the form closes; any error while disposing
    ''' is ignored.
    ''' </summary>
    Public Overridable Sub FRMMGARMA_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            dcArma.Dispose()
            dsArma.Dispose()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Closing is cancelled whenever Salva returns False, so a failed save, a failed check or
    ''' Cancel keeps the form open with its edits.
    ''' </summary>
    Public Overridable Sub FRMMGARMA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Salva() = False Then
            e.Cancel = True
        End If
    End Sub
    '-------------------------------------------------------------------------------

    '-------------------------------------------------------------------------------
    'Gestione eventi  dei controlli
    '-------------------------------------------------------------------------------
    Public Overridable Sub tlbNuovo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbNuovo.ItemClick
        ' NTSNuovo adds the new row in the grid; its warehouse column stays editable because the
        ' row has no non-zero warehouse code.
        Try
            grvArma.NTSNuovo()
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub tlbSalva_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbSalva.ItemClick
        Try
            Salva()
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the current row in the grid, then has the business object delete that key. ArmaSalva
    ''' is called with True here and with False in Salva, and its result is not checked.
    ''' </summary>
    Public Overridable Sub tlbCancella_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbCancella.ItemClick
        Dim sCodart As String = "", sMaga As String = "", sFase As String = ""
        Dim dr As DataRow
        Try
            'grid: delete riga corrente
            dr = dsArma.Tables("ARTMAGA").Rows(dcArma.Position)
            sCodart = NTSCStr(dr.Item("am_codart"))
            sMaga = NTSCStr(dr.Item("am_codmaga"))
            sFase = NTSCStr(dr.Item("am_fase"))
            dr = Nothing

            ' If the grid declines the deletion, nothing is sent to the business object.
            If grvArma.NTSDeleteRigaCorrente(dcArma) = False Then
                Exit Sub
            End If

            oCleArmd.ArmaSalva(True, sCodart, sMaga, sFase)
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Restoring has three steps. The grid can veto first. The business object restores the row at
    ''' the current position and filter. The grid then finishes its own restore step.
    ''' </summary>
    Public Overridable Sub tlbRipristina_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRipristina.ItemClick
        Try
            If grvArma.NTSRipristinaRigaCorrenteBefore(dcArma) = False Then
                Exit Sub
            End If

            oCleArmd.ArmaRipristina(dcArma.Position, dcArma.Filter)

            grvArma.NTSRipristinaRigaCorrenteAfter()
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Zoom opens a lookup for the focused control. In the grid, the phase column uses the
    ''' article-phases zoom, and the location column opens the warehouse location form. Every other
    ''' case falls back to NTSCallStandardZoom.
    ''' </summary>
    Public Overridable Sub tlbZoom_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbZoom.ItemClick
        Dim cCtrl As Control, oPatb As CLE__PATB
        Try
            cCtrl = NTSFindControlForZoom()
            If cCtrl Is Nothing Then
                Exit Sub
            End If

            oPatb = New CLE__PATB
            If cCtrl.GetType.ToString.IndexOf("NTSGrid") > -1 Then
                ' The fast-zoom value is set from the grid's current editing text before the
                ' column-specific branches run.
                SetFastZoom(NTSCStr(CType(CType(cCtrl, NTSGrid).DefaultView, NTSGridView).EditingValue), oPatb)

                If grArma.Focused = True And grvArma.FocusedColumn.Name.ToLower = "am_fase" Then
                    If grvArma.NTSGetCurrentDataRow Is Nothing Then
                        Exit Sub
                    End If

                    ' A phase can only be chosen once the row has an article, because the article
                    ' code is passed to the phase zoom as oPatb.strTipo.
                    If Trim(NTSCStr(grvArma.NTSGetCurrentDataRow.Item("am_codart"))) = "" Then
                        oApp.MsgBoxInfo(oApp.Tr(Me, 128576466350788023, "Indicare l'articolo prima di inserire la fase."))
                        Exit Sub
                    End If

                    SetFastZoom(NTSCStr(CType(CType(cCtrl, NTSGrid).DefaultView, NTSGridView).EditingValue), oPatb)
                    oPatb.strTipo = NTSCStr(grvArma.NTSGetCurrentDataRow.Item("am_codart"))
                    ' The zoom receives the current cell text in strIn and returns the chosen
                    ' phase there. The cell is written only when the value changed, which avoids
                    ' marking the row as modified when nothing changed.
                    NTSZOOM.strIn = NTSCStr(grvArma.EditingValue)
                    NTSZOOM.ZoomStrIn("ZOOMARTFASI", DittaCorrente, oPatb)
                    If NTSZOOM.strIn <> NTSCStr(grvArma.EditingValue) Then
                        grvArma.SetFocusedRowCellValue(am_fase, NTSZOOM.strIn)
                    End If

                ElseIf grArma.Focused = True And grvArma.FocusedColumn.Name = "am_ubicaz" Then
                    If grvArma.NTSGetCurrentDataRow Is Nothing Then
                        Exit Sub
                    End If

                    ' When bit 4 of the company's module flags is clear, location zoom does
                    ' nothing, matching the NTSForzaVisZoom setting in InitControls.
                    If (oCleArmd.ModuliSupDittaDitt(DittaCorrente) And 4) = 0 Then
                        Exit Sub
                    End If

                    ' The warehouse code is passed to the location form in dPar1. The selection is
                    ' read back from strPar3 after RunChild returns.
                    oCallParams = New CLE__CLDP
                    oCallParams.strPar1 = ""
                    oCallParams.strPar2 = ""
                    oCallParams.dPar1 = NTSCInt(grvArma.NTSGetCurrentDataRow.Item("am_codmaga"))
                    oCallParams.bPar1 = False
                    oMenu.RunChild("SytaVan", "FRMRMSIUB", _
                                    oApp.Tr(Me, 128885197022015890, "Situazione"), _
                                    DittaCorrente, _
                                    "", _
                                    "BNRMSIUB", _
                                    oCallParams, _
                                    Nothing, _
                                    True, _
                                    True)

                    ' A result made only of dashes or blanks is ignored. Any other value is padded
                    ' with dashes to 12 characters. Example: "A1--" trims to "A1", so it is
                    ' written as "A1" followed by ten dashes.
                    If oCallParams.strPar3.Trim(New Char() {"-"c}).Trim <> "" Then
                        grvArma.NTSGetCurrentDataRow.Item("am_ubicaz") = oCallParams.strPar3.PadRight(12, "-"c)
                    End If
                Else
                    NTSCallStandardZoom()
                End If
            Else
                NTSCallStandardZoom()
            End If
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Saves first, then opens the availability form for the current row, passing the caller name,
    ''' the article, the stored nArmaCodtagl value, and the row's warehouse and phase.
    ''' </summary>
    Public Overridable Sub tlbRecordDispVariante_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRecordDispVariante.ItemClick
        Dim oParamsDC As New CLE__CLDP

        Try
            ' If Salva returns False, the availability form does not open, so it never opens with
            ' unsaved or rejected edits pending.
            If Not Salva() Then
                Exit Sub
            End If

            If grvArma.NTSGetCurrentDataRow Is Nothing Then
                Exit Sub
            End If

            oParamsDC.strPar1 = "BNMGARMA"
            oParamsDC.bPar1 = False
            oParamsDC.strPar2 = oCleArmd.strArmaCodart
            oParamsDC.dPar1 = oCleArmd.nArmaCodtagl
            ' Warehouse goes in dPar2 and phase in dPar3; both come from the focused grid row
            ' converted to integers.
            oParamsDC.dPar2 = NTSCInt(grvArma.NTSGetCurrentDataRow.Item("am_codmaga"))
            oParamsDC.dPar3 = NTSCInt(grvArma.NTSGetCurrentDataRow.Item("am_fase"))
            oMenu.RunChild("SytaVan", "FRMTCSCOR", _
                            "", _
                            DittaCorrente, _
                            "", _
                            "BNMGARMD", _
                            oParamsDC, _
                            "", _
                            True, _
                            True)

            Exit Sub
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub tlbGuida_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGuida.ItemClick
        ' The F1 key press is sent to the form, so help comes from the same F1 handling the user
        ' would trigger from the keyboard.
        SendKeys.Send("{F1}")
    End Sub

    Public Overridable Sub tlbEsci_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbEsci.ItemClick
        Dim bCan As Boolean

        ' The form closes only when Salva returns True; after a failed save or Cancel, it stays
        ' open.
        bCan = Salva()
        If bCan = False Then
            Exit Sub
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Before the grid commits a row, Salva runs. If it returns False, e.Allow is set to False,
    ''' which keeps the grid on the row so the user can correct it.
    ''' </summary>
    Public Overridable Sub grvArma_NTSBeforeRowUpdate(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowAllowEventArgs) Handles grvArma.NTSBeforeRowUpdate
        Try
            If Salva() = False Then
                e.Allow = False
            End If
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub grvArma_NTSFocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grvArma.NTSFocusedRowChanged
        Dim dr As DataRow = Nothing
        Try
            ' The guard covers calls that arrive before Init has created the business object.
            If oCleArmd Is Nothing Then
                Exit Sub
            End If

            dr = grvArma.NTSGetCurrentDataRow
            If dr Is Nothing Then
                ' With no current row, the warehouse column is left enabled so a new row can be
                ' entered.
                Me.am_codmaga.Enabled = True
                Exit Sub
            End If

            ' A non-zero warehouse code means the row's key is already set, so the column is
            ' locked against changing it; a row without one keeps it editable.
            If NTSCInt(dr.Item("am_codmaga")) <> 0 Then
                am_codmaga.Enabled = False
            Else
                am_codmaga.Enabled = True
            End If
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub
    '-------------------------------------------------------------------------------

    '-------------------------------------------------------------------------------
    'Metodi di supporto
    '-------------------------------------------------------------------------------
    Public Overridable Function CheckUltfase() As Boolean
        ' CheckUltfase returns False only when phase management is on and the last phase is the
        ' string "0". In every other case it returns True. An exception is logged and yields the
        ' default False, so ActivatedFirst then closes the form.
        Try
            If oCleArmd.bArmaGesfasi Then
                If oCleArmd.strArmaUltfase = "0" Then
                    'Per operare occorre indicare le fasi produttive
                    CheckUltfase = False
                    Exit Function
                End If
            End If

            Return True
        Catch ex As Exception
            GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Function

End Class
