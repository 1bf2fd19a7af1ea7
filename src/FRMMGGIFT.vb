' Provides a child form for editing the gift card settings of one record: settlement only in full,
' refund of the residual amount, expiry date, duration and value. Init wires up the menu,
' application and company, then creates and initialises the CLEMGARMD entity. On Load, the entity
' fills dttGift through GiftApri, dcGift wraps that table, and the editors are bound to ARTICOGIFT
' columns through dcGift. Saving, restoring and closing all pass through Salva, which asks the
' entity whether the record changed and then saves it or restores it.
Imports System.Windows.Forms
Imports System.Math
Imports System.Drawing.Color

Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports System.Data.Common


Partial Public Class FRMMGGIFT
    Inherits SytaVan.FRM__CHIL

    ' Variabili pubbliche
    Public oCleArmd As CLEMGARMD

    Public oCallParams As CLE__CLDP
    ''' <summary>
    ''' Filled by oCleArmd.GiftApri during Load, and disposed in FormClosed together with dcGift.
    ''' </summary>
    Public dttGift As New Data.DataTable
    ''' <summary>
    ''' Binding source over dttGift that every editor is bound to; its Position and Filter are
    ''' handed to GiftRipristina when changes are restored.
    ''' </summary>
    Public dcGift As New BindingSource

    Public bServer As Boolean

    ''' <summary>
    ''' Must be called before the form is shown, because Load relies on oCleArmd and oCallParams
    ''' being set here; returns False if the entity cannot be created or initialised.
    ''' </summary>
    Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean

        ' Punto di istanza classe Entity
        oMenu = Menu
        oApp = oMenu.App
        oCallParams = Param
        'Gestione ditte per codici unici
        If Ditta <> "" Then
            ' An explicit company argument overrides the application's current company, so codes
            ' can be resolved for a company other than the active one.
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If

        ' Variabili generali
        GctlTipoDoc = "" 'Gestisco dei codici collegati

        ' Initializza il form grafico
        InitializeComponent()
        ' Taken after InitializeComponent, so the form cannot be shrunk below its designed size.
        Me.MinimumSize = Me.Size()

        ' Istanzia la classe Entity
        Dim strErrore As String = "", oEntity As Object = Nothing
        ' Loads the entity dynamically by name; on failure the error text collected in strErrore
        ' is shown and Init stops before any handler is attached.
        If Not CLN__STD.NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BNMGARMD", "BEMGARMD", oEntity, strErrore, False, "", "") Then
            oApp.MsgBoxErr(oApp.Tr(Me, 128550728307822408, "ERRORE in fase di creazione Entity:" & vbCrLf & strErrore))
            Return False
        End If
        oCleArmd = CType(oEntity, CLEMGARMD)

        ' Se lancio il prg tramite server (bRemoting=True) devo fare il remoting
        bRemoting = Menu.Remoting("BNMGARMD", strRemoteServer, strRemotePort)

        ' Aggancio eventi Entity
        AddHandler oCleArmd.RemoteEvent, AddressOf GestisciEventiEntity

        ' Inizializzo la Entity
        If Not oCleArmd.Init(oApp, oScript, oMenu.oCleComm, "", bRemoting, strRemoteServer, strRemotePort) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Wrapped in a begin/end pair of InitControlsBeginEndInit calls, so the closing call runs even
    ''' when the setup inside fails and is logged.
    ''' </summary>
    Overridable Sub InitControls()

        InitControlsBeginEndInit(Me, False)

        Try

            'Pulsanti sinistra
            Try
                ' Icon loading is in its own empty Try, so a missing image file does not stop the
                ' editor setup that follows.
                tlbSalva.GlyphPath = oApp.ChildImageDir & "\save.gif"
                tlbRipristina.GlyphPath = oApp.ChildImageDir & "\restore.gif"
                tlbGuida.GlyphPath = oApp.ChildImageDir & "\help.gif"
                tlbEsci.GlyphPath = oApp.ChildImageDir & "\exit.gif"
            Catch ex As Exception
            End Try
            tlbMain.NTSSetToolTip()

            'ATTIVO IL COMANDO
            Me.ckAg_asaldo.NTSSetParam(oMenu, oApp.Tr(Me, 129991996148399374, "La gift card può essere evasa solo a saldo"), "S", "N")
            Me.ckAg_rimbors.NTSSetParam(oMenu, oApp.Tr(Me, 129991996148555623, "La gift card può essere rimborsata per la parte residua"), "S", "N")
            Me.edAg_dtscad.NTSSetParam(oMenu, oApp.Tr(Me, 129991996148711872, "Data scadenza"), False)
            Me.edAg_durata.NTSSetParam(oMenu, oApp.Tr(Me, 129991996149180619, "Durata"), "0", 4, 0, 9999)
            Me.edAg_valore.NTSSetParam(oMenu, oApp.Tr(Me, 129991996149336868, "Valore"), "#,##0.00", 6, 0, 999999)

            'ASSEGNAZIONI FREE
            NTSScriptExec("InitControls", Me, Nothing)

        Catch ex As Exception

            CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

        InitControlsBeginEndInit(Me, True)

    End Sub

    ''' <summary>
    ''' Returns True when nothing changed, when the user confirms and the save succeeds, or when the
    ''' user declines and the changes are restored. An exception is logged and falls through to the
    ''' Boolean default of False, which keeps the form open in FormClosing and tlbEsci_ItemClick.
    ''' </summary>
    Overridable Function Salva() As Boolean

        Dim res As Windows.Forms.DialogResult

        Try

            'Valido ultimo controllo modificato
            ValidaLastControl()

            'Verifico se record è stato modificato
            If oCleArmd.GiftRecordIsChanged Then
                ' Runs before the confirmation prompt, so a failing check stops the save without
                ' asking the user anything.
                If Not GctlControllaOutNotEqual() Then Return False
                res = oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 128550728308290936, "Confermi il salvataggio?"))
                If res = Windows.Forms.DialogResult.Cancel Then Return False
                If res = Windows.Forms.DialogResult.Yes Then
                    If Not oCleArmd.GiftSalva(False) Then Return False
                End If
                ' Passing Nothing as the sender makes the restore skip its own confirmation, since
                ' the user has just answered this one.
                If res = Windows.Forms.DialogResult.No Then tlbRipristina_ItemClick(Nothing, Nothing)
            End If

            Return True

        Catch ex As Exception

            CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Function

    ''' <summary>
    ''' Clears any existing bindings first, so calling it again does not attach the editors twice.
    ''' </summary>
    Overridable Sub Bindcontrols()

        Try

            NTSFormClearDataBinding(Me)

            Me.ckAg_asaldo.NTSText.NTSDbField = "ARTICOGIFT.ag_asaldo"
            Me.ckAg_rimbors.NTSText.NTSDbField = "ARTICOGIFT.ag_rimbors"
            Me.edAg_dtscad.NTSDbField = "ARTICOGIFT.ag_dtscad"
            Me.edAg_durata.NTSDbField = "ARTICOGIFT.ag_durata"
            Me.edAg_valore.NTSDbField = "ARTICOGIFT.ag_valore"
            ' Binds to dcGift, so Load must set dcGift.DataSource before calling this method.
            NTSFormAddDataBinding(dcGift, Me)

        Catch ex As Exception

            CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Order matters: controls are configured first, the table is then loaded, and only after that
    ''' are the binding source and bindings attached. If GiftApri fails, the form closes
    ''' immediately.
    ''' </summary>
    Public Overridable Sub FRMMGGIFT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try

            InitControls()

            'Verifico apertura tabelle
            If Not oCleArmd.GiftApri(DittaCorrente, oCallParams.strPar2, dttGift) Then Me.Close() : Exit Sub

            'Bindo
            dcGift.DataSource = dttGift

            'Bindo controllo
            Bindcontrols()

            'Ruoli di abilitazione
            GctlSetRoules()

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Errors are ignored because the form is already closing.
    ''' </summary>
    Public Overridable Sub FRMMGGIFT_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Try

            dcGift.Dispose()
            dttGift.Dispose()

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Because this handler runs Salva, any close, including the one triggered by a failed load or
    ''' by tlbEsci, can prompt the user to save pending changes.
    ''' </summary>
    Public Overridable Sub FRMMGGIFT_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Se salvataggio non è andato bene blocco chiusura form
        If Not Salva() Then e.Cancel = True
    End Sub

    Public Overridable Sub tlbSalva_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbSalva.ItemClick

        Try

            Salva()

        Catch ex As Exception

            CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' A click from the toolbar asks for confirmation, while a call from Salva with a Nothing
    ''' sender restores straight away.
    ''' </summary>
    Public Overridable Sub tlbRipristina_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRipristina.ItemClick
        '
        Dim unbind As Boolean = False
        '
        Try
            '
            ValidaLastControl()
            '
            Dim resp As Windows.Forms.DialogResult
            If sender IsNot Nothing Then
                resp = oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 128569602749918943, "Ripristinare le modifiche apportate?"))
            Else
                resp = Windows.Forms.DialogResult.Yes
            End If
            Select Case resp
                Case DialogResult.No
                    Return
                ' When the table holds only a single newly added row, the bindings are removed
                ' before GiftRipristina runs and added back after it finishes.
                Case DialogResult.Yes
                    '
                    If dttGift.Rows.Count = 1 AndAlso dttGift.Rows(0).RowState = DataRowState.Added Then unbind = True : NTSFormClearDataBinding(Me)
                    '
                    oCleArmd.GiftRipristina(dcGift.Position, dcGift.Filter)
                    If unbind Then unbind = False : NTSFormAddDataBinding(dcGift, Me)
                    '
            End Select
        Catch ex As System.Exception
            ' Binding was cleared for a single newly added row. It is restored after the restore,
            ' or here when the restore throws.
            If unbind Then NTSFormAddDataBinding(dcGift, Me)
            CLN__STD.GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbGuida_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGuida.ItemClick
        ' Simulates an F1 key press, so help opens through the same path as the keyboard shortcut.
        Windows.Forms.SendKeys.Send("{F1}")
    End Sub

    ''' <summary>
    ''' If the save fails or is cancelled, the form stays open; otherwise Close raises FormClosing,
    ''' which runs Salva once more.
    ''' </summary>
    Public Overridable Sub tlbEsci_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbEsci.ItemClick

        'Salvataggio diversificato
        If Not Salva() Then Exit Sub

        'Esco
        Me.Close()

    End Sub

    ''' <summary>
    ''' nCodvalu 0 uses the application's decimal count for unit prices, and any other value uses
    ''' the count for foreign currency prices. For example, a count of 2 gives "#,##0.00", while a
    ''' count of 0 leaves "#,##0" with no decimal point.
    ''' </summary>
    Public Overridable Function TrovaFmtPrz(Optional ByVal nCodvalu As Integer = 0) As String
        ' +++++++++++++++++++++++++++++++++++++++++++++++++
        'Returns the initialization format for decimals
        ' according to the table EURO
        ' +++++++++++++++++++++++++++++++++++++++++++++++++
        '
        Dim retStr As String
        Dim nDec As Integer
        '
        Try
            '
            retStr = "#,##0"
            '
            If nCodvalu = 0 Then
                If oApp.NDecPrzUn > 0 Then retStr += "."
                For nDec = 1 To oApp.NDecPrzUn
                    retStr += "0"
                Next
            Else
                If oApp.NDecPrzUnVal > 0 Then
                    retStr += "."
                    For nDec = 1 To oApp.NDecPrzUnVal
                        retStr += "0"
                    Next
                End If
            End If
            '
        Catch ex As Exception
            '
            Throw New NTSException(CLN__STD.GestError(ex, Me, , oApp.InfoError, "", False))
            '
        End Try
        '
        Return retStr
        '
    End Function

End Class
