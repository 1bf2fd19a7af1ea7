' Edits the ARTPROX stock row of one article through an entity object loaded by name at run time.
' Init must run first: it builds the controls, creates and initialises the entity and hands it the
' caller's parameters. Load then asks the entity to fill dsHlat, adds a new row when none exists,
' binds the editors through dcHlat and fills the read-only totals. Salva runs on save, on exit and
' whenever the form closes. When nothing changed it returns True; otherwise it asks whether to
' save, discard through the restore handler, or stay open.
Option Strict Off
Option Explicit On

Imports SytaVan.CLN__STD

Partial Public Class FRMMGHLAT_F
    Inherits SytaVan.FRM__CHIL

    ''' <summary>
    ''' Entity created in Init; every open, new, save and restore of the data goes through it.
    ''' </summary>
    Public oCleArmd As CLEMGARMD
    ''' <summary>
    ''' Caller parameters; strPar1, dPar1, strPar2 and dPar2 are copied onto the entity at the end
    ''' of Init.
    ''' </summary>
    Public oCallParams As CLE__CLDP
    ''' <summary>
    ''' Filled by HlatApri in Load and released in FormClosed.
    ''' </summary>
    Public dsHlat As New DataSet
    ''' <summary>
    ''' Binding source over the ARTPROX table; its Position and Filter are passed to HlatRipristina.
    ''' </summary>
    Public dcHlat As New BindingSource
    Public dttHlat As DataTable = Nothing
    Public dtrHlat As DataRow() = Nothing
    Public bServer As Boolean

    ''' <summary>
    ''' Returns False, and the form should not be shown, when the entity cannot be created or its
    ''' own Init fails; Load relies on oCleArmd being set here.
    ''' </summary>
    Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
        Dim strErr As String
        Dim oRes As Object

        oMenu = Menu
        oApp = oMenu.App
        oCallParams = Param

        'ditta corrente
        If Ditta <> "" Then
            ' An empty Ditta falls back to the application's current company.
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If

        GctlTipoDoc = ""

        Call InitializeComponent()

        ' The designer size becomes the smallest size the user can shrink the form to.
        Me.MinimumSize = Me.Size

        'istanziazione entity
        strErr = ""
        oRes = Nothing
        ' The entity is created from the named libraries; on failure the returned error text is
        ' shown and Init returns False.
        If Not NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BNMGARMD", "BEMGARMD", oRes, strErr, False, "", "") Then
            Call oApp.MsgBoxErr(oApp.Tr(Me, 128550728307822408, "ERRORE in fase di creazione Entity:" & vbCrLf & strErr))
            Init = False
            Exit Function
        Else
            oCleArmd = oRes
            ' Fills bRemoting, strRemoteServer and strRemotePort, which are then passed to the
            ' entity's Init.
            bRemoting = Menu.Remoting("BNMGARMD", strRemoteServer, strRemotePort)

            'gestore eventi x aggiornamento interfaccia
            AddHandler oCleArmd.RemoteEvent, New NTSEventHandler(AddressOf GestisciEventiEntity)

            ' The handler is attached before this call, so any RemoteEvent raised while the entity
            ' initialises already reaches GestisciEventiEntity. A failure here returns False with
            ' no message from this form.
            If oCleArmd.Init(oApp, oScript, oMenu.oCleComm, "", bRemoting, strRemoteServer, strRemotePort) = False Then
                Init = False
                Exit Function
            End If

            'assegnazione parametri extra
            oCleArmd.strPrgParent = oCallParams.strPar1
            oCleArmd.dHlatPerqta = oCallParams.dPar1
            ' strHlatCodart is the article later opened in Load and used in the availability
            ' parameter string; dHlatFase gives both phase bounds there.
            oCleArmd.strHlatCodart = oCallParams.strPar2
            oCleArmd.dHlatFase = oCallParams.dPar2

            Init = True
        End If
    End Function

#Region "Inizializzazione"

    Public Overridable Sub InitControls()
        Call InitControlsBeginEndInit(Me, False)

        Try
            ' Inner Try so that a missing toolbar image does not stop the tooltip and format setup
            ' below.
            Try
                tlbSalva.GlyphPath = oApp.ChildImageDir & "\save.gif"
                tlbRipristina.GlyphPath = oApp.ChildImageDir & "\restore.gif"
                tlbGuida.GlyphPath = oApp.ChildImageDir & "\help.gif"
                tlbEsci.GlyphPath = oApp.ChildImageDir & "\exit.gif"
            Catch ex As Exception
            End Try

            tlbMain.NTSSetToolTip()

            'tooltips
            edApx_dtulsca.NTSSetParam(oMenu, oApp.Tr(Me, 128569607816443899, "Data ultimo scarico valorizzato"), True)
            edApx_dtulcar.NTSSetParam(oMenu, oApp.Tr(Me, 128569607816600858, "Data ultimo carico valorizzato"), True)
            edXx_disp.NTSSetParam(oMenu, oApp.Tr(Me, 128569607817542612, "Disponibilità"), oApp.FormatQta)
            ' Price fields take the pattern from TrovaFmtPrz(0), quantities take FormatQta and
            ' values take FormatImporti.
            edApx_ultpre.NTSSetParam(oMenu, oApp.Tr(Me, 128569607818170448, "Ultimo prezzo"), TrovaFmtPrz(0))
            edXx_costmed.NTSSetParam(oMenu, oApp.Tr(Me, 128569607818484366, "Costo medio"), TrovaFmtPrz(0))
            edApx_peucos.NTSSetParam(oMenu, oApp.Tr(Me, 128569607818798284, "Ult. costo + spese acc."), TrovaFmtPrz(0))
            edApx_ultcos.NTSSetParam(oMenu, oApp.Tr(Me, 128569607819112202, "Ultimo costo"), TrovaFmtPrz(0))
            edApx_vgiaini.NTSSetParam(oMenu, oApp.Tr(Me, 128569607819896997, "Giacenza iniziale"), oApp.FormatImporti)
            edApx_giaini.NTSSetParam(oMenu, oApp.Tr(Me, 128569607821309628, "Giacenza iniziale"), oApp.FormatQta)
            edApx_esist.NTSSetParam(oMenu, oApp.Tr(Me, 128569607823193136, "Esistenza"), oApp.FormatQta)
            edXx_impegtot.NTSSetParam(oMenu, oApp.Tr(Me, 129822532667862930, "Impegnato totale"), oApp.FormatQta)
            edXx_vimpegtot.NTSSetParam(oMenu, oApp.Tr(Me, 129822532680894957, "Impegnato totale"), oApp.FormatImporti)
            edXx_ordintot.NTSSetParam(oMenu, oApp.Tr(Me, 129822532692770982, "Ordinato totale"), oApp.FormatQta)
            edXx_vordintot.NTSSetParam(oMenu, oApp.Tr(Me, 129822532709571028, "Ordinato totale"), oApp.FormatImporti)

            ' The script hook runs after the defaults, so a script can change what was set above.
            NTSScriptExec("InitControls", Me, Nothing)
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

        Call InitControlsBeginEndInit(Me, True)
    End Sub

    ''' <summary>
    ''' Returns False, so a close is cancelled, when the output check fails, the user picks Cancel,
    ''' HlatSalva fails or an exception is caught, because the Catch exits before any value is
    ''' assigned.
    ''' </summary>
    Public Overridable Function Salva() As Boolean
        Dim rVal As DialogResult
        Try
            ' Commits the value of the focused editor first, so an edit still in progress counts
            ' as a change.
            ValidaLastControl()

            If oCleArmd.HlatRecordIsChanged = True Then
                If GctlControllaOutNotEqual() = False Then Salva = False : Exit Function
                rVal = oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 128550728308290936, "Confermi il salvataggio?"))
                If rVal = DialogResult.Cancel Then
                    Salva = False
                    Exit Function
                End If
                If rVal = DialogResult.Yes Then
                    If oCleArmd.HlatSalva(False) = False Then
                        Salva = False
                        Exit Function
                    End If
                End If
                If rVal = DialogResult.No Then
                    ' Passing Nothing as sender makes the restore skip its own question, since the
                    ' user has already chosen to discard.
                    tlbRipristina_ItemClick(Nothing, Nothing)
                End If
            End If

            Salva = True
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Function
        End Try
    End Function

#End Region

#Region "Binding"

    ''' <summary>
    ''' Clears old bindings before mapping each editor to its artprox column. The four total editors
    ''' are left unbound because Load fills them by hand.
    ''' </summary>
    Public Overridable Sub Bindcontrols()
        Try
            Call NTSFormClearDataBinding(Me)

            edApx_dtulsca.NTSDbField = "artprox.apx_dtulsca"
            edApx_dtulcar.NTSDbField = "artprox.apx_dtulcar"
            edXx_disp.NTSDbField = "artprox.xx_disp"
            edApx_ultpre.NTSDbField = "artprox.apx_ultpre"
            edXx_costmed.NTSDbField = "artprox.xx_costmed"
            edApx_peucos.NTSDbField = "artprox.apx_peucos"
            edApx_ultcos.NTSDbField = "artprox.apx_ultcos"
            edApx_vgiaini.NTSDbField = "artprox.apx_vgiaini"
            edApx_giaini.NTSDbField = "artprox.apx_giaini"
            edApx_esist.NTSDbField = "artprox.apx_esist"

            NTSFormAddDataBinding(dcHlat, Me)

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Sub
        End Try

    End Sub

#End Region

#Region "Gestione eventi form"

    Public Overridable Sub FRMMGHLAT_F_ActivatedFirst(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ActivatedFirst
        Try

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Sub
        End Try
    End Sub

    Public Overridable Sub FRMMGHLAT_F_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Call InitControls()

            ' If the data cannot be opened the form closes at once.
            If oCleArmd.HlatApri(DittaCorrente, oCleArmd.strHlatCodart, dsHlat) = False Then
                Me.Close()
                Exit Sub
            End If

            dcHlat.DataSource = dsHlat.Tables("ARTPROX")

            ' Marks the loaded rows Unchanged, so a row created next by HlatNuovo is the only one
            ' in the Added state, which the restore handler tests for.
            dsHlat.AcceptChanges()

            If dsHlat.Tables("ARTPROX").Rows.Count = 0 Then oCleArmd.HlatNuovo()

            Call Bindcontrols()
            dcHlat.ResetBindings(False)
            dcHlat.MoveFirst()

            ' This screen has no fields for the executive and open parts, so the totals are summed
            ' from the row.
            With dsHlat.Tables("ARTPROX").Rows(dcHlat.Position)
                ' Each total adds a column to its matching "ap" column, for example xx_impeg 10
                ' and xx_impegap 5 show "15". The text comes from ToString and is not re-read from
                ' the row.
                edXx_impegtot.Text = (NTSCDec(!xx_impeg) + NTSCDec(!xx_impegap)).ToString
                edXx_vimpegtot.Text = (NTSCDec(!xx_vimpeg) + NTSCDec(!xx_vimpegap)).ToString
                edXx_ordintot.Text = (NTSCDec(!xx_ordin) + NTSCDec(!xx_ordinap)).ToString
                edXx_vordintot.Text = (NTSCDec(!xx_vordin) + NTSCDec(!xx_vordinap)).ToString
            End With

            ' Derived figures and totals are shown for reading only.
            edApx_esist.Enabled = False
            edApx_giaini.Enabled = False
            edApx_vgiaini.Enabled = False
            edXx_costmed.Enabled = False
            edXx_disp.Enabled = False
            edXx_impegtot.Enabled = False
            edXx_vimpegtot.Enabled = False
            edXx_ordintot.Enabled = False
            edXx_vordintot.Enabled = False

            ' Rules run last so they act on the final enabled state set above.
            Call GctlSetRoules()

            Me.Cursor = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            ' The cursor is reset on both paths, so an error does not leave it in a busy state.
            Me.Cursor = System.Windows.Forms.Cursors.Default
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Sub
        End Try
    End Sub

    Public Overridable Sub FRMMGHLAT_F_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            dcHlat.Dispose()
            dsHlat.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    Public Overridable Sub FRMMGHLAT_F_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A False result from Salva keeps the form open, for example after Cancel or a failed
        ' save.
        If Salva() = False Then
            e.Cancel = True
        End If
    End Sub


#End Region

#Region "Barra strumenti"

    Public Overridable Sub tlbSalva_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbSalva.ItemClick
        Try
            ' The result is ignored here; Salva already reports its own failures.
            Salva()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Sub
        End Try
    End Sub

    Public Overridable Sub tlbRipristina_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRipristina.ItemClick
        Dim rVal As DialogResult
        Dim bClear As Boolean = False
        Try
            ValidaLastControl()
            ' A Nothing sender marks a call from Salva, which answers Yes without asking.
            If sender IsNot Nothing Then
                rVal = oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 128569602749918943, "Ripristinare le modifiche apportate?"))
            Else
                rVal = DialogResult.Yes
            End If

            Select Case rVal
                Case DialogResult.No
                    Exit Sub
                Case DialogResult.Yes
                    ' When the only row is a new, unsaved one, bindings are removed before the
                    ' restore and re-added afterwards, and also in the Catch, so the editors never
                    ' stay unbound.
                    If dsHlat.Tables("ARTPROX").Rows.Count = 1 And _
                       dsHlat.Tables("ARTPROX").Rows(0).RowState = DataRowState.Added Then
                        bClear = True
                        NTSFormClearDataBinding(Me)
                    End If
                    oCleArmd.HlatRipristina(dcHlat.Position, dcHlat.Filter)
                    If bClear Then NTSFormAddDataBinding(dcHlat, Me)
            End Select
        Catch ex As Exception
            If bClear Then NTSFormAddDataBinding(dcHlat, Me)
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Sub
        End Try
    End Sub

    Public Overridable Sub tlbRecordDispVariante_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Dim CalledParms As New CLE__CLDP
        Try

            ' With no row there is nothing to show, so an error is displayed instead of opening
            ' the child form.
            If dsHlat.Tables("ARTPROX").Rows.Count = 0 Then
                Call oApp.MsgBoxErr(oApp.Tr(Me, 128566340162716163, "Non esistono dati da visualizzare nel dettaglio delle quantità per taglie."))
                Exit Sub
            End If

            CalledParms.Ditta = DittaCorrente
            CalledParms.strNomProg = "BS--HLAT"
            ' A pipe-separated list of paired lower and upper bounds: blanks against z-fill, the
            ' same article code twice, 0 to 9999, 0 to 999999999 twice and the same phase twice,
            ' then "ARTPROTC", a 20-character S/N flag string and "0|0".
            CalledParms.strParam = "".PadLeft(12) & "|" & _
                                   "".PadLeft(12, "z"c) & "|" & _
                                   oCleArmd.strHlatCodart & "|" & _
                                   oCleArmd.strHlatCodart & "|0|9999|" & _
                                   "".PadLeft(18) & "|" & _
                                   "".PadLeft(18, "z"c) & "|" & _
                                   "0|999999999|0|999999999|" & _
                                   NTSCStr(oCleArmd.dHlatFase) & "|" & _
                                   NTSCStr(oCleArmd.dHlatFase) & "|" & _
                                   "ARTPROTC|" & _
                                   "".PadLeft(6, "S"c) & _
                                   "".PadLeft(14, "N"c) & "|" & _
                                   "0|0"
            ' Opens the availability form with the parameter object built above.
            oMenu.RunChild("SytaVan", "FRMTCDIPT", "", DittaCorrente, "", "BNTCDIPT", CalledParms, "", True, True)

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            Exit Sub
        End Try
    End Sub

    Public Overridable Sub tlbGuida_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGuida.ItemClick
        ' Sends F1 so that the standard help key handling opens the help.
        System.Windows.Forms.SendKeys.Send("{F1}")
    End Sub

    Public Overridable Sub tlbEsci_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbEsci.ItemClick
        ' Close raises FormClosing, which calls Salva a second time.
        If Salva() = False Then Exit Sub
        Me.Close()
    End Sub

#End Region

#Region "Funzioni di utilita'"

    ''' <summary>
    ''' Builds a .NET numeric pattern. Code 0 uses NDecPrzUn and any other code uses NDecPrzUnVal: 2
    ''' decimals give "#,##0.00" and 0 decimals give "#,##0" with no point.
    ''' </summary>
    Public Overridable Function TrovaFmtPrz(Optional ByVal nCodvalu As Integer = 0) As String
        Dim i As Integer
        Try
            TrovaFmtPrz = "#,##0"
            If nCodvalu = 0 Then
                If oApp.NDecPrzUn > 0 Then TrovaFmtPrz = TrovaFmtPrz & "."
                For i = 1 To oApp.NDecPrzUn
                    TrovaFmtPrz = TrovaFmtPrz & "0"
                Next
            Else
                If oApp.NDecPrzUnVal > 0 Then
                    TrovaFmtPrz = TrovaFmtPrz & "."
                    For i = 1 To oApp.NDecPrzUnVal
                        TrovaFmtPrz = TrovaFmtPrz & "0"
                    Next
                End If
            End If
        Catch ex As Exception
            ' The logged error is wrapped in an NTSException and rethrown, so the caller sees the
            ' failure.
            Throw New NTSException(GestError(ex, Me, "", oApp.InfoError, "", False))
        End Try
    End Function

#End Region

End Class
