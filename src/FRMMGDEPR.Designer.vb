Partial Class FRMMGDEPR
    Inherits FRM__CHIL

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents NtsBarManager1 As NTSBarManager
    Public WithEvents tlbMain As NTSBar
    Public WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Public WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Public WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Public WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Public WithEvents tlbImpostaStampante As NTSBarButtonItem
    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Public WithEvents pnTop As NTSPanel
    Public WithEvents lbFase As NTSLabel
    Public WithEvents lbMagaz As NTSLabel
    Public WithEvents lbCodart As NTSLabel
    Public WithEvents lbXx_fase As NTSLabel
    Public WithEvents lbXx_magaz As NTSLabel
    Public WithEvents lbXx_codart As NTSLabel
    Public WithEvents lbAr_fase As NTSLabel
    Public WithEvents lbAr_magaz As NTSLabel
    Public WithEvents lbAr_codart As NTSLabel
    Public WithEvents grDepr As NTSGrid
    Public WithEvents grvDepr As NTSGridView
    Public WithEvents lp_commeca As NTSGridColumn
    Public WithEvents xx_commeca As NTSGridColumn
    Public WithEvents lp_lotto As NTSGridColumn
    Public WithEvents xx_lotto As NTSGridColumn
    Public WithEvents lp_ubicaz As NTSGridColumn
    Public WithEvents lp_esist As NTSGridColumn
    Public WithEvents lp_qtalif As NTSGridColumn
    Public WithEvents lp_vqtalif As NTSGridColumn
    Public WithEvents lp_giaini As NTSGridColumn
    Public WithEvents lp_vgiaini As NTSGridColumn
    Public WithEvents lp_prenot As NTSGridColumn
    Public WithEvents lp_vprenot As NTSGridColumn
    Public WithEvents lp_ordin As NTSGridColumn
    Public WithEvents lp_vordin As NTSGridColumn
    Public WithEvents lp_impeg As NTSGridColumn
    Public WithEvents lp_vimpeg As NTSGridColumn
  Public WithEvents tlbCommessa As NTSBarButtonItem
  Public WithEvents tlbUbicazioni As NTSBarButtonItem
  Public WithEvents tlbLotti As NTSBarButtonItem
  Public WithEvents tlbEsci As NTSBarButtonItem
  Public WithEvents tlbDettTCO As NTSBarButtonItem

  '---------------------------------------------------------------------------------------
  '  InitializeComponent
  '---------------------------------------------------------------------------------------
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMMGDEPR))
    Me.NtsBarManager1 = New SytaVan.NTSBarManager
    Me.tlbMain = New SytaVan.NTSBar
    Me.tlbCommessa = New SytaVan.NTSBarButtonItem
    Me.tlbUbicazioni = New SytaVan.NTSBarButtonItem
    Me.tlbLotti = New SytaVan.NTSBarButtonItem
    Me.tlbDettTCO = New SytaVan.NTSBarButtonItem
    Me.tlbEsci = New SytaVan.NTSBarButtonItem
    Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
    Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
    Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
    Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
    Me.pnTop = New SytaVan.NTSPanel
    Me.lbXx_fase = New SytaVan.NTSLabel
    Me.lbXx_magaz = New SytaVan.NTSLabel
    Me.lbXx_codart = New SytaVan.NTSLabel
    Me.lbAr_fase = New SytaVan.NTSLabel
    Me.lbAr_magaz = New SytaVan.NTSLabel
    Me.lbAr_codart = New SytaVan.NTSLabel
    Me.lbFase = New SytaVan.NTSLabel
    Me.lbMagaz = New SytaVan.NTSLabel
    Me.lbCodart = New SytaVan.NTSLabel
    Me.grDepr = New SytaVan.NTSGrid
    Me.grvDepr = New SytaVan.NTSGridView
    Me.lp_commeca = New SytaVan.NTSGridColumn
    Me.xx_commeca = New SytaVan.NTSGridColumn
    Me.lp_lotto = New SytaVan.NTSGridColumn
    Me.xx_lotto = New SytaVan.NTSGridColumn
    Me.lp_ubicaz = New SytaVan.NTSGridColumn
    Me.lp_esist = New SytaVan.NTSGridColumn
    Me.lp_qtalif = New SytaVan.NTSGridColumn
    Me.lp_vqtalif = New SytaVan.NTSGridColumn
    Me.lp_giaini = New SytaVan.NTSGridColumn
    Me.lp_vgiaini = New SytaVan.NTSGridColumn
    Me.lp_prenot = New SytaVan.NTSGridColumn
    Me.lp_vprenot = New SytaVan.NTSGridColumn
    Me.lp_ordin = New SytaVan.NTSGridColumn
    Me.lp_vordin = New SytaVan.NTSGridColumn
    Me.lp_impeg = New SytaVan.NTSGridColumn
    Me.lp_vimpeg = New SytaVan.NTSGridColumn
    CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.NtsBarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.pnTop, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnTop.SuspendLayout()
    CType(Me.grDepr, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.grvDepr, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'frmPopup
    '
    Me.frmPopup.Appearance.BackColor = System.Drawing.SystemColors.Info
    Me.frmPopup.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.frmPopup.Appearance.Options.UseBackColor = True
    Me.frmPopup.Appearance.Options.UseImage = True
    '
    'frmAuto
    '
    Me.frmAuto.Appearance.BackColor = System.Drawing.Color.Black
    Me.frmAuto.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
    Me.frmAuto.Appearance.Options.UseBackColor = True
    Me.frmAuto.Appearance.Options.UseImage = True
    '
    'NtsBarManager1
    '
    Me.NtsBarManager1.AllowCustomization = False
    Me.NtsBarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.tlbMain})
    Me.NtsBarManager1.DockControls.Add(Me.barDockControlTop)
    Me.NtsBarManager1.DockControls.Add(Me.barDockControlBottom)
    Me.NtsBarManager1.DockControls.Add(Me.barDockControlLeft)
    Me.NtsBarManager1.DockControls.Add(Me.barDockControlRight)
    Me.NtsBarManager1.Form = Me
    Me.NtsBarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tlbCommessa, Me.tlbUbicazioni, Me.tlbLotti, Me.tlbEsci, Me.tlbDettTCO})
    Me.NtsBarManager1.MaxItemId = 29
    '
    'tlbMain
    '
    Me.tlbMain.BarName = "tlbMain"
    Me.tlbMain.DockCol = 0
    Me.tlbMain.DockRow = 0
    Me.tlbMain.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
    Me.tlbMain.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tlbCommessa), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbUbicazioni), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbLotti), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbDettTCO, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbEsci, True)})
    Me.tlbMain.OptionsBar.AllowQuickCustomization = False
    Me.tlbMain.OptionsBar.DisableClose = True
    Me.tlbMain.OptionsBar.DrawDragBorder = False
    Me.tlbMain.OptionsBar.UseWholeRow = True
    Me.tlbMain.Text = "tlbMain"
    '
    'tlbCommessa
    '
    Me.tlbCommessa.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.tlbCommessa.Caption = "Commessa"
    Me.tlbCommessa.GlyphPath = ""
    Me.tlbCommessa.Id = 24
    Me.tlbCommessa.Name = "tlbCommessa"
    Me.tlbCommessa.Visible = True
    '
    'tlbUbicazioni
    '
    Me.tlbUbicazioni.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.tlbUbicazioni.Caption = "Ubicazioni"
    Me.tlbUbicazioni.GlyphPath = ""
    Me.tlbUbicazioni.Id = 25
    Me.tlbUbicazioni.Name = "tlbUbicazioni"
    Me.tlbUbicazioni.Visible = True
    '
    'tlbLotti
    '
    Me.tlbLotti.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
    Me.tlbLotti.Caption = "Lotti"
    Me.tlbLotti.GlyphPath = ""
    Me.tlbLotti.Id = 26
    Me.tlbLotti.Name = "tlbLotti"
    Me.tlbLotti.Visible = True
    '
    'tlbDettTCO
    '
    Me.tlbDettTCO.Caption = "Dettaglio Taglie e Colori"
    Me.tlbDettTCO.Glyph = CType(resources.GetObject("tlbDettTCO.Glyph"), System.Drawing.Image)
    Me.tlbDettTCO.GlyphPath = ""
    Me.tlbDettTCO.Id = 28
    Me.tlbDettTCO.Name = "tlbDettTCO"
    Me.tlbDettTCO.Visible = True
    '
    'tlbEsci
    '
    Me.tlbEsci.Caption = "Esci"
    Me.tlbEsci.Glyph = CType(resources.GetObject("tlbEsci.Glyph"), System.Drawing.Image)
    Me.tlbEsci.GlyphPath = ""
    Me.tlbEsci.Id = 27
    Me.tlbEsci.Name = "tlbEsci"
    Me.tlbEsci.Visible = True
    '
    'pnTop
    '
    Me.pnTop.AllowDrop = True
    Me.pnTop.Appearance.BackColor = System.Drawing.Color.Transparent
    Me.pnTop.Appearance.Options.UseBackColor = True
    Me.pnTop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
    Me.pnTop.Controls.Add(Me.lbXx_fase)
    Me.pnTop.Controls.Add(Me.lbXx_magaz)
    Me.pnTop.Controls.Add(Me.lbXx_codart)
    Me.pnTop.Controls.Add(Me.lbAr_fase)
    Me.pnTop.Controls.Add(Me.lbAr_magaz)
    Me.pnTop.Controls.Add(Me.lbAr_codart)
    Me.pnTop.Controls.Add(Me.lbFase)
    Me.pnTop.Controls.Add(Me.lbMagaz)
    Me.pnTop.Controls.Add(Me.lbCodart)
    Me.pnTop.Cursor = System.Windows.Forms.Cursors.Default
    Me.pnTop.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnTop.Location = New System.Drawing.Point(0, 30)
    Me.pnTop.Name = "pnTop"
    Me.pnTop.NTSActiveTrasparency = True
    Me.pnTop.Size = New System.Drawing.Size(604, 74)
    Me.pnTop.TabIndex = 15
    '
    'lbXx_fase
    '
    Me.lbXx_fase.BackColor = System.Drawing.Color.Transparent
    Me.lbXx_fase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lbXx_fase.Location = New System.Drawing.Point(143, 50)
    Me.lbXx_fase.Name = "lbXx_fase"
    Me.lbXx_fase.NTSDbField = ""
    Me.lbXx_fase.Size = New System.Drawing.Size(453, 20)
    Me.lbXx_fase.TabIndex = 10
    Me.lbXx_fase.Tooltip = ""
    Me.lbXx_fase.UseMnemonic = False
    '
    'lbXx_magaz
    '
    Me.lbXx_magaz.BackColor = System.Drawing.Color.Transparent
    Me.lbXx_magaz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lbXx_magaz.Location = New System.Drawing.Point(143, 27)
    Me.lbXx_magaz.Name = "lbXx_magaz"
    Me.lbXx_magaz.NTSDbField = ""
    Me.lbXx_magaz.Size = New System.Drawing.Size(453, 20)
    Me.lbXx_magaz.TabIndex = 9
    Me.lbXx_magaz.Tooltip = ""
    Me.lbXx_magaz.UseMnemonic = False
    '
    'lbXx_codart
    '
    Me.lbXx_codart.BackColor = System.Drawing.Color.Transparent
    Me.lbXx_codart.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lbXx_codart.Location = New System.Drawing.Point(266, 4)
    Me.lbXx_codart.Name = "lbXx_codart"
    Me.lbXx_codart.NTSDbField = ""
    Me.lbXx_codart.Size = New System.Drawing.Size(330, 20)
    Me.lbXx_codart.TabIndex = 8
    Me.lbXx_codart.Tooltip = ""
    Me.lbXx_codart.UseMnemonic = False
    '
    'lbAr_fase
    '
    Me.lbAr_fase.BackColor = System.Drawing.Color.Transparent
    Me.lbAr_fase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lbAr_fase.Location = New System.Drawing.Point(82, 49)
    Me.lbAr_fase.Name = "lbAr_fase"
    Me.lbAr_fase.NTSDbField = ""
    Me.lbAr_fase.Size = New System.Drawing.Size(55, 20)
    Me.lbAr_fase.TabIndex = 7
    Me.lbAr_fase.TextAlign = System.Drawing.ContentAlignment.TopRight
    Me.lbAr_fase.Tooltip = ""
    Me.lbAr_fase.UseMnemonic = False
    '
    'lbAr_magaz
    '
    Me.lbAr_magaz.BackColor = System.Drawing.Color.Transparent
    Me.lbAr_magaz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lbAr_magaz.Location = New System.Drawing.Point(82, 27)
    Me.lbAr_magaz.Name = "lbAr_magaz"
    Me.lbAr_magaz.NTSDbField = ""
    Me.lbAr_magaz.Size = New System.Drawing.Size(55, 20)
    Me.lbAr_magaz.TabIndex = 6
    Me.lbAr_magaz.TextAlign = System.Drawing.ContentAlignment.TopRight
    Me.lbAr_magaz.Tooltip = ""
    Me.lbAr_magaz.UseMnemonic = False
    '
    'lbAr_codart
    '
    Me.lbAr_codart.BackColor = System.Drawing.Color.Transparent
    Me.lbAr_codart.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lbAr_codart.Location = New System.Drawing.Point(82, 5)
    Me.lbAr_codart.Name = "lbAr_codart"
    Me.lbAr_codart.NTSDbField = ""
    Me.lbAr_codart.Size = New System.Drawing.Size(178, 20)
    Me.lbAr_codart.TabIndex = 5
    Me.lbAr_codart.Tooltip = ""
    Me.lbAr_codart.UseMnemonic = False
    '
    'lbFase
    '
    Me.lbFase.AutoSize = True
    Me.lbFase.BackColor = System.Drawing.Color.Transparent
    Me.lbFase.Location = New System.Drawing.Point(12, 52)
    Me.lbFase.Name = "lbFase"
    Me.lbFase.NTSDbField = ""
    Me.lbFase.Size = New System.Drawing.Size(30, 13)
    Me.lbFase.TabIndex = 4
    Me.lbFase.Text = "Fase"
    Me.lbFase.Tooltip = ""
    Me.lbFase.UseMnemonic = False
    '
    'lbMagaz
    '
    Me.lbMagaz.AutoSize = True
    Me.lbMagaz.BackColor = System.Drawing.Color.Transparent
    Me.lbMagaz.Location = New System.Drawing.Point(12, 30)
    Me.lbMagaz.Name = "lbMagaz"
    Me.lbMagaz.NTSDbField = ""
    Me.lbMagaz.Size = New System.Drawing.Size(57, 13)
    Me.lbMagaz.TabIndex = 3
    Me.lbMagaz.Text = "Magazzino"
    Me.lbMagaz.Tooltip = ""
    Me.lbMagaz.UseMnemonic = False
    '
    'lbCodart
    '
    Me.lbCodart.AutoSize = True
    Me.lbCodart.BackColor = System.Drawing.Color.Transparent
    Me.lbCodart.Location = New System.Drawing.Point(12, 8)
    Me.lbCodart.Name = "lbCodart"
    Me.lbCodart.NTSDbField = ""
    Me.lbCodart.Size = New System.Drawing.Size(43, 13)
    Me.lbCodart.TabIndex = 2
    Me.lbCodart.Text = "Articolo"
    Me.lbCodart.Tooltip = ""
    Me.lbCodart.UseMnemonic = False
    '
    'grDepr
    '
    Me.grDepr.Dock = System.Windows.Forms.DockStyle.Fill
    '
    'grDepr.EmbeddedNavigator
    '
    Me.grDepr.EmbeddedNavigator.Name = ""
    Me.grDepr.Location = New System.Drawing.Point(0, 104)
    Me.grDepr.MainView = Me.grvDepr
    Me.grDepr.Name = "grDepr"
    Me.grDepr.Size = New System.Drawing.Size(604, 222)
    Me.grDepr.TabIndex = 16
    Me.grDepr.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDepr})
    '
    'grvDepr
    '
    Me.grvDepr.ActiveFilterEnabled = False
    Me.grvDepr.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.lp_commeca, Me.xx_commeca, Me.lp_lotto, Me.xx_lotto, Me.lp_ubicaz, Me.lp_esist, Me.lp_qtalif, Me.lp_vqtalif, Me.lp_giaini, Me.lp_vgiaini, Me.lp_prenot, Me.lp_vprenot, Me.lp_ordin, Me.lp_vordin, Me.lp_impeg, Me.lp_vimpeg})
    Me.grvDepr.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
    Me.grvDepr.Enabled = True
    Me.grvDepr.GridControl = Me.grDepr
    Me.grvDepr.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
    Me.grvDepr.MinRowHeight = 14
    Me.grvDepr.Name = "grvDepr"
    Me.grvDepr.NTSAllowDelete = True
    Me.grvDepr.NTSAllowInsert = True
    Me.grvDepr.NTSAllowUpdate = True
    Me.grvDepr.NTSMenuContext = Nothing
    Me.grvDepr.OptionsCustomization.AllowRowSizing = True
    Me.grvDepr.OptionsFilter.AllowFilterEditor = False
    Me.grvDepr.OptionsNavigation.EnterMoveNextColumn = True
    Me.grvDepr.OptionsNavigation.UseTabKey = False
    Me.grvDepr.OptionsSelection.EnableAppearanceFocusedRow = False
    Me.grvDepr.OptionsView.ColumnAutoWidth = False
    Me.grvDepr.OptionsView.EnableAppearanceEvenRow = True
    Me.grvDepr.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
    Me.grvDepr.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
    Me.grvDepr.OptionsView.ShowGroupPanel = False
    Me.grvDepr.RowHeight = 16
    '
    'lp_commeca
    '
    Me.lp_commeca.AppearanceCell.Options.UseBackColor = True
    Me.lp_commeca.AppearanceCell.Options.UseTextOptions = True
    Me.lp_commeca.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.lp_commeca.Caption = "Commessa"
    Me.lp_commeca.Enabled = True
    Me.lp_commeca.FieldName = "lp_commeca"
    Me.lp_commeca.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
    Me.lp_commeca.Name = "lp_commeca"
    Me.lp_commeca.NTSRepositoryComboBox = Nothing
    Me.lp_commeca.NTSRepositoryItemCheck = Nothing
    Me.lp_commeca.NTSRepositoryItemMemo = Nothing
    Me.lp_commeca.NTSRepositoryItemText = Nothing
    Me.lp_commeca.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
    Me.lp_commeca.OptionsFilter.AllowFilter = False
    Me.lp_commeca.Visible = True
    Me.lp_commeca.VisibleIndex = 0
    '
    'xx_commeca
    '
    Me.xx_commeca.AppearanceCell.Options.UseBackColor = True
    Me.xx_commeca.AppearanceCell.Options.UseTextOptions = True
    Me.xx_commeca.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.xx_commeca.Caption = "Descr. commessa"
    Me.xx_commeca.Enabled = True
    Me.xx_commeca.FieldName = "xx_commeca"
    Me.xx_commeca.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
    Me.xx_commeca.Name = "xx_commeca"
    Me.xx_commeca.NTSRepositoryComboBox = Nothing
    Me.xx_commeca.NTSRepositoryItemCheck = Nothing
    Me.xx_commeca.NTSRepositoryItemMemo = Nothing
    Me.xx_commeca.NTSRepositoryItemText = Nothing
    Me.xx_commeca.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
    Me.xx_commeca.OptionsFilter.AllowFilter = False
    Me.xx_commeca.Visible = True
    Me.xx_commeca.VisibleIndex = 1
    '
    'lp_lotto
    '
    Me.lp_lotto.AppearanceCell.Options.UseBackColor = True
    Me.lp_lotto.AppearanceCell.Options.UseTextOptions = True
    Me.lp_lotto.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.lp_lotto.Caption = "Lotto"
    Me.lp_lotto.Enabled = True
    Me.lp_lotto.FieldName = "lp_lotto"
    Me.lp_lotto.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
    Me.lp_lotto.Name = "lp_lotto"
    Me.lp_lotto.NTSRepositoryComboBox = Nothing
    Me.lp_lotto.NTSRepositoryItemCheck = Nothing
    Me.lp_lotto.NTSRepositoryItemMemo = Nothing
    Me.lp_lotto.NTSRepositoryItemText = Nothing
    Me.lp_lotto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
    Me.lp_lotto.OptionsFilter.AllowFilter = False
    Me.lp_lotto.Visible = True
    Me.lp_lotto.VisibleIndex = 2
    '
    'xx_lotto
    '
    Me.xx_lotto.AppearanceCell.Options.UseBackColor = True
    Me.xx_lotto.AppearanceCell.Options.UseTextOptions = True
    Me.xx_lotto.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.xx_lotto.Caption = "Descr. lotto"
    Me.xx_lotto.Enabled = True
    Me.xx_lotto.FieldName = "xx_lotto"
    Me.xx_lotto.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
    Me.xx_lotto.Name = "xx_lotto"
    Me.xx_lotto.NTSRepositoryComboBox = Nothing
    Me.xx_lotto.NTSRepositoryItemCheck = Nothing
    Me.xx_lotto.NTSRepositoryItemMemo = Nothing
    Me.xx_lotto.NTSRepositoryItemText = Nothing
    Me.xx_lotto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
    Me.xx_lotto.OptionsFilter.AllowFilter = False
    Me.xx_lotto.Visible = True
    Me.xx_lotto.VisibleIndex = 3
    '
    'lp_ubicaz
    '
    Me.lp_ubicaz.AppearanceCell.Options.UseBackColor = True
    Me.lp_ubicaz.AppearanceCell.Options.UseTextOptions = True
    Me.lp_ubicaz.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.lp_ubicaz.Caption = "Ubicazione"
    Me.lp_ubicaz.Enabled = True
    Me.lp_ubicaz.FieldName = "lp_ubicaz"
    Me.lp_ubicaz.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
    Me.lp_ubicaz.Name = "lp_ubicaz"
    Me.lp_ubicaz.NTSRepositoryComboBox = Nothing
    Me.lp_ubicaz.NTSRepositoryItemCheck = Nothing
    Me.lp_ubicaz.NTSRepositoryItemMemo = Nothing
    Me.lp_ubicaz.NTSRepositoryItemText = Nothing
    Me.lp_ubicaz.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
    Me.lp_ubicaz.OptionsFilter.AllowFilter = False
    Me.lp_ubicaz.Visible = True
    Me.lp_ubicaz.VisibleIndex = 4
    '
    'lp_esist
    '
    Me.lp_esist.AppearanceCell.Options.UseBackColor = True
    Me.lp_esist.AppearanceCell.Options.UseTextOptions = True
    Me.lp_esist.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.lp_esist.Caption = "Esistenza"
    Me.lp_esist.Enabled = True
    Me.lp_esist.FieldName = "lp_esist"
    Me.lp_esist.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
    Me.lp_esist.Name = "lp_esist"
    Me.lp_esist.NTSRepositoryComboBox = Nothing
    Me.lp_esist.NTSRepositoryItemCheck = Nothing
    Me.lp_esist.NTSRepositoryItemMemo = Nothing
    Me.lp_esist.NTSRepositoryItemText = Nothing
    Me.lp_esist.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
    Me.lp_esist.OptionsFilter.AllowFilter = False
    Me.lp_esist.Visible = True
    Me.lp_esist.VisibleIndex = 5
    '
    'lp_qtalif
    '
    Me.lp_qtalif.AppearanceCell.Options.UseBackColor = True
    Me.lp_qtalif.AppearanceCell.Options.UseTextOptions = True
    Me.lp_qtalif.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.lp_qtalif.Caption = "Qtà totale carichi"
    Me.lp_qtalif.Enabled = True
    Me.lp_qtalif.FieldName = "lp_qtalif"
    Me.lp_qtalif.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
    Me.lp_qtalif.Name = "lp_qtalif"
    Me.lp_qtalif.NTSRepositoryComboBox = Nothing
    Me.lp_qtalif.NTSRepositoryItemCheck = Nothing
    Me.lp_qtalif.NTSRepositoryItemMemo = Nothing
    Me.lp_qtalif.NTSRepositoryItemText = Nothing
    Me.lp_qtalif.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
    Me.lp_qtalif.OptionsFilter.AllowFilter = False
    Me.lp_qtalif.Visible = True
    Me.lp_qtalif.VisibleIndex = 6
    '
    'lp_vqtalif
    '
    Me.lp_vqtalif.AppearanceCell.Options.UseBackColor = True
    Me.lp_vqtalif.AppearanceCell.Options.UseTextOptions = True
    Me.lp_vqtalif.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.lp_vqtalif.Caption = "Valore carichi"
    Me.lp_vqtalif.Enabled = True
    Me.lp_vqtalif.FieldName = "lp_vqtalif"
    Me.lp_vqtalif.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
    Me.lp_vqtalif.Name = "lp_vqtalif"
    Me.lp_vqtalif.NTSRepositoryComboBox = Nothing
    Me.lp_vqtalif.NTSRepositoryItemCheck = Nothing
    Me.lp_vqtalif.NTSRepositoryItemMemo = Nothing
    Me.lp_vqtalif.NTSRepositoryItemText = Nothing
    Me.lp_vqtalif.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
    Me.lp_vqtalif.OptionsFilter.AllowFilter = False
    Me.lp_vqtalif.Visible = True
    Me.lp_vqtalif.VisibleIndex = 7
    '
    'lp_giaini
    '
    Me.lp_giaini.AppearanceCell.Options.UseBackColor = True
    Me.lp_giaini.AppearanceCell.Options.UseTextOptions = True
    Me.lp_giaini.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.lp_giaini.Caption = "Giacenza iniziale"
    Me.lp_giaini.Enabled = True
    Me.lp_giaini.FieldName = "lp_giaini"
    Me.lp_giaini.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
    Me.lp_giaini.Name = "lp_giaini"
    Me.lp_giaini.NTSRepositoryComboBox = Nothing
    Me.lp_giaini.NTSRepositoryItemCheck = Nothing
    Me.lp_giaini.NTSRepositoryItemMemo = Nothing
    Me.lp_giaini.NTSRepositoryItemText = Nothing
    Me.lp_giaini.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
    Me.lp_giaini.OptionsFilter.AllowFilter = False
    Me.lp_giaini.Visible = True
    Me.lp_giaini.VisibleIndex = 8
    '
    'lp_vgiaini
    '
    Me.lp_vgiaini.AppearanceCell.Options.UseBackColor = True
    Me.lp_vgiaini.AppearanceCell.Options.UseTextOptions = True
    Me.lp_vgiaini.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.lp_vgiaini.Caption = "Valore giac. iniziale"
    Me.lp_vgiaini.Enabled = True
    Me.lp_vgiaini.FieldName = "lp_vgiaini"
    Me.lp_vgiaini.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
    Me.lp_vgiaini.Name = "lp_vgiaini"
    Me.lp_vgiaini.NTSRepositoryComboBox = Nothing
    Me.lp_vgiaini.NTSRepositoryItemCheck = Nothing
    Me.lp_vgiaini.NTSRepositoryItemMemo = Nothing
    Me.lp_vgiaini.NTSRepositoryItemText = Nothing
    Me.lp_vgiaini.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
    Me.lp_vgiaini.OptionsFilter.AllowFilter = False
    Me.lp_vgiaini.Visible = True
    Me.lp_vgiaini.VisibleIndex = 9
    '
    'lp_prenot
    '
    Me.lp_prenot.AppearanceCell.Options.UseBackColor = True
    Me.lp_prenot.AppearanceCell.Options.UseTextOptions = True
    Me.lp_prenot.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.lp_prenot.Caption = "Prenotato"
    Me.lp_prenot.Enabled = True
    Me.lp_prenot.FieldName = "lp_prenot"
    Me.lp_prenot.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
    Me.lp_prenot.Name = "lp_prenot"
    Me.lp_prenot.NTSRepositoryComboBox = Nothing
    Me.lp_prenot.NTSRepositoryItemCheck = Nothing
    Me.lp_prenot.NTSRepositoryItemMemo = Nothing
    Me.lp_prenot.NTSRepositoryItemText = Nothing
    Me.lp_prenot.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
    Me.lp_prenot.OptionsFilter.AllowFilter = False
    Me.lp_prenot.Visible = True
    Me.lp_prenot.VisibleIndex = 10
    '
    'lp_vprenot
    '
    Me.lp_vprenot.AppearanceCell.Options.UseBackColor = True
    Me.lp_vprenot.AppearanceCell.Options.UseTextOptions = True
    Me.lp_vprenot.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.lp_vprenot.Caption = "Valore prenotato"
    Me.lp_vprenot.Enabled = True
    Me.lp_vprenot.FieldName = "lp_vprenot"
    Me.lp_vprenot.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
    Me.lp_vprenot.Name = "lp_vprenot"
    Me.lp_vprenot.NTSRepositoryComboBox = Nothing
    Me.lp_vprenot.NTSRepositoryItemCheck = Nothing
    Me.lp_vprenot.NTSRepositoryItemMemo = Nothing
    Me.lp_vprenot.NTSRepositoryItemText = Nothing
    Me.lp_vprenot.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
    Me.lp_vprenot.OptionsFilter.AllowFilter = False
    Me.lp_vprenot.Visible = True
    Me.lp_vprenot.VisibleIndex = 11
    '
    'lp_ordin
    '
    Me.lp_ordin.AppearanceCell.Options.UseBackColor = True
    Me.lp_ordin.AppearanceCell.Options.UseTextOptions = True
    Me.lp_ordin.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.lp_ordin.Caption = "Ordinato"
    Me.lp_ordin.Enabled = True
    Me.lp_ordin.FieldName = "lp_ordin"
    Me.lp_ordin.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
    Me.lp_ordin.Name = "lp_ordin"
    Me.lp_ordin.NTSRepositoryComboBox = Nothing
    Me.lp_ordin.NTSRepositoryItemCheck = Nothing
    Me.lp_ordin.NTSRepositoryItemMemo = Nothing
    Me.lp_ordin.NTSRepositoryItemText = Nothing
    Me.lp_ordin.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
    Me.lp_ordin.OptionsFilter.AllowFilter = False
    Me.lp_ordin.Visible = True
    Me.lp_ordin.VisibleIndex = 12
    '
    'lp_vordin
    '
    Me.lp_vordin.AppearanceCell.Options.UseBackColor = True
    Me.lp_vordin.AppearanceCell.Options.UseTextOptions = True
    Me.lp_vordin.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.lp_vordin.Caption = "Valore ordinato"
    Me.lp_vordin.Enabled = True
    Me.lp_vordin.FieldName = "lp_vordin"
    Me.lp_vordin.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
    Me.lp_vordin.Name = "lp_vordin"
    Me.lp_vordin.NTSRepositoryComboBox = Nothing
    Me.lp_vordin.NTSRepositoryItemCheck = Nothing
    Me.lp_vordin.NTSRepositoryItemMemo = Nothing
    Me.lp_vordin.NTSRepositoryItemText = Nothing
    Me.lp_vordin.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
    Me.lp_vordin.OptionsFilter.AllowFilter = False
    Me.lp_vordin.Visible = True
    Me.lp_vordin.VisibleIndex = 13
    '
    'lp_impeg
    '
    Me.lp_impeg.AppearanceCell.Options.UseBackColor = True
    Me.lp_impeg.AppearanceCell.Options.UseTextOptions = True
    Me.lp_impeg.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.lp_impeg.Caption = "Impegnato"
    Me.lp_impeg.Enabled = True
    Me.lp_impeg.FieldName = "lp_impeg"
    Me.lp_impeg.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
    Me.lp_impeg.Name = "lp_impeg"
    Me.lp_impeg.NTSRepositoryComboBox = Nothing
    Me.lp_impeg.NTSRepositoryItemCheck = Nothing
    Me.lp_impeg.NTSRepositoryItemMemo = Nothing
    Me.lp_impeg.NTSRepositoryItemText = Nothing
    Me.lp_impeg.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
    Me.lp_impeg.OptionsFilter.AllowFilter = False
    Me.lp_impeg.Visible = True
    Me.lp_impeg.VisibleIndex = 14
    '
    'lp_vimpeg
    '
    Me.lp_vimpeg.AppearanceCell.Options.UseBackColor = True
    Me.lp_vimpeg.AppearanceCell.Options.UseTextOptions = True
    Me.lp_vimpeg.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
    Me.lp_vimpeg.Caption = "Valore impegnato"
    Me.lp_vimpeg.Enabled = True
    Me.lp_vimpeg.FieldName = "lp_vimpeg"
    Me.lp_vimpeg.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
    Me.lp_vimpeg.Name = "lp_vimpeg"
    Me.lp_vimpeg.NTSRepositoryComboBox = Nothing
    Me.lp_vimpeg.NTSRepositoryItemCheck = Nothing
    Me.lp_vimpeg.NTSRepositoryItemMemo = Nothing
    Me.lp_vimpeg.NTSRepositoryItemText = Nothing
    Me.lp_vimpeg.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
    Me.lp_vimpeg.OptionsFilter.AllowFilter = False
    Me.lp_vimpeg.Visible = True
    Me.lp_vimpeg.VisibleIndex = 15
    '
    'FRMMGDEPR
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.ClientSize = New System.Drawing.Size(604, 326)
    Me.Controls.Add(Me.grDepr)
    Me.Controls.Add(Me.pnTop)
    Me.Controls.Add(Me.barDockControlLeft)
    Me.Controls.Add(Me.barDockControlRight)
    Me.Controls.Add(Me.barDockControlBottom)
    Me.Controls.Add(Me.barDockControlTop)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.MinimizeBox = False
    Me.Name = "FRMMGDEPR"
    Me.Text = "DETTAGLIO PROGRESSIVI"
    CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.NtsBarManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.pnTop, System.ComponentModel.ISupportInitialize).EndInit()
    Me.pnTop.ResumeLayout(False)
    Me.pnTop.PerformLayout()
    CType(Me.grDepr, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.grvDepr, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
End Class
