Partial Class FRMMGBARC
    Inherits SytaVan.FRM__CHIL

    Private components As System.ComponentModel.IContainer

    Public WithEvents grBarc As NTSGrid
    Public WithEvents grvBarc As NTSGridView
    Public WithEvents NtsBarManager1 As NTSBarManager
    Public WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Public WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Public WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Public WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Public WithEvents tlbMain As NTSBar
    Public WithEvents tlbNuovo As NTSBarButtonItem
    Public WithEvents tlbSalva As NTSBarButtonItem
    Public WithEvents tlbCancella As NTSBarButtonItem
    Public WithEvents tlbRipristina As NTSBarButtonItem
    Public WithEvents tlbZoom As NTSBarButtonItem
    Public WithEvents tlbGuida As NTSBarButtonItem
    Public WithEvents tlbEsci As NTSBarButtonItem
    Public WithEvents codditt As SytaVan.NTSGridColumn
    Public WithEvents bc_code As SytaVan.NTSGridColumn
    Public WithEvents bc_unmis As SytaVan.NTSGridColumn
    Public WithEvents bc_quant As SytaVan.NTSGridColumn
    Public WithEvents bc_orins As SytaVan.NTSGridColumn
    Public WithEvents bc_datagg As SytaVan.NTSGridColumn
    Public WithEvents bc_oragg As SytaVan.NTSGridColumn
    Public WithEvents bc_codart As SytaVan.NTSGridColumn
    Public WithEvents bc_datins As SytaVan.NTSGridColumn
    Public WithEvents bc_tipo As SytaVan.NTSGridColumn
    Public WithEvents bc_tagl As SytaVan.NTSGridColumn
    Public WithEvents bc_fase As NTSGridColumn
    Public WithEvents xx_fase As NTSGridColumn
    Public WithEvents tlbStrumenti As NTSBarSubItem
    Public WithEvents tlbGeneraEAN8 As NTSBarButtonItem
    Public WithEvents tlbControllaEAN8 As NTSBarButtonItem
    Public WithEvents tlbControllaEAN13 As NTSBarButtonItem
    Public WithEvents tlbGeneraEAN8t As NTSBarButtonItem
    Public WithEvents tlbGeneraEAN13t As NTSBarButtonItem
    Public WithEvents tlbGeneraEAN13p As NTSBarButtonItem
    Public WithEvents tlbGeneraEAN13v As NTSBarButtonItem
    Public WithEvents tlbImpostaStampante As NTSBarButtonItem
    Public WithEvents tlbStampa As NTSBarButtonItem
    Public WithEvents tlbStampaVideo As NTSBarButtonItem
    Public WithEvents tlbGiftCard As NTSBarButtonItem
    Public WithEvents tlbGeneraEAN13 As NTSBarButtonItem

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public Overridable Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMMGBARC))
        Me.grBarc = New SytaVan.NTSGrid
        Me.grvBarc = New SytaVan.NTSGridView
        Me.codditt = New SytaVan.NTSGridColumn
        Me.bc_code = New SytaVan.NTSGridColumn
        Me.bc_unmis = New SytaVan.NTSGridColumn
        Me.bc_quant = New SytaVan.NTSGridColumn
        Me.bc_datins = New SytaVan.NTSGridColumn
        Me.bc_orins = New SytaVan.NTSGridColumn
        Me.bc_datagg = New SytaVan.NTSGridColumn
        Me.bc_oragg = New SytaVan.NTSGridColumn
        Me.bc_codart = New SytaVan.NTSGridColumn
        Me.bc_tipo = New SytaVan.NTSGridColumn
        Me.bc_tagl = New SytaVan.NTSGridColumn
        Me.bc_fase = New SytaVan.NTSGridColumn
        Me.xx_fase = New SytaVan.NTSGridColumn
        Me.NtsBarManager1 = New SytaVan.NTSBarManager
        Me.tlbMain = New SytaVan.NTSBar
        Me.tlbNuovo = New SytaVan.NTSBarButtonItem
        Me.tlbSalva = New SytaVan.NTSBarButtonItem
        Me.tlbRipristina = New SytaVan.NTSBarButtonItem
        Me.tlbCancella = New SytaVan.NTSBarButtonItem
        Me.tlbZoom = New SytaVan.NTSBarButtonItem
        Me.tlbStrumenti = New SytaVan.NTSBarSubItem
        Me.tlbGeneraEAN8 = New SytaVan.NTSBarButtonItem
        Me.tlbGeneraEAN13 = New SytaVan.NTSBarButtonItem
        Me.tlbControllaEAN8 = New SytaVan.NTSBarButtonItem
        Me.tlbControllaEAN13 = New SytaVan.NTSBarButtonItem
        Me.tlbGeneraEAN8t = New SytaVan.NTSBarButtonItem
        Me.tlbGeneraEAN13t = New SytaVan.NTSBarButtonItem
        Me.tlbGeneraEAN13p = New SytaVan.NTSBarButtonItem
        Me.tlbGeneraEAN13v = New SytaVan.NTSBarButtonItem
        Me.tlbGiftCard = New SytaVan.NTSBarButtonItem
        Me.tlbImpostaStampante = New SytaVan.NTSBarButtonItem
        Me.tlbStampa = New SytaVan.NTSBarButtonItem
        Me.tlbStampaVideo = New SytaVan.NTSBarButtonItem
        Me.tlbGuida = New SytaVan.NTSBarButtonItem
        Me.tlbEsci = New SytaVan.NTSBarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        CType(Me.grBarc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvBarc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NtsBarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmPopup
        '
        Me.frmPopup.Appearance.BackColor = System.Drawing.Color.Red
        Me.frmPopup.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.frmPopup.Appearance.Image = CType(resources.GetObject("frmPopup.Appearance.Image"), System.Drawing.Image)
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
        'grBarc
        '
        Me.grBarc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grBarc.EmbeddedNavigator.Name = ""
        Me.grBarc.Location = New System.Drawing.Point(0, 30)
        Me.grBarc.MainView = Me.grvBarc
        Me.grBarc.Name = "grBarc"
        Me.grBarc.Size = New System.Drawing.Size(667, 336)
        Me.grBarc.TabIndex = 0
        Me.grBarc.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvBarc})
        '
        'grvBarc
        '
        Me.grvBarc.ActiveFilterEnabled = False
        Me.grvBarc.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.codditt, Me.bc_code, Me.bc_unmis, Me.bc_quant, Me.bc_datins, Me.bc_orins, Me.bc_datagg, Me.bc_oragg, Me.bc_codart, Me.bc_tipo, Me.bc_tagl, Me.bc_fase, Me.xx_fase})
        Me.grvBarc.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
        Me.grvBarc.Enabled = True
        Me.grvBarc.GridControl = Me.grBarc
        Me.grvBarc.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grvBarc.MinRowHeight = 14
        Me.grvBarc.Name = "grvBarc"
        Me.grvBarc.NTSAllowDelete = True
        Me.grvBarc.NTSAllowInsert = True
        Me.grvBarc.NTSAllowUpdate = True
        Me.grvBarc.NTSMenuContext = Nothing
        Me.grvBarc.OptionsCustomization.AllowRowSizing = True
        Me.grvBarc.OptionsFilter.AllowFilterEditor = False
        Me.grvBarc.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvBarc.OptionsNavigation.UseTabKey = False
        Me.grvBarc.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvBarc.OptionsView.ColumnAutoWidth = False
        Me.grvBarc.OptionsView.EnableAppearanceEvenRow = True
        Me.grvBarc.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvBarc.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvBarc.OptionsView.ShowGroupPanel = False
        Me.grvBarc.RowHeight = 16
        '
        'codditt
        '
        Me.codditt.AppearanceCell.Options.UseBackColor = True
        Me.codditt.AppearanceCell.Options.UseTextOptions = True
        Me.codditt.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.codditt.Caption = "Cod. ditta"
        Me.codditt.Enabled = False
        Me.codditt.FieldName = "codditt"
        Me.codditt.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.codditt.Name = "codditt"
        Me.codditt.NTSRepositoryComboBox = Nothing
        Me.codditt.NTSRepositoryItemCheck = Nothing
        Me.codditt.NTSRepositoryItemMemo = Nothing
        Me.codditt.NTSRepositoryItemText = Nothing
        Me.codditt.OptionsColumn.AllowEdit = False
        Me.codditt.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.codditt.OptionsColumn.ReadOnly = True
        Me.codditt.OptionsFilter.AllowFilter = False
        '
        'bc_code
        '
        Me.bc_code.AppearanceCell.Options.UseBackColor = True
        Me.bc_code.AppearanceCell.Options.UseTextOptions = True
        Me.bc_code.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bc_code.Caption = "Barcode"
        Me.bc_code.Enabled = True
        Me.bc_code.FieldName = "bc_code"
        Me.bc_code.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.bc_code.Name = "bc_code"
        Me.bc_code.NTSRepositoryComboBox = Nothing
        Me.bc_code.NTSRepositoryItemCheck = Nothing
        Me.bc_code.NTSRepositoryItemMemo = Nothing
        Me.bc_code.NTSRepositoryItemText = Nothing
        Me.bc_code.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.bc_code.OptionsFilter.AllowFilter = False
        Me.bc_code.Visible = True
        Me.bc_code.VisibleIndex = 0
        '
        'bc_unmis
        '
        Me.bc_unmis.AppearanceCell.Options.UseBackColor = True
        Me.bc_unmis.AppearanceCell.Options.UseTextOptions = True
        Me.bc_unmis.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bc_unmis.Caption = "Conf."
        Me.bc_unmis.Enabled = True
        Me.bc_unmis.FieldName = "bc_unmis"
        Me.bc_unmis.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.bc_unmis.Name = "bc_unmis"
        Me.bc_unmis.NTSRepositoryComboBox = Nothing
        Me.bc_unmis.NTSRepositoryItemCheck = Nothing
        Me.bc_unmis.NTSRepositoryItemMemo = Nothing
        Me.bc_unmis.NTSRepositoryItemText = Nothing
        Me.bc_unmis.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.bc_unmis.OptionsFilter.AllowFilter = False
        Me.bc_unmis.Visible = True
        Me.bc_unmis.VisibleIndex = 1
        '
        'bc_quant
        '
        Me.bc_quant.AppearanceCell.Options.UseBackColor = True
        Me.bc_quant.AppearanceCell.Options.UseTextOptions = True
        Me.bc_quant.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bc_quant.Caption = "Quantità"
        Me.bc_quant.Enabled = True
        Me.bc_quant.FieldName = "bc_quant"
        Me.bc_quant.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.bc_quant.Name = "bc_quant"
        Me.bc_quant.NTSRepositoryComboBox = Nothing
        Me.bc_quant.NTSRepositoryItemCheck = Nothing
        Me.bc_quant.NTSRepositoryItemMemo = Nothing
        Me.bc_quant.NTSRepositoryItemText = Nothing
        Me.bc_quant.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.bc_quant.OptionsFilter.AllowFilter = False
        Me.bc_quant.Visible = True
        Me.bc_quant.VisibleIndex = 2
        '
        'bc_datins
        '
        Me.bc_datins.AppearanceCell.Options.UseBackColor = True
        Me.bc_datins.AppearanceCell.Options.UseTextOptions = True
        Me.bc_datins.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bc_datins.Caption = "Data ins."
        Me.bc_datins.Enabled = True
        Me.bc_datins.FieldName = "bc_datins"
        Me.bc_datins.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.bc_datins.Name = "bc_datins"
        Me.bc_datins.NTSRepositoryComboBox = Nothing
        Me.bc_datins.NTSRepositoryItemCheck = Nothing
        Me.bc_datins.NTSRepositoryItemMemo = Nothing
        Me.bc_datins.NTSRepositoryItemText = Nothing
        Me.bc_datins.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.bc_datins.OptionsFilter.AllowFilter = False
        Me.bc_datins.Visible = True
        Me.bc_datins.VisibleIndex = 3
        '
        'bc_orins
        '
        Me.bc_orins.AppearanceCell.Options.UseBackColor = True
        Me.bc_orins.AppearanceCell.Options.UseTextOptions = True
        Me.bc_orins.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bc_orins.Caption = "Ora Inserimento"
        Me.bc_orins.Enabled = True
        Me.bc_orins.FieldName = "bc_orins"
        Me.bc_orins.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.bc_orins.Name = "bc_orins"
        Me.bc_orins.NTSRepositoryComboBox = Nothing
        Me.bc_orins.NTSRepositoryItemCheck = Nothing
        Me.bc_orins.NTSRepositoryItemMemo = Nothing
        Me.bc_orins.NTSRepositoryItemText = Nothing
        Me.bc_orins.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.bc_orins.OptionsFilter.AllowFilter = False
        '
        'bc_datagg
        '
        Me.bc_datagg.AppearanceCell.Options.UseBackColor = True
        Me.bc_datagg.AppearanceCell.Options.UseTextOptions = True
        Me.bc_datagg.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bc_datagg.Caption = "Data Aggiornamento"
        Me.bc_datagg.Enabled = True
        Me.bc_datagg.FieldName = "bc_datagg"
        Me.bc_datagg.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.bc_datagg.Name = "bc_datagg"
        Me.bc_datagg.NTSRepositoryComboBox = Nothing
        Me.bc_datagg.NTSRepositoryItemCheck = Nothing
        Me.bc_datagg.NTSRepositoryItemMemo = Nothing
        Me.bc_datagg.NTSRepositoryItemText = Nothing
        Me.bc_datagg.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.bc_datagg.OptionsFilter.AllowFilter = False
        '
        'bc_oragg
        '
        Me.bc_oragg.AppearanceCell.Options.UseBackColor = True
        Me.bc_oragg.AppearanceCell.Options.UseTextOptions = True
        Me.bc_oragg.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bc_oragg.Caption = "Ora Aggiornamento"
        Me.bc_oragg.Enabled = True
        Me.bc_oragg.FieldName = "bc_oragg"
        Me.bc_oragg.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.bc_oragg.Name = "bc_oragg"
        Me.bc_oragg.NTSRepositoryComboBox = Nothing
        Me.bc_oragg.NTSRepositoryItemCheck = Nothing
        Me.bc_oragg.NTSRepositoryItemMemo = Nothing
        Me.bc_oragg.NTSRepositoryItemText = Nothing
        Me.bc_oragg.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.bc_oragg.OptionsFilter.AllowFilter = False
        '
        'bc_codart
        '
        Me.bc_codart.AppearanceCell.Options.UseBackColor = True
        Me.bc_codart.AppearanceCell.Options.UseTextOptions = True
        Me.bc_codart.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bc_codart.Caption = "Codice Articolo"
        Me.bc_codart.Enabled = True
        Me.bc_codart.FieldName = "bc_codart"
        Me.bc_codart.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.bc_codart.Name = "bc_codart"
        Me.bc_codart.NTSRepositoryComboBox = Nothing
        Me.bc_codart.NTSRepositoryItemCheck = Nothing
        Me.bc_codart.NTSRepositoryItemMemo = Nothing
        Me.bc_codart.NTSRepositoryItemText = Nothing
        Me.bc_codart.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.bc_codart.OptionsFilter.AllowFilter = False
        '
        'bc_tipo
        '
        Me.bc_tipo.AppearanceCell.Options.UseBackColor = True
        Me.bc_tipo.AppearanceCell.Options.UseTextOptions = True
        Me.bc_tipo.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bc_tipo.Caption = "Tipo"
        Me.bc_tipo.Enabled = True
        Me.bc_tipo.FieldName = "bc_tipo"
        Me.bc_tipo.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.bc_tipo.Name = "bc_tipo"
        Me.bc_tipo.NTSRepositoryComboBox = Nothing
        Me.bc_tipo.NTSRepositoryItemCheck = Nothing
        Me.bc_tipo.NTSRepositoryItemMemo = Nothing
        Me.bc_tipo.NTSRepositoryItemText = Nothing
        Me.bc_tipo.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.bc_tipo.OptionsFilter.AllowFilter = False
        Me.bc_tipo.Visible = True
        Me.bc_tipo.VisibleIndex = 4
        '
        'bc_tagl
        '
        Me.bc_tagl.AppearanceCell.Options.UseBackColor = True
        Me.bc_tagl.AppearanceCell.Options.UseTextOptions = True
        Me.bc_tagl.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bc_tagl.Caption = "Taglia"
        Me.bc_tagl.Enabled = True
        Me.bc_tagl.FieldName = "bc_tagl"
        Me.bc_tagl.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.bc_tagl.Name = "bc_tagl"
        Me.bc_tagl.NTSRepositoryComboBox = Nothing
        Me.bc_tagl.NTSRepositoryItemCheck = Nothing
        Me.bc_tagl.NTSRepositoryItemMemo = Nothing
        Me.bc_tagl.NTSRepositoryItemText = Nothing
        Me.bc_tagl.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.bc_tagl.OptionsFilter.AllowFilter = False
        Me.bc_tagl.Visible = True
        Me.bc_tagl.VisibleIndex = 5
        '
        'bc_fase
        '
        Me.bc_fase.AppearanceCell.Options.UseBackColor = True
        Me.bc_fase.AppearanceCell.Options.UseTextOptions = True
        Me.bc_fase.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.bc_fase.Caption = "Fase"
        Me.bc_fase.Enabled = True
        Me.bc_fase.FieldName = "bc_fase"
        Me.bc_fase.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.bc_fase.Name = "bc_fase"
        Me.bc_fase.NTSRepositoryComboBox = Nothing
        Me.bc_fase.NTSRepositoryItemCheck = Nothing
        Me.bc_fase.NTSRepositoryItemMemo = Nothing
        Me.bc_fase.NTSRepositoryItemText = Nothing
        Me.bc_fase.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.bc_fase.OptionsFilter.AllowFilter = False
        Me.bc_fase.Visible = True
        Me.bc_fase.VisibleIndex = 6
        '
        'xx_fase
        '
        Me.xx_fase.AppearanceCell.Options.UseBackColor = True
        Me.xx_fase.AppearanceCell.Options.UseTextOptions = True
        Me.xx_fase.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_fase.Caption = "Descr. fase"
        Me.xx_fase.Enabled = False
        Me.xx_fase.FieldName = "xx_fase"
        Me.xx_fase.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_fase.Name = "xx_fase"
        Me.xx_fase.NTSRepositoryComboBox = Nothing
        Me.xx_fase.NTSRepositoryItemCheck = Nothing
        Me.xx_fase.NTSRepositoryItemMemo = Nothing
        Me.xx_fase.NTSRepositoryItemText = Nothing
        Me.xx_fase.OptionsColumn.AllowEdit = False
        Me.xx_fase.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_fase.OptionsColumn.ReadOnly = True
        Me.xx_fase.OptionsFilter.AllowFilter = False
        Me.xx_fase.Visible = True
        Me.xx_fase.VisibleIndex = 7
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
        Me.NtsBarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tlbNuovo, Me.tlbSalva, Me.tlbCancella, Me.tlbRipristina, Me.tlbZoom, Me.tlbGuida, Me.tlbEsci, Me.tlbStrumenti, Me.tlbGeneraEAN8, Me.tlbGeneraEAN13, Me.tlbControllaEAN8, Me.tlbControllaEAN13, Me.tlbGeneraEAN8t, Me.tlbGeneraEAN13t, Me.tlbGeneraEAN13p, Me.tlbGeneraEAN13v, Me.tlbImpostaStampante, Me.tlbStampa, Me.tlbStampaVideo, Me.tlbGiftCard})
        Me.NtsBarManager1.MaxItemId = 29
        '
        'tlbMain
        '
        Me.tlbMain.BarName = "tlbMain"
        Me.tlbMain.DockCol = 0
        Me.tlbMain.DockRow = 0
        Me.tlbMain.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.tlbMain.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tlbNuovo), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbRipristina), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbCancella), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbZoom), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbStrumenti, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbStampa, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbStampaVideo), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbGuida, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbEsci)})
        Me.tlbMain.OptionsBar.AllowQuickCustomization = False
        Me.tlbMain.OptionsBar.DisableClose = True
        Me.tlbMain.OptionsBar.DrawDragBorder = False
        Me.tlbMain.OptionsBar.UseWholeRow = True
        Me.tlbMain.Text = "tlbMain"
        '
        'tlbNuovo
        '
        Me.tlbNuovo.Caption = "Nuovo"
        Me.tlbNuovo.Glyph = CType(resources.GetObject("tlbNuovo.Glyph"), System.Drawing.Image)
        Me.tlbNuovo.Id = 0
        Me.tlbNuovo.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F2)
        Me.tlbNuovo.Name = "tlbNuovo"
        Me.tlbNuovo.Visible = True
        '
        'tlbSalva
        '
        Me.tlbSalva.Caption = "Salva"
        Me.tlbSalva.Glyph = CType(resources.GetObject("tlbSalva.Glyph"), System.Drawing.Image)
        Me.tlbSalva.Id = 1
        Me.tlbSalva.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F9)
        Me.tlbSalva.Name = "tlbSalva"
        Me.tlbSalva.Visible = True
        '
        'tlbRipristina
        '
        Me.tlbRipristina.Caption = "Ripristina"
        Me.tlbRipristina.Glyph = CType(resources.GetObject("tlbRipristina.Glyph"), System.Drawing.Image)
        Me.tlbRipristina.Id = 3
        Me.tlbRipristina.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F8)
        Me.tlbRipristina.Name = "tlbRipristina"
        Me.tlbRipristina.Visible = True
        '
        'tlbCancella
        '
        Me.tlbCancella.Caption = "Cancella"
        Me.tlbCancella.Glyph = CType(resources.GetObject("tlbCancella.Glyph"), System.Drawing.Image)
        Me.tlbCancella.Id = 2
        Me.tlbCancella.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F4)
        Me.tlbCancella.Name = "tlbCancella"
        Me.tlbCancella.Visible = True
        '
        'tlbZoom
        '
        Me.tlbZoom.Caption = "Zoom"
        Me.tlbZoom.Glyph = CType(resources.GetObject("tlbZoom.Glyph"), System.Drawing.Image)
        Me.tlbZoom.Id = 4
        Me.tlbZoom.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F5)
        Me.tlbZoom.Name = "tlbZoom"
        Me.tlbZoom.Visible = True
        '
        'tlbStrumenti
        '
        Me.tlbStrumenti.Caption = "Strumenti"
        Me.tlbStrumenti.Glyph = CType(resources.GetObject("tlbStrumenti.Glyph"), System.Drawing.Image)
        Me.tlbStrumenti.Id = 16
        Me.tlbStrumenti.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tlbGeneraEAN8), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbGeneraEAN13), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbControllaEAN8), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbControllaEAN13), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbGeneraEAN8t, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbGeneraEAN13t), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbGeneraEAN13p, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbGeneraEAN13v), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.None, False, Me.tlbGiftCard, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbImpostaStampante, True)})
        Me.tlbStrumenti.Name = "tlbStrumenti"
        Me.tlbStrumenti.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        Me.tlbStrumenti.Visible = True
        '
        'tlbGeneraEAN8
        '
        Me.tlbGeneraEAN8.Caption = "Genera EAN8"
        Me.tlbGeneraEAN8.Id = 17
        Me.tlbGeneraEAN8.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6))
        Me.tlbGeneraEAN8.Name = "tlbGeneraEAN8"
        Me.tlbGeneraEAN8.Visible = True
        '
        'tlbGeneraEAN13
        '
        Me.tlbGeneraEAN13.Caption = "Genera EAN13"
        Me.tlbGeneraEAN13.Id = 18
        Me.tlbGeneraEAN13.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F7))
        Me.tlbGeneraEAN13.Name = "tlbGeneraEAN13"
        Me.tlbGeneraEAN13.Visible = True
        '
        'tlbControllaEAN8
        '
        Me.tlbControllaEAN8.Caption = "Controlla EAN8"
        Me.tlbControllaEAN8.Id = 19
        Me.tlbControllaEAN8.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8))
        Me.tlbControllaEAN8.Name = "tlbControllaEAN8"
        Me.tlbControllaEAN8.Visible = True
        '
        'tlbControllaEAN13
        '
        Me.tlbControllaEAN13.Caption = "Controlla EAN13"
        Me.tlbControllaEAN13.Id = 20
        Me.tlbControllaEAN13.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9))
        Me.tlbControllaEAN13.Name = "tlbControllaEAN13"
        Me.tlbControllaEAN13.Visible = True
        '
        'tlbGeneraEAN8t
        '
        Me.tlbGeneraEAN8t.Caption = "Genera EAN8 per taglia"
        Me.tlbGeneraEAN8t.Id = 21
        Me.tlbGeneraEAN8t.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F6))
        Me.tlbGeneraEAN8t.Name = "tlbGeneraEAN8t"
        Me.tlbGeneraEAN8t.Visible = True
        '
        'tlbGeneraEAN13t
        '
        Me.tlbGeneraEAN13t.Caption = "Genera EAN13 per taglia"
        Me.tlbGeneraEAN13t.Id = 22
        Me.tlbGeneraEAN13t.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F7))
        Me.tlbGeneraEAN13t.Name = "tlbGeneraEAN13t"
        Me.tlbGeneraEAN13t.Visible = True
        '
        'tlbGeneraEAN13p
        '
        Me.tlbGeneraEAN13p.Caption = "Genera EAN 13 a peso"
        Me.tlbGeneraEAN13p.Id = 23
        Me.tlbGeneraEAN13p.Name = "tlbGeneraEAN13p"
        Me.tlbGeneraEAN13p.Visible = True
        '
        'tlbGeneraEAN13v
        '
        Me.tlbGeneraEAN13v.Caption = "Genera EAN 13 a valore"
        Me.tlbGeneraEAN13v.Id = 24
        Me.tlbGeneraEAN13v.Name = "tlbGeneraEAN13v"
        Me.tlbGeneraEAN13v.Visible = True
        '
        'tlbGiftCard
        '
        Me.tlbGiftCard.Caption = "Genera EAN 13 per gift card"
        Me.tlbGiftCard.Id = 28
        Me.tlbGiftCard.Name = "tlbGiftCard"
        Me.tlbGiftCard.Visible = False
        '
        'tlbImpostaStampante
        '
        Me.tlbImpostaStampante.Caption = "Imposta stampante"
        Me.tlbImpostaStampante.Id = 25
        Me.tlbImpostaStampante.Name = "tlbImpostaStampante"
        Me.tlbImpostaStampante.Visible = True
        '
        'tlbStampa
        '
        Me.tlbStampa.Caption = "Stampa"
        Me.tlbStampa.Glyph = CType(resources.GetObject("tlbStampa.Glyph"), System.Drawing.Image)
        Me.tlbStampa.Id = 26
        Me.tlbStampa.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F6)
        Me.tlbStampa.Name = "tlbStampa"
        Me.tlbStampa.Visible = True
        '
        'tlbStampaVideo
        '
        Me.tlbStampaVideo.Caption = "Stampa video"
        Me.tlbStampaVideo.Glyph = CType(resources.GetObject("tlbStampaVideo.Glyph"), System.Drawing.Image)
        Me.tlbStampaVideo.Id = 27
        Me.tlbStampaVideo.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F12)
        Me.tlbStampaVideo.Name = "tlbStampaVideo"
        Me.tlbStampaVideo.Visible = True
        '
        'tlbGuida
        '
        Me.tlbGuida.Caption = "Guida"
        Me.tlbGuida.Glyph = CType(resources.GetObject("tlbGuida.Glyph"), System.Drawing.Image)
        Me.tlbGuida.Id = 9
        Me.tlbGuida.Name = "tlbGuida"
        Me.tlbGuida.Visible = True
        '
        'tlbEsci
        '
        Me.tlbEsci.Caption = "Esci"
        Me.tlbEsci.Glyph = CType(resources.GetObject("tlbEsci.Glyph"), System.Drawing.Image)
        Me.tlbEsci.Id = 10
        Me.tlbEsci.Name = "tlbEsci"
        Me.tlbEsci.Visible = True
        '
        'FRMMGBARC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(667, 366)
        Me.Controls.Add(Me.grBarc)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.HelpContext = ""
        Me.Name = "FRMMGBARC"
        Me.NTSLastControlFocussed = Me.grBarc
        Me.Text = "CODICI A BARRE"
        CType(Me.grBarc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvBarc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NtsBarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
End Class
