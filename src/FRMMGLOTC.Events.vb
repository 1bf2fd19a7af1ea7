' Shows, for one item, warehouse and phase, a grid of quantities that can be grouped by any mix of
' the commessa, lotto and ubicazione toggles. InitEntity must run before the form loads, because
' Load and ApriDataSet read the item data and rows from oCleArmd. Load reads the item's flags to
' decide which groupings exist, restores the user's last choice and fills the grid through
' ApriDataSet. Each toggle click refills the grid, and FormClosing saves the choice back.
' bOnLoading makes the toggle handlers skip reloading while Load runs.
Imports SytaVan.CLN__STD


Partial Public Class FRMMGLOTC
    Inherits FRM__CHIL

#Region "Const and Var"

    ' oggetto Entity che gestisce le modifiche sul DB

    ' flag per indicare che siamo nella fase di load

    ' dataset associato ai Controls di questa Form

    ' Binding Controls all'interno della Form

#End Region


#Region "InitEntity"

    Public Overridable Sub InitEntity(ByVal cleArmd As CLEMGARMD)

        ' Holds the entity used by every later data call; GestisciEventiEntity then receives its
        ' RemoteEvent.
        oCleArmd = cleArmd

        ' Definizione evento Remoto
        AddHandler oCleArmd.RemoteEvent, AddressOf GestisciEventiEntity

    End Sub

#End Region


#Region "Form_Events"

    Public Overridable Sub FRMMGLOTC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
 Handles MyBase.Load

        ' Recupera l'ultima modalità di raggruppamento dell'utente sul database
        Dim bRaggrCommeca As Boolean = oMenu.GetSettingBus("BNMGLOTC", "RECENT", ".", "RaggrCommeca", "0", " ", "0")
        ' FormClosing stores "-1" or "0", which convert to True and False; the "0" default means
        ' no grouping the first time.
        Dim bRaggrLotto As Boolean = oMenu.GetSettingBus("BNMGLOTC", "RECENT", ".", "RaggrLotto", "0", " ", "0")
        Dim bRaggrUbicaz As Boolean = oMenu.GetSettingBus("BNMGLOTC", "RECENT", ".", "RaggrUbicaz", "0", " ", "0")

        Dim dtControlloGes As DataTable
        Dim iConta As Integer = 0

        dtControlloGes = New DataTable

        Try

            bOnLoading = True

            InitControls()

            lbAr_codart.Text = oCleArmd.strLotcCodart

            ' Fills dtControlloGes with the item's row; Rows(0) below assumes a row came back, and
            ' an empty table throws into the Catch.
            oMenu.ValCodiceDb(oCleArmd.strLotcCodart, DittaCorrente, "ARTICO", "S", "", dtControlloGes, "", "", "")

            lbXx_codart.Text = oCleArmd.strLotcDesCodart
            lbAr_magaz.Text = oCleArmd.strLotcMagaz
            lbXx_magaz.Text = oCleArmd.strLotcDesMagaz
            lbAr_fase.Text = oCleArmd.strLotcFase
            lbXx_fase.Text = oCleArmd.strLotcDesFase


            ' Any value other than "N" counts as managed; ApriDataSet reads these flags again
            ' after every reload.
            With dtControlloGes.Rows(0)
                bGescomm = (NTSCStr(.Item("ar_gescomm")) <> "N")
                bGeslotti = (NTSCStr(.Item("ar_geslotti")) <> "N")
                bGesubic = (NTSCStr(.Item("ar_gesubic")) <> "N")
            End With

            ' An unmanaged dimension loses its columns and its toggle, and iConta counts the
            ' managed ones.
            If NTSCStr(dtControlloGes.Rows(0).Item("ar_gescomm")) = "N" Then
                apt_commeca.Visible = False
                xx_commeca.Visible = False
                tlbCommessa.Down = False
                tlbCommessa.Enabled = False
            Else
                iConta += 1
            End If

            If NTSCStr(dtControlloGes.Rows(0).Item("ar_geslotti")) = "N" Then
                apt_lotto.Visible = False
                xx_lotto.Visible = False
                tlbLotti.Down = False
                tlbLotti.Enabled = False
            Else
                iConta += 1
            End If

            If NTSCStr(dtControlloGes.Rows(0).Item("ar_gesubic")) = "N" Then
                apt_ubicaz.Visible = False
                tlbUbicazioni.Down = False
                tlbUbicazioni.Enabled = False
            Else
                iConta += 1
            End If

            ' With zero or one managed dimension there is nothing to choose, so all toggles are
            ' released and disabled and the grid shows every managed column ungrouped.
            If iConta <= 1 Then
                tlbCommessa.Down = False
                tlbLotti.Down = False
                tlbUbicazioni.Down = False
                tlbCommessa.Enabled = False
                tlbLotti.Enabled = False
                tlbUbicazioni.Enabled = False
            End If

            ' A saved choice is applied only to a toggle left enabled above, so a dimension the
            ' item no longer manages stays off.
            If bRaggrCommeca And tlbCommessa.Enabled Then tlbCommessa.Down = True

            If bRaggrLotto And tlbLotti.Enabled Then tlbLotti.Down = True

            If bRaggrUbicaz And tlbUbicazioni.Enabled Then tlbUbicazioni.Down = True

            ' Runs after the toggles are set, so the first query already uses the restored
            ' grouping.
            ApriDataSet()

            GctlSetRoules()


        Catch objErr As Exception
            GestError(objErr, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        Finally
            dtControlloGes.Clear()
            dtControlloGes.Dispose()

            ' Reset in Finally, so the toggles still reload the grid even if Load failed.
            bOnLoading = False
        End Try


    End Sub

    ''' <summary>
    ''' Pressed toggles are saved as "-1" and others as "0"; a disabled toggle was forced up at load
    ''' and so saves "0".
    ''' </summary>
    Public Overridable Sub FRMMGLOTC_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
 Handles Me.FormClosing

        'Memorizza sul database il raggruppamento scelto dall'utente
        Try

            ' Memorizza commessa...
            oMenu.SaveSettingBus("BNMGLOTC", "RECENT", ".", "RaggrCommeca", IIf(tlbCommessa.Down, "-1", "0").ToString, " ", "NS.", "...", "...")

            ' Memorizza lotto...
            oMenu.SaveSettingBus("BNMGLOTC", "RECENT", ".", "RaggrLotto", IIf(tlbLotti.Down, "-1", "0").ToString, " ", "NS.", "...", "...")

            ' Memorizza ubicazione...
            oMenu.SaveSettingBus("BNMGLOTC", "RECENT", ".", "RaggrUbicaz", IIf(tlbUbicazioni.Down, "-1", "0").ToString, " ", "NS.", "...", "...")
        Catch objErr As Exception
            GestError(objErr, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try


    End Sub

    Public Overridable Sub FRMMGLOTC_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) _
    Handles Me.FormClosed

        Try

            ' Errors while disposing are swallowed, so closing never shows an error here.
            dcLotc.Dispose()

            dsLotc.Dispose()

        Catch objErr As Exception

        End Try

    End Sub

#End Region


#Region "MenuManager"

    Public Overridable Sub tlbCommessa_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
   Handles tlbCommessa.ItemClick

        Try
            ' Load sets Down itself and calls ApriDataSet once at its end, so clicks during
            ' loading are skipped.
            If bOnLoading Then Exit Sub

            ApriDataSet()

        Catch objErr As Exception
            GestError(objErr, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    Public Overridable Sub tlbLotti_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
   Handles tlbLotti.ItemClick

        Try
            If bOnLoading Then Exit Sub

            ApriDataSet()

        Catch objErr As Exception
            GestError(objErr, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    Public Overridable Sub tlbUbicazioni_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
Handles tlbUbicazioni.ItemClick

        Try
            If bOnLoading Then Exit Sub

            ApriDataSet()

        Catch objErr As Exception
            GestError(objErr, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub


    Public Overridable Sub tlbEsci_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbEsci.ItemClick

        ' Closing raises FormClosing, which saves the current grouping.
        Me.Close()

    End Sub

#End Region


#Region "Methods"


    ''' <summary>
    ''' Refills LOTCPROTC for the three toggle states, rebinds the grid, then sets the size columns
    ''' and which dimension columns are visible.
    ''' </summary>
    Public Overridable Sub ApriDataSet()

        Dim dtTaglie As DataTable

        dtTaglie = New DataTable

        Try
            ' Riapertura DataSet
            If Not dsLotc.Tables("LOTCPROTC") Is Nothing Then dsLotc.Tables("LOTCPROTC").Clear()
            ' If the entity cannot supply the rows the form closes instead of showing a stale or
            ' empty grid.
            If Not oCleArmd.GetDataLotc(tlbCommessa.Down, tlbLotti.Down, tlbUbicazioni.Down, dsLotc) Then
                Me.Close()
                Exit Sub
            End If

            dcLotc.DataSource = dsLotc.Tables("LOTCPROTC")
            grLotc.DataSource = dcLotc

            ' Skipped when no size data comes back, leaving the columns as they were.
            If oCleArmd.RitornaTagliaArticolo(dtTaglie) Then
                ' Slot numbers are padded to two digits by Strings.Right("0" & n, 2): 5 gives
                ' "05", 12 gives "12".
                For iRec As Integer = 1 To 24
                    ' A blank size label hides its four quantity columns; otherwise each column is
                    ' captioned with its quantity kind and the label.
                    If NTSCStr(dtTaglie.Rows(0).Item("tb_dest" & Strings.Right("0" & iRec.ToString, 2))).Trim = "" Then
                        grvLotc.Columns("apt_esist" & Strings.Right("0" & iRec.ToString, 2)).Visible = False
                        grvLotc.Columns("apt_prenot" & Strings.Right("0" & iRec.ToString, 2)).Visible = False
                        grvLotc.Columns("apt_ordin" & Strings.Right("0" & iRec.ToString, 2)).Visible = False
                        grvLotc.Columns("apt_impeg" & Strings.Right("0" & iRec.ToString, 2)).Visible = False
                    Else
                        grvLotc.Columns("apt_esist" & Strings.Right("0" & iRec.ToString, 2)).Caption = "(Esist.) " & NTSCStr(dtTaglie.Rows(0).Item("tb_dest" & Strings.Right("0" & iRec.ToString, 2))).Trim
                        grvLotc.Columns("apt_prenot" & Strings.Right("0" & iRec.ToString, 2)).Caption = "(Pren.) " & NTSCStr(dtTaglie.Rows(0).Item("tb_dest" & Strings.Right("0" & iRec.ToString, 2))).Trim
                        grvLotc.Columns("apt_ordin" & Strings.Right("0" & iRec.ToString, 2)).Caption = "(Ordin.) " & NTSCStr(dtTaglie.Rows(0).Item("tb_dest" & Strings.Right("0" & iRec.ToString, 2))).Trim
                        grvLotc.Columns("apt_impeg" & Strings.Right("0" & iRec.ToString, 2)).Caption = "(Impegn.) " & NTSCStr(dtTaglie.Rows(0).Item("tb_dest" & Strings.Right("0" & iRec.ToString, 2))).Trim
                    End If
                Next
            End If

            ' A dimension's columns show when its toggle is pressed or when no toggle is pressed;
            ' with only tlbLotti down, the commessa and ubicazione columns hide and the lotto ones
            ' show.
            apt_commeca.Visible = True
            xx_commeca.Visible = True

            If Not tlbCommessa.Down And (tlbLotti.Down Or tlbUbicazioni.Down) Then
                apt_commeca.Visible = False
                xx_commeca.Visible = False
            End If

            apt_lotto.Visible = True
            xx_lotto.Visible = True
            If Not tlbLotti.Down And (tlbCommessa.Down Or tlbUbicazioni.Down) Then
                apt_lotto.Visible = False
                xx_lotto.Visible = False
            End If

            apt_ubicaz.Visible = True
            If Not tlbUbicazioni.Down And (tlbCommessa.Down Or tlbLotti.Down) Then
                apt_ubicaz.Visible = False
            End If

            ' Applied last so an unmanaged dimension stays hidden whatever the toggles say.
            If Not bGescomm Then
                apt_commeca.Visible = False
                xx_commeca.Visible = False
            End If

            If Not bGeslotti Then
                apt_lotto.Visible = False
                xx_lotto.Visible = False
            End If

            If Not bGesubic Then
                apt_ubicaz.Visible = False
            End If


        Catch objErr As Exception
            GestError(objErr, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            ' Runs even on error, freeing the size table on every call.
            dtTaglie.Clear()
            dtTaglie.Dispose()
        End Try
    End Sub

#End Region


#Region "Controls"

#End Region

End Class
