' Shows and edits one ARTPROX record for the article code held by oCleArmd, with quantities,
' values, costs and dates bound to edit controls. Load runs InitControls to set captions and
' formats, fills dsHlat through HlatApri, points dcHlat at the ARTPROX table, binds the controls,
' locks the computed fields and fills four total boxes by hand. Saving and restoring are handed to
' oCleArmd through HlatSalva and HlatRipristina. Salva is the single gate used by the save button,
' the exit button and FormClosing, so a failed or refused save keeps the form open. One toolbar
' button opens a child program filtered on the same article and phase.
Imports DevExpress.XtraBars

Partial Public Class FRMMGHLAT
    Inherits FRM__CHIL

    ''' <summary>
    ''' Filled by HlatApri in Load, which reads its ARTPROX table; disposed in FormClosed.
    ''' </summary>
    Public dsHlat As New DataSet
    ''' <summary>
    ''' Every bound control reads through this source; its Position and Filter are handed to
    ''' HlatRipristina on restore.
    ''' </summary>
    Public dcHlat As New BindingSource

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Sets the caption and display format of every edit control; Load calls it before the data is
    ''' opened and bound, inside the BeginEndInit pair below.
    ''' </summary>
    Public Overridable Sub InitControls()
        '## INIZIO
        InitControlsBeginEndInit(Me, False)
        Try
            'Controllo delle toolbar
            Try
                ' Any exception while setting the toolbar images is swallowed by the empty Catch,
                ' so a glyph problem never stops the form from opening.
                Me.tlbSalva.GlyphPath = oApp.ChildImageDir & "\save.gif"
                Me.tlbRipristina.GlyphPath = oApp.ChildImageDir & "\restore.gif"
                Me.tlbRecordDispVariante.GlyphPath = oApp.ChildImageDir & "\tc.gif"
                Me.tlbGuida.GlyphPath = oApp.ChildImageDir & "\help.gif"
                Me.tlbEsci.GlyphPath = oApp.ChildImageDir & "\exit.gif"
            Catch ex As Exception
            End Try

            'Component initialization
            tlbMain.NTSSetToolTip()

            ' Date fields get True as the third argument, while numeric fields get a format
            ' string: quantities use FormatQta, amounts use FormatImporti, and prices and costs
            ' use the mask from TrovaFmtPrz.
            With edApx_dtulsca : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607816443899, "Data ultimo scarico valorizzato"), True) : End With
            With edApx_dtulcar : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607816600858, "Data ultimo carico valorizzato"), True) : End With
            With edXx_dispnet : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607816914776, "Disponibilità netta"), oApp.FormatQta) : End With
            With edXx_dispesec : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607817228694, "Disponibilità esecutiva *"), oApp.FormatQta) : End With
            With edXx_disp : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607817542612, "Disponibilità"), oApp.FormatQta) : End With

            ' TrovaFmtPrz is called with no currency code, so these four fields use the NDecPrzUn
            ' decimals.
            With edApx_ultpre : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607818170448, "Ultimo prezzo"), TrovaFmtPrz()) : End With
            With edXx_costmed : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607818484366, "Costo medio"), TrovaFmtPrz()) : End With
            With edApx_peucos : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607818798284, "Ult. costo + spese acc."), TrovaFmtPrz()) : End With
            With edApx_ultcos : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607819112202, "Ultimo costo"), TrovaFmtPrz()) : End With

            With edApx_vqtalif : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607819740038, "Quantità LIFO"), oApp.FormatImporti) : End With
            With edApx_vgiaini : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607819896997, "Giacenza iniziale"), oApp.FormatImporti) : End With
            With edXx_vimpegap : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607820053956, "Impegnato aperto"), oApp.FormatImporti) : End With
            With edXx_vimpeg : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607820210915, "Impegnato esecutivo"), oApp.FormatImporti) : End With
            With edXx_vordinap : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607820367874, "Ordinato aperto"), oApp.FormatImporti) : End With
            With edXx_vordin : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607820524833, "Ordinato esecutivo"), oApp.FormatImporti) : End With
            With edApx_vprenot : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607820681792, "Prenotato"), oApp.FormatImporti) : End With

            With edApx_qtalif : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607820995710, "Quantità LIFO"), oApp.FormatQta) : End With
            With edApx_giaini : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607821309628, "Giacenza iniziale"), oApp.FormatQta) : End With
            With edXx_impegap : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607821623546, "Impegnato aperto"), oApp.FormatQta) : End With
            With edXx_impeg : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607821937464, "Impegnato"), oApp.FormatQta) : End With
            With edXx_ordinap : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607822251382, "Ordinato aperto"), oApp.FormatQta) : End With
            With edXx_ordin : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607822565300, "Ordinato"), oApp.FormatQta) : End With
            With edApx_prenot : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607822879218, "Prenotato"), oApp.FormatQta) : End With
            With edApx_esist : .NTSSetParam(oMenu, oApp.Tr(Me, 128569607823193136, "Esistenza"), oApp.FormatQta) : End With
            ' The four total fields get a format here but no NTSDbField in Bindcontrols; Load
            ' writes their text by hand.
            With edXx_impegtot : .NTSSetParam(oMenu, oApp.Tr(Me, 129822532667862930, "Impegnato totale"), oApp.FormatQta) : End With
            With edXx_vimpegtot : .NTSSetParam(oMenu, oApp.Tr(Me, 129822532680894957, "Impegnato totale"), oApp.FormatImporti) : End With
            With edXx_ordintot : .NTSSetParam(oMenu, oApp.Tr(Me, 129822532692770982, "Ordinato totale"), oApp.FormatQta) : End With
            With edXx_vordintot : .NTSSetParam(oMenu, oApp.Tr(Me, 129822532709571028, "Ordinato totale"), oApp.FormatImporti) : End With

            'Eventuale Script collegato all'evento Init del Documento 
            NTSScriptExec("InitControls", Me, Nothing)

        Catch ex As Exception
            ' The error is reported here, and the closing InitControlsBeginEndInit still runs
            ' because it sits outside the Try.
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
        '## FINE
        InitControlsBeginEndInit(Me, True)
    End Sub

    ''' <summary>
    ''' Returns True when nothing changed or the change was saved or discarded; a False result makes
    ''' the callers keep the form open.
    ''' </summary>
    Public Overridable Function Salva() As Boolean
        Dim myDmsg As DialogResult

        Try
            'Richiamo la validazione sull'ultimo controllo toccato.
            ValidaLastControl()
            'Prendere i dati dalle variabili e riportarli su Row (sul file passato)
            'E scrivere a video anche se non si chiude la finestra.
            If oCleArmd.HlatRecordIsChanged Then
                'Posso salvare solo se modificato
                If GctlControllaOutNotEqual() = False Then
                    ' If GctlControllaOutNotEqual returns False, the save stops before the user is
                    ' asked anything.
                    Return False
                End If
                ' Yes saves, No discards the edits by restoring, and Cancel keeps them unsaved.
                myDmsg = oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 128550728308290936, "Confermi il salvataggio?"))
                If myDmsg = Windows.Forms.DialogResult.Cancel Then
                    Return False
                End If
                'Salva definitivamente
                If myDmsg = Windows.Forms.DialogResult.Yes Then
                    ' If HlatSalva(False) fails, the function returns False so the form stays open
                    ' with the edits still in place.
                    If oCleArmd.HlatSalva(False) = False Then Return False
                End If
                'Possibile non salvataggio
                If myDmsg = Windows.Forms.DialogResult.No Then tlbRipristina_ItemClick(Nothing, Nothing)
            End If
            ' After a No answer, tlbRipristina_ItemClick(Nothing, Nothing) has already thrown the
            ' edits away, so returning True lets the form close.
            Return True

        Catch ex As Exception
            ' After the error is logged the function ends without a Return, so Visual Basic yields
            ' False and any close in progress is cancelled.
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Function

    ''' <summary>
    ''' Clears the existing bindings, names an ARTPROX column for each control as
    ''' "artprox.&lt;column&gt;", then attaches all of them to dcHlat in one call.
    ''' </summary>
    Public Overridable Sub Bindcontrols()
        Try
            NTSFormClearDataBinding(Me)
            With edApx_dtulsca : .NTSDbField = "artprox.apx_dtulsca" : End With
            With edApx_dtulcar : .NTSDbField = "artprox.apx_dtulcar" : End With
            With edXx_dispnet : .NTSDbField = "artprox.xx_dispnet" : End With
            With edXx_dispesec : .NTSDbField = "artprox.xx_dispesec" : End With
            With edXx_disp : .NTSDbField = "artprox.xx_disp" : End With
            With edApx_ultpre : .NTSDbField = "artprox.apx_ultpre" : End With
            With edXx_costmed : .NTSDbField = "artprox.xx_costmed" : End With
            With edApx_peucos : .NTSDbField = "artprox.apx_peucos" : End With
            With edApx_ultcos : .NTSDbField = "artprox.apx_ultcos" : End With

            With edApx_vqtalif : .NTSDbField = "artprox.apx_vqtalif" : End With
            With edApx_vgiaini : .NTSDbField = "artprox.apx_vgiaini" : End With
            With edXx_vimpegap : .NTSDbField = "artprox.xx_vimpegap" : End With
            With edXx_vimpeg : .NTSDbField = "artprox.xx_vimpeg" : End With
            With edXx_vordinap : .NTSDbField = "artprox.xx_vordinap" : End With
            With edXx_vordin : .NTSDbField = "artprox.xx_vordin" : End With
            With edApx_vprenot : .NTSDbField = "artprox.apx_vprenot" : End With

            With edApx_qtalif : .NTSDbField = "artprox.apx_qtalif" : End With
            With edApx_giaini : .NTSDbField = "artprox.apx_giaini" : End With
            With edXx_impegap : .NTSDbField = "artprox.xx_impegap" : End With
            With edXx_impeg : .NTSDbField = "artprox.xx_impeg" : End With
            With edXx_ordinap : .NTSDbField = "artprox.xx_ordinap" : End With
            With edXx_ordin : .NTSDbField = "artprox.xx_ordin" : End With
            With edApx_prenot : .NTSDbField = "artprox.apx_prenot" : End With
            With edApx_esist : .NTSDbField = "artprox.apx_esist" : End With

            ' Attaching comes last so that each control is bound to the column set just above.
            NTSFormAddDataBinding(Me.dcHlat, Me)

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' The body is empty, and the method stays Overridable so a derived form can supply its own
    ''' handler.
    ''' </summary>
    Public Overridable Sub FRMMGHLAT_ActivatedFirst(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ActivatedFirst
        Try
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: controls are formatted, data is loaded, controls are bound and refreshed,
    ''' and only then are the totals computed from the shown text.
    ''' </summary>
    Public Overridable Sub FRMMGHLAT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dTot As Decimal

        Try
            InitControls()
            ' If HlatApri fails, the form closes at once and nothing is bound.
            If oCleArmd.HlatApri(DittaCorrente, oCleArmd.strHlatCodart, dsHlat) = False Then
                Me.Close()
                Exit Sub
            End If
            dcHlat.DataSource = dsHlat.Tables("ARTPROX")
            ' AcceptChanges marks the loaded rows Unchanged, so only edits made after this point
            ' show as modified rows.
            dsHlat.AcceptChanges()
            If dsHlat.Tables("ARTPROX").Rows.Count = 0 Then
                ' An empty table is passed to HlatNuovo; tlbRipristina later checks for a single
                ' Added row.
                oCleArmd.HlatNuovo()
            End If
            Bindcontrols()
            ' ResetBindings and MoveFirst push the first row into the controls before the totals
            ' below read their Text.
            dcHlat.ResetBindings(False)
            dcHlat.MoveFirst()

            ' The child-program button is disabled unless bHlatTCO is set, and in FRIENDLY mode it
            ' is also hidden further down.
            If oCleArmd.bHlatTCO = False Then
                tlbRecordDispVariante.Enabled = False
            End If

            ' In this method only the two dates, apx_ultpre, apx_peucos and apx_ultcos stay
            ' enabled; all the other fields are display-only.
            edApx_esist.Enabled = False
            edApx_prenot.Enabled = False
            edApx_vprenot.Enabled = False
            edXx_ordin.Enabled = False
            edXx_vordin.Enabled = False
            edXx_ordinap.Enabled = False
            edXx_vordinap.Enabled = False
            edXx_impeg.Enabled = False
            edXx_vimpeg.Enabled = False
            edXx_impegap.Enabled = False
            edXx_vimpegap.Enabled = False
            edApx_giaini.Enabled = False
            edApx_vgiaini.Enabled = False
            edApx_qtalif.Enabled = False
            edApx_vqtalif.Enabled = False
            edXx_costmed.Enabled = False
            edXx_disp.Enabled = False
            edXx_dispesec.Enabled = False
            edXx_dispnet.Enabled = False
            edXx_impegtot.Enabled = False
            edXx_vimpegtot.Enabled = False
            edXx_ordintot.Enabled = False
            edXx_vordintot.Enabled = False

            ' Each total is the sum of two shown fields; for example, edXx_impeg at 10 and
            ' edXx_impegap at 5 give 15 in edXx_impegtot.
            dTot = NTSCDec(edXx_impeg.Text) + NTSCDec(edXx_impegap.Text)
            edXx_impegtot.Text = dTot.ToString
            dTot = NTSCDec(edXx_vimpeg.Text) + NTSCDec(edXx_vimpegap.Text)
            edXx_vimpegtot.Text = dTot.ToString
            dTot = NTSCDec(edXx_ordin.Text) + NTSCDec(edXx_ordinap.Text)
            edXx_ordintot.Text = dTot.ToString
            dTot = NTSCDec(edXx_vordin.Text) + NTSCDec(edXx_vordinap.Text)
            edXx_vordintot.Text = dTot.ToString

            ' GctlSetRoules runs after binding and after the enable flags above are set.
            GctlSetRoules()

            Me.Cursor = Cursors.Default
            If FRIENDLY Then
                tlbRecordDispVariante.Visible = False
            End If

        Catch ex As Exception
            ' The cursor is reset on error as well, so it never stays in a busy state.
            Me.Cursor = Cursors.Default
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Any error during disposal is ignored on purpose.
    ''' </summary>
    Public Overridable Sub FRMMGHLAT_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            dcHlat.Dispose()
            dsHlat.Dispose()

        Catch ex As Exception
            'Nessuna Gestione Errore. 
        End Try
    End Sub

    ''' <summary>
    ''' Every way of closing, including Me.Close, goes through Salva, and a False result cancels the
    ''' close.
    ''' </summary>
    Public Overridable Sub FRMMGHLAT_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Salva() = False Then
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' The result of Salva is ignored here, so the form stays open whether or not the save
    ''' succeeds.
    ''' </summary>
    Public Overridable Sub tlbSalva_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbSalva.ItemClick
        Try
            Call Salva()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' A Nothing sender means the call came from Salva after the user chose No, so no second
    ''' question is asked.
    ''' </summary>
    Public Overridable Sub tlbRipristina_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRipristina.ItemClick
        Dim bClear As Boolean = False
        Dim myAns As System.Windows.Forms.DialogResult

        Try
            ValidaLastControl()

            If sender Is Nothing Then
                myAns = DialogResult.Yes
            Else
                myAns = oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 128569602749918943, "Ripristinare le modifiche apportate?"))
            End If

            Select Case myAns
                Case Windows.Forms.DialogResult.No
                    'Niente da fare, non fare nulla
                    Exit Sub
                Case Windows.Forms.DialogResult.Yes
                    ' For a single row still in Added state, the bindings are removed while
                    ' HlatRipristina runs and attached again afterwards; the Catch attaches them
                    ' too, so the controls are not left unbound.
                    If dsHlat.Tables("ARTPROX").Rows.Count = 1 And dsHlat.Tables("ARTPROX").Rows(0).RowState = DataRowState.Added Then
                        bClear = True
                        NTSFormClearDataBinding(Me)
                    End If
                    ' This passes the current position and filter of dcHlat.
                    oCleArmd.HlatRipristina(Me.dcHlat.Position, Me.dcHlat.Filter)
                    If bClear Then NTSFormAddDataBinding(Me.dcHlat, Me)
            End Select

        Catch ex As Exception
            If bClear Then NTSFormAddDataBinding(Me.dcHlat, Me)
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbRecordDispVariante_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRecordDispVariante.ItemClick
        Dim oParam As New CLE__CLDP

        Try

            ' At least one ARTPROX row is needed before the child program is opened.
            If dsHlat.Tables("ARTPROX").Rows.Count = 0 Then
                'L'oggetto non è visualizzabile
                oApp.MsgBoxErr(oApp.Tr(Me, 128566340162716163, "Non esistono dati da visualizzare nel dettaglio delle quantità per taglie."))
                Exit Sub
            End If

            oParam.Ditta = DittaCorrente
            oParam.strNomProg = "BS--HLAT"
            ' The parameters are pipe-separated. They hold a range from blank to 'z' of 12
            ' characters, the article code as both bounds, 0|9999, a blank-to-'z' range of 18, two
            ' 0|999999999 pairs, dHlatFase as both bounds, ARTPROTC, twenty flag characters (six S
            ' then fourteen N), and |0|0. With code A1 the string starts with twelve spaces, then
            ' |zzzzzzzzzzzz|A1|A1|0|9999|.
            oParam.strParam = "".PadLeft(12) & "|" & _
                              "".PadLeft(12, "z"c) & "|" & _
                               oCleArmd.strHlatCodart & "|" & _
                               oCleArmd.strHlatCodart & "|0|9999|" & _
                              "".PadLeft(18) & "|" & _
                              "".PadLeft(18, "z"c) & "|0|999999999|0|999999999|" & _
                               NTSCStr(oCleArmd.dHlatFase) & "|" & NTSCStr(oCleArmd.dHlatFase) & "|" & _
                              "ARTPROTC|" & _
                              "".PadLeft(6, "S"c) & "" & _
                              "".PadLeft(14, "N"c) & "|0|0"

            'imposto le variabili e lancio il programma figlio
            oMenu.RunChild("SytaVan", "FRMTCDIPT", "", DittaCorrente, "", "BNTCDIPT", oParam, "", True, True)

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Sends an F1 keystroke, so help opens as if the user had pressed F1.
    ''' </summary>
    Public Overridable Sub tlbGuida_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGuida.ItemClick
        System.Windows.Forms.SendKeys.Send("{F1}")
    End Sub

    ''' <summary>
    ''' Closes only after Salva succeeds. Close then raises FormClosing, which calls Salva again;
    ''' that second pass asks again only if HlatRecordIsChanged is still true.
    ''' </summary>
    Public Overridable Sub tlbEsci_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbEsci.ItemClick
        If Salva() = False Then
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds a numeric mask with thousands grouping and a fixed number of decimals. For example,
    ''' NDecPrzUn at 3 gives "#,##0.000", and at 0 it gives "#,##0" with no decimal point.
    ''' </summary>
    Public Overridable Function TrovaFmtPrz(Optional ByVal nCodvalu As Integer = 0) As String
        Dim nI As Integer
        Dim strMask As String

        Try
            strMask = "#,##0"

            ' A code of 0 (the default, and the only value used in this file) takes NDecPrzUn; any
            ' other code takes NDecPrzUnVal.
            If nCodvalu = 0 Then
                If oApp.NDecPrzUn > 0 Then strMask = strMask & "."
                For nI = 1 To oApp.NDecPrzUn
                    strMask = strMask & "0"
                Next
            Else
                If oApp.NDecPrzUnVal > 0 Then
                    strMask = strMask & "."
                    For nI = 1 To oApp.NDecPrzUnVal
                        strMask = strMask & "0"
                    Next
                End If
            End If

        Catch ex As Exception
            ' Unlike the other handlers, this one throws an NTSException after logging, so the
            ' error reaches the caller's Catch.
            Throw New NTSException(GestError(ex, Me, "", oApp.InfoError, "", False))
        End Try
        Return strMask
    End Function
End Class
