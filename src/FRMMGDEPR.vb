' Shows an article's progressive quantities and values (existence, issues, initial stock,
' reserved, ordered, committed) in a read-only grid, optionally grouped by job order, lot and
' location. Init loads the BEMGARMD entity from the BNMGARMD DLL and copies the call parameters
' into it, or InitEntity takes an entity that already exists. The Load handler then fills the
' header from the article record, decides which grouping toggles are usable, restores their saved
' states and loads the grid once through ApriDataSet. Each toggle click reloads through
' ApriDataSet, and closing the form saves the toggle states for the next opening.
Imports SytaVan.CLN__STD
Imports SytaVan.CLE__CLDP

Partial Public Class FRMMGDEPR
  Inherits FRM__CHIL

  '---------------------------------------------------------------------------------------
  ' Dichiarazione Oggetto Entity BEMGARMD
  '---------------------------------------------------------------------------------------
  Public oCleArmd As CLEMGARMD

  ''' <summary>
  ''' Call parameters kept from Init; strPar1, strPar2 and dPar1 are copied into the entity once its
  ''' Init succeeds.
  ''' </summary>
  Public oCallParams As CLE__CLDP

  ''' <summary>
  ''' True for the whole Load handler, so the toggle click handlers skip reloading while Load sets
  ''' the toggle states; Load itself calls ApriDataSet once at the end.
  ''' </summary>
  Public bOnLoading As Boolean = False
  ''' <summary>
  ''' Set in Load from the article's ar_gescomm, ar_geslotti and ar_gesubic fields; any value other
  ''' than "N" counts as managed. ApriDataSet uses these flags to hide columns whatever the toggles
  ''' say.
  ''' </summary>
  Public bGescomm As Boolean = False
  Public bGeslotti As Boolean = False
  Public bGesubic As Boolean = False

  ''' <summary>
  ''' Filled by the entity's GetDataDepr; its LOTCPRO table is bound to the grid through dcDepr, and
  ''' both objects are disposed in FormClosed.
  ''' </summary>
  Public dsDepr As New DataSet
  Public dcDepr As New BindingSource

  ''' <summary>
  ''' Returns False after showing an error if the entity DLL can't be instantiated, or if the
  ''' entity's own Init fails. An empty Ditta falls back to the application's current company.
  ''' </summary>
  Public Function Init(ByRef Menu As SytaVan.CLE__MENU, ByRef Param As SytaVan.CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean

    Dim strDesErr As String
    Dim objClasse As Object

    oMenu = Menu
    oApp = oMenu.App
    oCallParams = Param

    'Se modifica ATTENDERE!
    If Ditta <> "" Then
      DittaCorrente = Ditta
    Else
      DittaCorrente = oApp.Ditta
    End If

    'Dichiarazioni di Variabili PRIVATE utilizzate nelle Combo in Testata
    GctlTipoDoc = ""

    '---------------------------------------------------------------------------------------
    '   Attiva InitializeComponents (funzione standard MicroSoft) 
    '---------------------------------------------------------------------------------------
    InitializeComponent()

    '---------------------------------------------------------------------------------------
    '   Altezza e Larghezza minima Window Form
    '---------------------------------------------------------------------------------------
    Me.MinimumSize = Me.Size

    '-------------------------------------------------------------------------------------
    '   Caricamento Dll Gestione (Entity)
    '-------------------------------------------------------------------------------------
    strDesErr = ""
    objClasse = Nothing

    ' On failure strDesErr holds the error text shown to the user; on success objClasse holds the
    ' late-bound entity instance.
    If Not NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BNMGARMD", "BEMGARMD", objClasse, strDesErr, False, "", "") Then
      oApp.MsgBoxErr(oApp.Tr(Me, 128550728307822408, "ERRORE in fase di creazione Entity:" & vbNewLine & strDesErr))
      Return False
    End If

    oCleArmd = objClasse

    '---------------------------------------------------------------------
    ' Controllo se da eseguire in remoto
    '---------------------------------------------------------------------
    bRemoting = Me.oMenu.Remoting("BNMGARMD", strRemoteServer, strRemotePort)

    ' InitEntity attaches this same handler when a caller passes in an existing entity instead of
    ' calling Init.
    AddHandler oCleArmd.RemoteEvent, AddressOf Me.GestisciEventiEntity
    '-------------------------------------------------------------------------------------
    '   Inizializzazione Entity
    '-------------------------------------------------------------------------------------
    If Not oCleArmd.Init(oApp, oScript, oMenu.oCleComm, "", Me.bRemoting, strRemoteServer, strRemotePort) Then
      Return (False)
    End If

    ' Done only after the entity's Init has succeeded, so these values are never set on an entity
    ' that failed to initialize.
    oCleArmd.strPrgParent = oCallParams.strPar1
    oCleArmd.strHlapCodart = oCallParams.strPar2
    oCleArmd.dHlapFase = oCallParams.dPar1

    Return True
  End Function

  ''' <summary>
  ''' Sets the toolbar glyphs and the captions and formats of the grid columns, then makes the grid
  ''' read-only and disabled. The whole setup is wrapped in InitControlsBeginEndInit calls.
  ''' </summary>
  Public Overridable Sub InitControls()

    InitControlsBeginEndInit(Me, False)

    Try

      ' The inner Try ignores errors while loading the glyph files, so a missing image doesn't
      ' stop the rest of the setup.
      Try

        Me.tlbDettTCO.GlyphPath = oApp.ChildImageDir & "\tc.gif"
        Me.tlbEsci.GlyphPath = oApp.ChildImageDir & "\exit.gif"

      Catch ex As Exception

      End Try

      Me.tlbMain.NTSSetToolTip()

      Me.grvDepr.NTSSetParam(oMenu, oApp.Tr(Me, 128828971526205441, "Griglia Dettaglio Progressivi"))

      Me.lp_commeca.NTSSetParamNUMTabe(oMenu, oApp.Tr(Me, 128828971611674738, "Commessa"), 10)
      Me.xx_commeca.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828971624799822, "Descrizione commessa"), 0, True)
      ' The lot column takes integers with up to 9 digits, in the range 0 to 999999999.
      Me.lp_lotto.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130991381852735324, "Lotto"), "0", 9, 0, 999999999)
      Me.xx_lotto.NTSSetParamSTR(oMenu, oApp.Tr(Me, 130991382169784452, "Descrizione lotto"), 0, True)
      Me.lp_ubicaz.NTSSetParamSTR(oMenu, oApp.Tr(Me, 130991382440534665, "Ubicazione"), 0, True)
      ' Quantity columns use the application's quantity format and value columns its amount
      ' format, all 15 wide.
      Me.lp_esist.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130991382656851627, "Esistenza"), oApp.FormatQta, 15)
      Me.lp_qtalif.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130991382974808568, "Quantità totale scarichi"), oApp.FormatQta, 15)
      Me.lp_vqtalif.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130991383113508843, "Valore scarichi"), oApp.FormatImporti, 15)
      Me.lp_giaini.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130991383307999776, "Giacenza iniziale"), oApp.FormatQta, 15)
      Me.lp_vgiaini.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130991383453750779, "Valore giacenza iniziale"), oApp.FormatImporti, 15)
      Me.lp_prenot.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130991383709305779, "Prenotato"), oApp.FormatQta, 15)
      Me.lp_vprenot.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130991383732879839, "Valore prenotato"), oApp.FormatImporti, 15)
      Me.lp_ordin.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130991383932956675, "Ordinato"), oApp.FormatQta, 15)
      Me.lp_vordin.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130991383960056097, "Valore ordinato"), oApp.FormatImporti, 15)
      Me.lp_impeg.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130991384145093964, "Impegnato"), oApp.FormatQta, 15)
      Me.lp_vimpeg.NTSSetParamNUM(oMenu, oApp.Tr(Me, 130991384170835980, "Valore impegnato"), oApp.FormatImporti, 15)

      grvDepr.NTSAllowInsert = False
      grvDepr.NTSAllowUpdate = False
      grvDepr.NTSAllowDelete = False
      grvDepr.Enabled = False

      ' Lets a script customize the controls after the standard setup.
      NTSScriptExec("InitControls", Me, Nothing)

    Catch ex As Exception

      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

    End Try

    InitControlsBeginEndInit(Me, True)

  End Sub

  '---------------------------------------------------------------------------------------
  '   InitEntity : inizializza la Entity
  '---------------------------------------------------------------------------------------
  Public Overridable Sub InitEntity(ByVal cleArmd As CLEMGARMD)

    ' Alternative to Init for a caller that already holds an entity; the form works on that same
    ' instance and listens to its remote events.
    oCleArmd = cleArmd

    AddHandler oCleArmd.RemoteEvent, AddressOf Me.GestisciEventiEntity

  End Sub

  Public Overridable Sub FRMMGDEPR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    ' FormClosing saves these settings as "-1" or "0", so "-1" converts to True and the default
    ' "0" to False.
    Dim RaggrCommeca As Boolean = oMenu.GetSettingBus("BNMGDEPR", "RECENT", ".", "RaggrCommeca", "0", " ", "0")
    Dim RaggrLotto As Boolean = oMenu.GetSettingBus("BNMGDEPR", "RECENT", ".", "RaggrLotto", "0", " ", "0")
    Dim RaggrUbicaz As Boolean = oMenu.GetSettingBus("BNMGDEPR", "RECENT", ".", "RaggrUbicaz", "0", " ", "0")
    Dim i As Integer = 0
    Dim dttArtico As New DataTable
    Try
      bOnLoading = True
      InitControls()
      Me.lbAr_codart.Text = oCleArmd.strDeprCodart
      ' Looks up the article code in ARTICO and, on success, fills dttArtico with its row; the
      ' description is shown only when it isn't DBNull.
      If oMenu.ValCodiceDb(oCleArmd.strDeprCodart, DittaCorrente, "ARTICO", "S", "", dttArtico, "", "", "") Then
        If Not dttArtico.Rows(0).Item("ar_descr").Equals(System.DBNull.Value) Then
          Me.lbXx_codart.Text = NTSCStr(dttArtico.Rows(0).Item("ar_descr"))
        End If
      End If
      Me.lbAr_magaz.Text = oCleArmd.dDeprMagaz.ToString
      Me.lbXx_magaz.Text = oCleArmd.strDeprDesMagaz
      Me.lbAr_fase.Text = oCleArmd.dDeprFase.ToString
      Me.lbXx_fase.Text = oCleArmd.DecodificaFaseArticolo
      With dttArtico.Rows(0)
        bGescomm = (NTSCStr(.Item("ar_gescomm")) <> "N")
        bGeslotti = (NTSCStr(.Item("ar_geslotti")) <> "N")
        bGesubic = (NTSCStr(.Item("ar_gesubic")) <> "N")
        ' A zero ar_codtagl disables the button that opens the detail child form.
        If NTSCInt(.Item("ar_codtagl")) = 0 Then
          Me.tlbDettTCO.Enabled = False
        End If
      End With


      ' i counts how many of the three dimensions (job order, lot, location) the article manages.
      ' Each unmanaged one has its columns hidden and its toggle released and disabled.
      If NTSCStr(dttArtico.Rows(0).Item("ar_gescomm")) = "N" Then
        Me.lp_commeca.Visible = False
        Me.xx_commeca.Visible = False
        Me.tlbCommessa.Down = False
        Me.tlbCommessa.Enabled = False
      Else
        i += 1
      End If
      If NTSCStr(dttArtico.Rows(0).Item("ar_geslotti")) = "N" Then
        Me.lp_lotto.Visible = False
        Me.xx_lotto.Visible = False
        Me.tlbLotti.Down = False
        Me.tlbLotti.Enabled = False
      Else
        i += 1
      End If
      If NTSCStr(dttArtico.Rows(0).Item("ar_gesubic")) = "N" Then
        Me.lp_ubicaz.Visible = False
        Me.tlbUbicazioni.Down = False
        Me.tlbUbicazioni.Enabled = False
      Else
        i += 1
      End If
      ' With at most one managed dimension, grouping offers no choice, so all three toggles are
      ' released and disabled. Example: only lots managed gives i = 1, so the lot toggle is
      ' disabled as well.
      If i <= 1 Then
        Me.tlbCommessa.Down = False
        Me.tlbLotti.Down = False
        Me.tlbUbicazioni.Down = False
        Me.tlbCommessa.Enabled = False
        Me.tlbLotti.Enabled = False
        Me.tlbUbicazioni.Enabled = False
      End If
      ' Saved states are restored only on toggles that are still enabled.
      If RaggrCommeca And tlbCommessa.Enabled Then tlbCommessa.Down = True
      If RaggrLotto And tlbLotti.Enabled Then tlbLotti.Down = True
      If RaggrUbicaz And tlbUbicazioni.Enabled Then tlbUbicazioni.Down = True

      ApriDataSet()

      GctlSetRoules()

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

    Finally
      ' Runs even after an error, so the article table is always released and bOnLoading is always
      ' reset.
      dttArtico.Clear()
      dttArtico.Dispose()
      bOnLoading = False
    End Try
  End Sub

  Public Overridable Sub FRMMGDEPR_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Try

      ' Down is stored as "-1" or "0", which is what Load reads back.
      oMenu.SaveSettingBus("BNMGDEPR", "RECENT", ".", "RaggrCommeca", IIf(Me.tlbCommessa.Down, "-1", "0").ToString, " ", "NS.", "...", "...")
      oMenu.SaveSettingBus("BNMGDEPR", "RECENT", ".", "RaggrLotto", IIf(Me.tlbLotti.Down, "-1", "0").ToString, " ", "NS.", "...", "...")
      oMenu.SaveSettingBus("BNMGDEPR", "RECENT", ".", "RaggrUbicaz", IIf(Me.tlbUbicazioni.Down, "-1", "0").ToString, " ", "NS.", "...", "...")

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub FRMMGDEPR_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    Try
      dcDepr.Dispose()
      dsDepr.Dispose()
    Catch ex As Exception
    End Try
  End Sub

  Public Overridable Sub tlbCommessa_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbCommessa.ItemClick
    Try
      ' Ignores clicks while Load is still setting up the form.
      If bOnLoading Then Exit Sub
      ApriDataSet()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub tlbLotti_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbLotti.ItemClick
    Try
      If bOnLoading Then Exit Sub
      ApriDataSet()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub tlbUbicazioni_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbUbicazioni.ItemClick
    Try
      If bOnLoading Then Exit Sub
      ApriDataSet()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub tlbDettTCO_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbDettTCO.ItemClick
    Dim oChild As FRMMGLOTC
    Dim oKeyPrg As New CLE__CLDP

    oChild = Nothing

    Try

      ' Needs a current row with a non-blank lp_esist; otherwise the click does nothing.
      If grvDepr.NTSGetCurrentDataRow() Is Nothing Then Exit Sub
      If NTSCStr(grvDepr.NTSGetCurrentDataRow().Item("lp_esist")).Trim = "" Then
        Exit Sub
      End If
      ' Header values from the labels are stored on the entity, which the child form receives
      ' through InitEntity.
      oCleArmd.strLotcCodart = lbAr_codart.Text
      oCleArmd.strLotcDesCodart = lbXx_codart.Text
      oCleArmd.strLotcMagaz = lbAr_magaz.Text
      oCleArmd.strLotcDesMagaz = lbXx_magaz.Text
      oCleArmd.strLotcFase = lbAr_fase.Text
      oCleArmd.strLotcDesFase = lbXx_fase.Text

      ' The child is given an empty parameter object and shown modally; Finally disposes of it
      ' even if an error occurs.
      oChild = CType(NTSNewFormModal("FRMMGLOTC"), FRMMGLOTC)
      oChild.Init(oMenu, oKeyPrg, DittaCorrente, Nothing)
      oChild.InitEntity(oCleArmd)
      oChild.ShowDialog()

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    Finally
      If Not oChild Is Nothing Then
        oChild.Dispose()
        oChild = Nothing
      End If
    End Try
  End Sub

  Public Overridable Sub tlbEsci_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbEsci.ItemClick
    Me.Close()
  End Sub
  ''' <summary>
  ''' Reloads the grid for the current toggle states and then sets which columns are visible.
  ''' </summary>
  Public Overridable Sub ApriDataSet()
    Try

      ' Clears rows from the previous load before GetDataDepr refills the table.
      If Not dsDepr.Tables("LOTCPRO") Is Nothing Then
        dsDepr.Tables("LOTCPRO").Clear()
      End If

      ' If the entity can't supply the data, the form closes.
      If Not oCleArmd.GetDataDepr(Me.tlbCommessa.Down, Me.tlbLotti.Down, Me.tlbUbicazioni.Down, dsDepr) Then
        Me.Close()
        Exit Sub
      End If


      dcDepr.DataSource = dsDepr.Tables("LOTCPRO")

      grDepr.DataSource = dcDepr


      lp_commeca.Visible = True
      xx_commeca.Visible = True
      ' A dimension's columns are shown when its toggle is down, or when no toggle is down at all.
      ' Example: with only Lotti down, the job order and location columns are hidden and the lot
      ' columns stay visible.
      If Not tlbCommessa.Down And (tlbLotti.Down Or tlbUbicazioni.Down) Then
        lp_commeca.Visible = False
        xx_commeca.Visible = False
      End If

      lp_lotto.Visible = True
      xx_lotto.Visible = True
      If (Not tlbLotti.Down) And (tlbCommessa.Down Or tlbUbicazioni.Down) Then
        lp_lotto.Visible = False
        xx_lotto.Visible = False
      End If

      lp_ubicaz.Visible = True
      If (Not tlbUbicazioni.Down) And (tlbCommessa.Down Or tlbLotti.Down) Then
        lp_ubicaz.Visible = False
      End If

      ' Dimensions the article doesn't manage stay hidden, overriding the toggle rules above.
      If Not bGescomm Then
        lp_commeca.Visible = False
        xx_commeca.Visible = False
      End If

      If Not bGeslotti Then
        lp_lotto.Visible = False
        xx_lotto.Visible = False
      End If

      If Not bGesubic Then
        lp_ubicaz.Visible = False
      End If


    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub
End Class
