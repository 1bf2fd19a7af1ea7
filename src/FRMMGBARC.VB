Imports System.Data
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views
Imports System.Drawing
Imports DevExpress.Utils
Imports DevExpress.XtraBars

Partial Public Class FRMMGBARC
    Inherits FRM__CHIL

    Public oCleArmd As CLEMGARMD
    Public oCallParams As CLE__CLDP

	Public dsBarc As New DataSet
	Public dcBarc As New BindingSource
	Public dttBarc As DataTable = Nothing
    Public dtrBarc As DataRow() = Nothing
	Public bInAbilitaCellaEnter As Boolean = False
    Public bServer As Boolean

    Public dttUm As DataTable = Nothing
    Public Const EAN8 As Integer = 1
    Public Const EAN13 As Integer = 2
    Public dttTagl As DataTable = Nothing

    Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
        oMenu = Menu 'ASSEGNAZIONI PER IL NUOVO STANDARD
        oApp = oMenu.App
        oCallParams = Param
        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If
        GctlTipoDoc = ""

        InitializeComponent() 'SETTAGGI DEI CONTROLLI VIA CODICE

        MinimumSize = Size
        'CREAZIONE ENTITY SE STANDARD
        Dim strErrore As String = ""
        Dim oEntity As Object = Nothing
        If Not NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BNMGARMD", "BEMGARMD", oEntity, strErrore, False, "", "") Then
            oApp.MsgBoxErr(oApp.Tr(Me, 128550728307822408, "ERRORE in fase di creazione Entity:" & vbNewLine & strErrore))
            Return False
        End If
        oCleArmd = oEntity
        bRemoting = Menu.Remoting("BNMGARMD", strRemoteServer, strRemotePort)
        AddHandler Me.oCleArmd.RemoteEvent, AddressOf GestisciEventiEntity
        If Not oCleArmd.Init(oApp, oScript, oMenu.oCleComm, "", bRemoting, strRemoteServer, strRemotePort) Then Return False
        oCleArmd.strPrgParent = oCallParams.strPar1
        oCleArmd.strBarcCodart = oCallParams.strPar2
        oCleArmd.strBarcUnmis = oCallParams.strPar3
        oCleArmd.strBarcConfez2 = oCallParams.strPar4
        oCleArmd.strBarcUnmis2 = oCallParams.strPar5
        oCleArmd.dBarcQtacon2 = oCallParams.dPar1
        oCleArmd.dBarcConver = oCallParams.dPar2
        oCleArmd.bBarcGesfasi = oCallParams.bPar1
        oCleArmd.dBarcFase = oCallParams.dPar3
        oCleArmd.nBarcCodtagl = NTSCInt(oCallParams.dPar4)
        Return True
    End Function

    Public Overridable Sub InitControls()
        InitControlsBeginEndInit(Me, False)
        Dim dttTipi As New DataTable
        Dim dttCodici As New DataTable
        Try
            Try
                tlbNuovo.GlyphPath = oApp.ChildImageDir + "\new.gif"
                tlbSalva.GlyphPath = oApp.ChildImageDir + "\save.gif"
                tlbCancella.GlyphPath = oApp.ChildImageDir + "\delete.gif"
                tlbRipristina.GlyphPath = oApp.ChildImageDir + "\restore.gif"
                tlbZoom.GlyphPath = oApp.ChildImageDir + "\zoom.gif"

                tlbStrumenti.GlyphPath = oApp.ChildImageDir + "\options.gif"
                tlbStampa.GlyphPath = oApp.ChildImageDir + "\print.gif"
                tlbStampaVideo.GlyphPath = oApp.ChildImageDir + "\prnscreen.gif"

                tlbGuida.GlyphPath = oApp.ChildImageDir + "\help.gif"
                tlbEsci.GlyphPath = oApp.ChildImageDir + "\exit.gif"
            Catch ex As Exception
            End Try

            Me.tlbMain.NTSSetToolTip()

            oCleArmd.dttBc_tagl.Columns.Add("cod", GetType(String))
            oCleArmd.dttBc_tagl.Columns.Add("val", GetType(String))
            oCleArmd.dttBc_tagl.AcceptChanges()
            dttTagl = New DataTable
            dttTagl.Columns.Add("cod", GetType(String))
            dttTagl.Columns.Add("val", GetType(String))
            dttTagl.AcceptChanges()
            dttUm = oCleArmd.BarcCaricaUnitaMisura
            dttUm.AcceptChanges()

            dttTipi.Columns.Add("cod", GetType(String))
            dttTipi.Columns.Add("val", GetType(String))
            dttTipi.Rows.Add(New Object() {"E", "Ean 13"})
            dttTipi.Rows.Add(New Object() {"C", "Code 39"})
            dttTipi.Rows.Add(New Object() {"2", "2 su 5 interleaved"})
            dttTipi.Rows.Add(New Object() {"8", "Ean 8"})
            dttTipi.Rows.Add(New Object() {"I", "ISBN"})
            dttTipi.Rows.Add(New Object() {"F", "Farmaceutico"})
            dttTipi.Rows.Add(New Object() {"A", "Altro industr."})
            dttTipi.Rows.Add(New Object() {"U", "GTIN\EAN14"})
            dttTipi.AcceptChanges()

            If UCase(oCleArmd.strPrgParent) = "BNTCARTV" Then
                oCleArmd.GetTabTagl(dttCodici)
                For ii As Integer = 1 To 24
                    Dim strColName As String = "tb_dest" & Strings.Right("00" & NTSCStr(ii), 2)
                    If Trim(NTSCStr(dttCodici.Rows(0).Item(strColName))) <> "" Then
                        dttTagl.Rows.Add(New Object() {NTSCStr(dttCodici.Rows(0).Item(strColName)), NTSCStr(dttCodici.Rows(0).Item(strColName))})
                    End If
                Next
                dttTagl.AcceptChanges()
            End If

            Me.grvBarc.NTSSetParam(oMenu, oApp.Tr(Me, 128828969839942259, "Codici a barre"))
            Me.codditt.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828969856036215, "Cod. ditta"), 12, False)
            Me.bc_code.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828969870567651, "Barcode"), 255, False)
            Me.bc_unmis.NTSSetParamCMB(oMenu, oApp.Tr(Me, 128828969887286615, "Conf."), dttUm, "tb_codumis", "tb_codumis")
            Me.bc_quant.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828969902911815, "Quantità"), "#,##0.000", 15)
            Me.bc_datins.NTSSetParamDATA(oMenu, oApp.Tr(Me, 128828969921818307, "Data ins."), False)
            Me.bc_orins.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828969934787223, "Ora Inserimento"), "0", 9, 0, 999999999)
            Me.bc_datagg.NTSSetParamDATA(oMenu, oApp.Tr(Me, 128828969950256171, "Data Aggiornamento"), False)
            Me.bc_oragg.NTSSetParamNUM(oMenu, oApp.Tr(Me, 128828969973850223, "Ora Aggiornamento"), "0", 9, 0, 999999999)
            Me.bc_codart.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828969988225407, "Codice Articolo"), CodartMaxLen, False)
            Me.bc_tipo.NTSSetParamCMB(oMenu, oApp.Tr(Me, 128828970004319363, "Tipo"), dttTipi, "val", "cod")
            Me.bc_tagl.NTSSetParamCMB(oMenu, oApp.Tr(Me, 128828970020257067, "Taglia"), dttTagl, "val", "cod")
            Me.bc_fase.NTSSetParamNUMTabe(oMenu, oApp.Tr(Me, 128828970069945203, "Fase"), 2)
            Me.xx_fase.NTSSetParamSTR(oMenu, oApp.Tr(Me, 128828970087445427, "Descr. fase"), 0, True)

            bc_code.NTSSetRichiesto()
            NTSScriptExec("InitControls", Me, Nothing)
        Catch Ex As Exception
            SytaVan.GestError(Ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
        InitControlsBeginEndInit(Me, True)
    End Sub

    Public Overridable Sub Apri()
        Dim dttTabe As New DataTable
        Try
            If Not oCleArmd.BarcApri(DittaCorrente, oCleArmd.strBarcCodart, dsBarc) Then Me.Close() : Exit Sub
            'ASSOCIAZIONI TRA BINDING SOURCE E DATASET CON I RELATIVI GRID
            dcBarc.DataSource = Nothing
            dcBarc.DataSource = dsBarc.Tables("BARCODE")
            Me.grBarc.DataSource = dcBarc

            'Carica nell'entity le opzioni di registro per la generazione dei barcode
            oCleArmd.bIndicod = CBool(oMenu.GetSettingBus("BSMGARTI", "OPZIONI", ".", "Indicod", "0", " ", "0"))
            oCleArmd.strPrefixEAN13 = Trim(oMenu.GetSettingBus("BSMGARTI", "OPZIONI", ".", "PrefixEAN13", "", " ", ""))
            oCleArmd.strPrefixEAN13GiftCard = Trim(oMenu.GetSettingBus("BSMGARTI", "OPZIONI", ".", "PrefixEAN13GiftCard", "", " ", ""))
            oCleArmd.bBarcodeDerogaQtaBOLL = NTSCInt(oMenu.GetSettingBus("Bsveboll", "Opzioni", ".", "BarcodeDerogaQta", "0", " ", "0")) <> 0
            oCleArmd.bBarcodeDerogaQtaGSOR = NTSCInt(oMenu.GetSettingBus("Bsorgsor", "Opzioni", ".", "BarcodeDerogaQta", "0", " ", "0")) <> 0
            oCleArmd.bAbilBarcodeVariabili = NTSCInt(oMenu.GetSettingBus("BSREGDOC", "Opzioni", ".", "AbilBarcodeVariabili", "0", " ", "0")) <> 0

            oCleArmd.bCodartDaBarcode = Val(oMenu.GetSettingBus("bsmgarti", "Opzioni", ".", "CodartDaBarcode", "0", " ", "0")) <> 0

            oMenu.ValCodiceDb(oCleArmd.strBarcCodart, DittaCorrente, "ARTICO", "S", "", dttTabe, "", "", "")
            If dttTabe.Rows.Count = 0 Then
                If oCleArmd.bIndicod Then
                    Select Case Strings.Len(oCleArmd.strPrefixEAN13)
                        Case 0
                            oApp.MsgBoxErr(oApp.Tr(Me, 128570376414368522, "L'impostazione di registro 'PrefixEAN13' non è corretta," & vbNewLine & "pertanto l'eventuale creazione di Barcode EAN13" _
                                                  & "sarà fatta seguendo i normali standard."))
                            oCleArmd.bIndicod = False
                        Case 12
                            oApp.MsgBoxErr(oApp.Tr(Me, 128570376560307890, "L'impostazione di registro 'PrefixEAN13' è di 12 caratteri," & vbNewLine & "pertanto l'eventuale creazione di Barcode EAN13" _
                                                  & "sarà fatta seguendo i normali standard."))
                            oCleArmd.bIndicod = False
                        Case Is > 12
                            oApp.MsgBoxErr(oApp.Tr(Me, 128570376692184578, "L'impostazione di registro 'PrefixEAN13' supera i 12 caratteri," & vbNewLine & "pertanto l'eventuale creazione di Barcode EAN13" _
                                                  & "sarà fatta seguendo i normali standard."))
                            oCleArmd.bIndicod = False
                    End Select
                End If
            Else
                If NTSCStr(dttTabe.Rows(0).Item("ar_flgift")) = "S" Then
                    tlbGeneraEAN8.Visible = False
                    tlbGeneraEAN13.Visible = False
                    tlbGeneraEAN13p.Visible = False
                    tlbGeneraEAN13t.Visible = False
                    tlbGeneraEAN13v.Visible = False
                    tlbControllaEAN8.Visible = False
                    tlbGeneraEAN8t.Visible = False
                    GctlSetVisEnab(tlbGiftCard, True)
                    If oCleArmd.strPrefixEAN13GiftCard.Trim() = "" Then
                        oApp.MsgBoxErr(oApp.Tr(Me, 129992582819563095, "L'opzione di registro 'BSMGARTI\OPZIONI\PrefixEAN13GiftCard' non è stata configurata." + vbNewLine + "Impossibile abilitare la generazione di barcode per gift card"))
                        tlbGiftCard.Enabled = False
                    ElseIf oCleArmd.strPrefixEAN13GiftCard = oCleArmd.strPrefixEAN13 Then
                        oApp.MsgBoxErr(oApp.Tr(Me, 129992583611760445, "L'opzione di registro 'BSMGARTI\OPZIONI\PrefixEAN13GiftCard' non può essere uguale all'opzione 'BSMGARTI\OPZIONI\PrefixEAN13'." + vbNewLine + "Impossibile abilitare la generazione di barcode per gift card"))
                        tlbGiftCard.Enabled = False
                    End If
                End If
            End If


            'TAGLIE
            If UCase(oCleArmd.strPrgParent) = "BNTCARTV" Then
                oCleArmd.strBarcPrimaTaglia = ""
                oCleArmd.GetTabTagl(dttTabe)
                If dttTabe.Rows.Count > 0 Then
                    For ii As Integer = 1 To 24
                        Dim strColName As String = "tb_dest" & Strings.Right("00" & NTSCStr(ii), 2)
                        If Trim(NTSCStr(dttTabe.Rows(0).Item(strColName))) <> "" Then
                            If oCleArmd.strBarcPrimaTaglia = "" Then oCleArmd.strBarcPrimaTaglia = NTSCStr(dttTabe.Rows(0).Item(strColName))
                            oCleArmd.dttBc_tagl.Rows.Add(New Object() {NTSCStr(dttTabe.Rows(0).Item(strColName)), NTSCStr(dttTabe.Rows(0).Item(strColName))})
                        End If
                    Next
                End If
                If oCleArmd.strBarcPrimaTaglia = "" Then
                    Me.bc_tagl.Enabled = False
                    Me.bc_tagl.Visible = False
                    tlbGeneraEAN8t.Visible = False
                    tlbGeneraEAN13t.Visible = False
                End If
            Else
                Me.bc_tagl.Enabled = False
                Me.bc_tagl.Visible = False
                tlbGeneraEAN8t.Visible = False
                tlbGeneraEAN13t.Visible = False
            End If

            If Not oCleArmd.bAbilBarcodeVariabili Then
                tlbGeneraEAN13p.Visible = False
                tlbGeneraEAN13v.Visible = False
            End If

            ' FASI
            tlbZoom.Enabled = False
            tlbZoom.Visible = False
            If oCleArmd.bBarcGesfasi Then
                If oCleArmd.strPrgParent = "BNMGARTI" Then
                    GctlSetVisEnab(tlbZoom, False)
                    GctlSetVisEnab(tlbZoom, True)
                End If
                GctlSetVisEnab(bc_fase, False)
            Else
                bc_fase.Enabled = False
            End If

            GctlSetRoules()
            Me.Cursor = Cursors.Default
        Catch Ex As Exception
            SytaVan.GestError(Ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Function Salva() As Boolean
        Try
            Me.ValidaLastControl()
            Dim dlgRes As DialogResult = Me.grvBarc.NTSSalvaRigaCorrente(Me.dcBarc, oCleArmd.BarcRecordIsChanged, False)
            Select Case dlgRes
                Case DialogResult.Cancel
                    Return False
                Case DialogResult.Yes
                    If Not GctlControllaOutNotEqual() Then Return False
                    If Not oCleArmd.BarcSalva(False) Then Return False
                Case DialogResult.No
                    oCleArmd.BarcRipristina(dcBarc.Position, dcBarc.Filter)
                Case DialogResult.Abort
            End Select
            Return True
        Catch Ex As Exception
            SytaVan.GestError(Ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Function

    Public Overridable Sub FRMMGBARC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            InitControls()
            Apri()
            If FRIENDLY Then
                bc_tagl.Visible = False
                bc_fase.Visible = False
                xx_fase.Visible = False
            End If 'VEBIN0286
        Catch Ex As Exception
            Me.Cursor = Cursors.Default
            SytaVan.GestError(Ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub FRMMGBARC_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            dcBarc.Dispose()
            dsBarc.Dispose()
        Catch
        End Try
    End Sub

    Public Overridable Sub FRMMGBARC_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not Salva() Then
            e.Cancel = True
        End If
    End Sub

    Public Overridable Sub tlbNuovo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbNuovo.ItemClick
        Try
            Me.grvBarc.NTSNuovo("")
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbSalva_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbSalva.ItemClick
        Try
            Salva()
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbCancella_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbCancella.ItemClick
        Try
            If Not Me.grvBarc.NTSDeleteRigaCorrente(Me.dcBarc, True, Nothing) Then Exit Sub
            oCleArmd.BarcSalva(True)
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbRipristina_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRipristina.ItemClick
        Try
            If Not Me.grvBarc.NTSRipristinaRigaCorrenteBefore(Me.dcBarc, True) Then Exit Sub
            oCleArmd.BarcRipristina(dcBarc.Position, dcBarc.Filter)
            Me.grvBarc.NTSRipristinaRigaCorrenteAfter()
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbZoom_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbZoom.ItemClick
        Try
            Dim ccActive As Control = Me.NTSFindControlForZoom
            If ccActive Is Nothing Then Exit Sub
            Dim oParams As New CLE__PATB
            If ccActive.GetType().ToString().IndexOf("NTSGrid") > -1 Then
                'bisogna valorizzare il formcode
                Me.SetFastZoom(NTSCStr(CType(CType(ccActive, NTSGrid).DefaultView, NTSGridView).EditingValue), oParams)
                If Me.grBarc.Focused And grvBarc.FocusedColumn.Name.ToLower = "bc_fase" Then
                    If Me.grvBarc.NTSGetCurrentDataRow Is Nothing Then Exit Sub
                    If Trim(NTSCStr(Me.grvBarc.NTSGetCurrentDataRow.Item("bc_codart"))) = "" Then
                        oApp.MsgBoxInfo(oApp.Tr(Me, 128576495701956559, "Indicare l'articolo prima di inserire la fase."))
                        Exit Sub
                    End If
                    Me.SetFastZoom(NTSCStr(CType(CType(ccActive, NTSGrid).DefaultView, NTSGridView).EditingValue), oParams)
                    oParams.strTipo = NTSCStr(Me.grvBarc.NTSGetCurrentDataRow.Item("bc_codart"))
                    NTSZOOM.strIn = NTSCStr(grvBarc.EditingValue)
                    NTSZOOM.ZoomStrIn("ZOOMARTFASI", DittaCorrente, oParams)
                    If NTSZOOM.strIn <> NTSCStr(grvBarc.EditingValue) Then
                        Me.grvBarc.SetFocusedRowCellValue(Me.bc_fase, NTSZOOM.strIn)
                    End If
                    Exit Sub
                End If
                Me.NTSCallStandardZoom()
            Else
                Me.NTSCallStandardZoom()
            End If
        Catch Ex As Exception
            SytaVan.GestError(Ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbGeneraEAN8_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGeneraEAN8.ItemClick
        Try
            Dim strCodice As String
            Dim strTipo As String
            If Not Me.grvBarc.NTSGetCurrentDataRow Is Nothing Then
                strCodice = NTSCStr(Me.grvBarc.NTSGetCurrentDataRow.Item("bc_code"))
                strTipo = NTSCStr(Me.grvBarc.NTSGetCurrentDataRow.Item("bc_tipo"))
            Else
                strCodice = ""
                strTipo = "E"
            End If
            If oCleArmd.GeneraEAN(strCodice, strTipo, EAN8) Then
                dsBarc.Tables("BARCODE").Rows.Add(dsBarc.Tables("BARCODE").NewRow)
                With dsBarc.Tables("BARCODE").Rows(dsBarc.Tables("BARCODE").Rows.Count - 1)
                    .Item("bc_code") = strCodice
                    .Item("bc_tipo") = strTipo
                End With
            End If
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbGeneraEAN13_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGeneraEAN13.ItemClick
        Try
            Dim strCodice As String
            Dim strTipo As String
            If Not Me.grvBarc.NTSGetCurrentDataRow Is Nothing Then
                strCodice = NTSCStr(Me.grvBarc.NTSGetCurrentDataRow.Item("bc_code"))
                strTipo = NTSCStr(Me.grvBarc.NTSGetCurrentDataRow.Item("bc_tipo"))
            Else
                strCodice = ""
                strTipo = "E"
            End If
            If oCleArmd.GeneraEAN(strCodice, strTipo, EAN13) Then
                dsBarc.Tables("BARCODE").Rows.Add(dsBarc.Tables("BARCODE").NewRow)
                With dsBarc.Tables("BARCODE").Rows(dsBarc.Tables("BARCODE").Rows.Count - 1)
                    .Item("bc_code") = strCodice
                    .Item("bc_tipo") = strTipo
                End With
            End If
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbControllaEAN8_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbControllaEAN8.ItemClick
        Try
            If Me.grvBarc.NTSGetCurrentDataRow Is Nothing Then Exit Sub
            Dim strCodice As String
            Dim strTipo As String
            strCodice = NTSCStr(Me.grvBarc.NTSGetCurrentDataRow.Item("bc_code"))
            strTipo = NTSCStr(Me.grvBarc.NTSGetCurrentDataRow.Item("bc_tipo"))
            If oCleArmd.ControllaEAN(strCodice, strTipo, EAN8) Then
                dsBarc.Tables("BARCODE").Rows(dcBarc.Position).Item("bc_code") = strCodice
                dsBarc.Tables("BARCODE").Rows(dcBarc.Position).Item("bc_tipo") = strTipo
            End If
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbControllaEAN13_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbControllaEAN13.ItemClick
        Try
            If Me.grvBarc.NTSGetCurrentDataRow Is Nothing Then Exit Sub
            Dim strCodice As String
            Dim strTipo As String
            strCodice = NTSCStr(Me.grvBarc.NTSGetCurrentDataRow.Item("bc_code"))
            strTipo = NTSCStr(Me.grvBarc.NTSGetCurrentDataRow.Item("bc_tipo"))
            If oCleArmd.ControllaEAN(strCodice, strTipo, EAN13) Then
                dsBarc.Tables("BARCODE").Rows(dcBarc.Position).Item("bc_code") = strCodice
                dsBarc.Tables("BARCODE").Rows(dcBarc.Position).Item("bc_tipo") = strTipo
            End If
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbGeneraEAN8t_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGeneraEAN8t.ItemClick
        Try
            If Not oCleArmd.RecordGeneraEANPerTaglia(EAN8) Then Exit Sub
            Apri()
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbGeneraEAN13t_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGeneraEAN13t.ItemClick
        Try
            If Not oCleArmd.RecordGeneraEANPerTaglia(EAN13) Then Exit Sub
            Apri()
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbGeneraEAN13p_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGeneraEAN13p.ItemClick
        Try
            Me.GeneraEAN13_p_v(1)
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbGeneraEAN13v_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGeneraEAN13v.ItemClick
        Try
            Me.GeneraEAN13_p_v(2)
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbGiftCard_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGiftCard.ItemClick
        Try
            Dim intNumBarcode As Integer = NTSCInt(oApp.InputBoxNew("Indicare il numero di barcode da generare", "1"))
            If intNumBarcode = 0 Then
                Exit Sub
            End If
            If oCleArmd.GeneraEANGiftCard(intNumBarcode, EAN13) Then
                Me.Apri()
            End If
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbStampa_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbStampa.ItemClick
        Try
            Me.Stampa(1)
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbStampaVideo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbStampaVideo.ItemClick
        Try
            Me.Stampa(0)
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub tlbImpostaStampante_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbImpostaStampante.ItemClick
        oMenu.ReportImposta(Me)
    End Sub

    Public Overridable Sub tlbGuida_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGuida.ItemClick
        System.Windows.Forms.SendKeys.Send("{F1}")
    End Sub

    Public Overridable Sub tlbEsci_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbEsci.ItemClick
        If Not Salva() Then
        Else
            Me.Close()
        End If
    End Sub

    Public Overridable Sub grvBarc_NTSBeforeRowUpdate(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowAllowEventArgs) Handles grvBarc.NTSBeforeRowUpdate
        Try
            If Not Salva() Then e.Allow = False
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub grvBarc_NTSFocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grvBarc.NTSFocusedRowChanged
        Dim drvTest As DataRow = Nothing
        Try
            If oCleArmd Is Nothing Then Exit Sub
            AbilitaCellaMatricola()
            drvTest = Me.grvBarc.NTSGetCurrentDataRow
            If drvTest Is Nothing Then
                bc_code.Enabled = True
            Else
                If NTSCStr(drvTest.Item("bc_code")) <> " " Then
                    bc_code.Enabled = False
                End If
            End If
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub grvBarc_NTSFocusedColumnChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles grvBarc.NTSFocusedColumnChanged
        Try
            Me.AbilitaCellaMatricola()
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub grBarc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles grBarc.Enter
        Try
            Me.AbilitaCellaMatricola()
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Function AbilitaCellaMatricola() As Boolean
        Try
            Try
                If oCleArmd Is Nothing Then Return True
                If bInAbilitaCellaEnter Then Return True
                If oCleArmd.bCodartDaBarcode Then
                    If Not Me.grvBarc.FocusedColumn Is Nothing AndAlso Me.grvBarc.FocusedColumn.Name = "bc_code" AndAlso Me.bc_code.Enabled AndAlso Me.grvBarc.Enabled Then
                        If NTSCStr(Me.grvBarc.GetRowCellValue(Me.grvBarc.FocusedRowHandle, "bc_code")) = "" Then

                            bInAbilitaCellaEnter = True
                            grvBarc.ShowEditorByMouse()
                            If Not Me.grvBarc.ActiveEditor Is Nothing Then
                                NTSSendKeys.Send(0, "{Down}")
                            End If
                        End If
                    End If
                End If
                Return True
            Catch Ex As Exception
                SytaVan.GestError(Ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
            End Try
        Finally
            bInAbilitaCellaEnter = False
        End Try
    End Function

#Region "Funzioni"

    Public Overridable Sub Stampa(ByVal nDestin As Integer)
        Dim ss As Object
        Dim strSf As String = ""
        Try
            strSf = "{BARCODE.codditt} = " & CStrSQL(DittaCorrente) & " And {BARCODE.bc_codart} = " & CStrSQL(oCleArmd.strBarcCodart)
            ss = oMenu.ReportPEInit(oApp.Ditta, Me, "BSMGARTI", "Reports1", " ", 0, nDestin, "BSMGBARC.RPT", False, "Barcode articolo : " & oCleArmd.strBarcCodart, False)
            If ss Is Nothing Then Exit Sub
            For i As Integer = 1 To UBound(ss, 2)
                oMenu.PESetSelectionFormula(NTSCInt(ss(0, i)), CrpeResolveFormula(Me, CStr(ss(2, i)), strSf))
                oMenu.ReportPEVai(NTSCInt(ss(0, i)))
            Next
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub GeneraEAN13_p_v(ByVal nTipo As Integer)
        Dim strCodice As String = ""
        Dim strTipo As String = ""
        Try
            If Not Me.grvBarc.NTSGetCurrentDataRow Is Nothing Then
                If Me.grvBarc.NTSGetCurrentDataRow.RowState = DataRowState.Unchanged Then
                    Exit Sub
                End If
                strCodice = NTSCStr(Me.grvBarc.NTSGetCurrentDataRow.Item("bc_code"))
                strTipo = NTSCStr(Me.grvBarc.NTSGetCurrentDataRow.Item("bc_tipo"))
            End If

            If Me.oCleArmd.GeneraEAN13Variabili(strCodice, strTipo, nTipo) Then
                If Not Me.grvBarc.NTSGetCurrentDataRow Is Nothing Then
                    If dsBarc.Tables("BARCODE").Rows(dsBarc.Tables("BARCODE").Rows.Count - 1).RowState = DataRowState.Unchanged Then
                        dsBarc.Tables("BARCODE").Rows.Add(dsBarc.Tables("BARCODE").NewRow)
                    End If
                Else
                    dsBarc.Tables("BARCODE").Rows.Add(dsBarc.Tables("BARCODE").NewRow)
                End If
                With dsBarc.Tables("BARCODE").Rows(dsBarc.Tables("BARCODE").Rows.Count - 1)
                    .Item("bc_code") = strCodice
                    .Item("bc_tipo") = strTipo
                End With
                Me.Salva()
            End If
        Catch ex As Exception
            SytaVan.GestError(ex, Me, "", Me.oApp.InfoError, Me.oApp.ErrorLogFile, True)
        End Try
    End Sub

#End Region

End Class
