Partial Class FRMMGFASI
    Inherits FRM__CHIL

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Overridable Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMMGFASI))
        Me.grFasi = New SytaVan.NTSGrid
        Me.grvFasi = New SytaVan.NTSGridView
        Me.codditt = New SytaVan.NTSGridColumn
        Me.af_codart = New SytaVan.NTSGridColumn
        Me.af_fase = New SytaVan.NTSGridColumn
        Me.af_descr = New SytaVan.NTSGridColumn
        Me.af_codlavo = New SytaVan.NTSGridColumn
        Me.xx_codlavo = New SytaVan.NTSGridColumn
        Me.af_ultagg = New SytaVan.NTSGridColumn
        Me.af_opnome = New SytaVan.NTSGridColumn
        Me.af_livmindb = New SytaVan.NTSGridColumn
        Me.af_rrfence = New SytaVan.NTSGridColumn
        Me.af_fcorrlt = New SytaVan.NTSGridColumn
        Me.af_makebuy = New SytaVan.NTSGridColumn
        Me.af_codtcdc = New SytaVan.NTSGridColumn
        Me.xx_codtcdc = New SytaVan.NTSGridColumn
        Me.af_coddica = New SytaVan.NTSGridColumn
        Me.xx_coddica = New SytaVan.NTSGridColumn
        Me.af_coddicv = New SytaVan.NTSGridColumn
        Me.xx_coddicv = New SytaVan.NTSGridColumn
        Me.NtsBarManager1 = New SytaVan.NTSBarManager
        Me.tlbMain = New SytaVan.NTSBar
        Me.tlbNuovo = New SytaVan.NTSBarButtonItem
        Me.tlbSalva = New SytaVan.NTSBarButtonItem
        Me.tlbRipristina = New SytaVan.NTSBarButtonItem
        Me.tlbCancella = New SytaVan.NTSBarButtonItem
        Me.tlbZoom = New SytaVan.NTSBarButtonItem
        Me.tlbStrumenti = New SytaVan.NTSBarSubItem
        Me.tlbQualità = New SytaVan.NTSBarButtonItem
        Me.tlbProgressivi = New SytaVan.NTSBarButtonItem
        Me.tlbProgressiviTotali = New SytaVan.NTSBarButtonItem
        Me.tlbGuida = New SytaVan.NTSBarButtonItem
        Me.tlbEsci = New SytaVan.NTSBarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        CType(Me.grFasi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvFasi, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.frmPopup.ClientSize = New System.Drawing.Size(77, 21)
        '
        'grFasi
        '
        Me.grFasi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grFasi.EmbeddedNavigator.Name = ""
        Me.grFasi.Location = New System.Drawing.Point(0, 30)
        Me.grFasi.MainView = Me.grvFasi
        Me.grFasi.Name = "grFasi"
        Me.grFasi.Size = New System.Drawing.Size(667, 336)
        Me.grFasi.TabIndex = 0
        Me.grFasi.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvFasi})
        '
        'grvFasi
        '
        Me.grvFasi.ActiveFilterEnabled = False
        Me.grvFasi.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.codditt, Me.af_codart, Me.af_fase, Me.af_descr, Me.af_codlavo, Me.xx_codlavo, Me.af_ultagg, Me.af_opnome, Me.af_livmindb, Me.af_rrfence, Me.af_fcorrlt, Me.af_makebuy, Me.af_codtcdc, Me.xx_codtcdc, Me.af_coddica, Me.xx_coddica, Me.af_coddicv, Me.xx_coddicv})
        Me.grvFasi.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
        Me.grvFasi.Enabled = True
        Me.grvFasi.GridControl = Me.grFasi
        Me.grvFasi.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grvFasi.Name = "grvFasi"
        Me.grvFasi.NTSAllowDelete = True
        Me.grvFasi.NTSAllowInsert = True
        Me.grvFasi.NTSAllowUpdate = True
        Me.grvFasi.NTSMenuContext = Nothing
        Me.grvFasi.OptionsCustomization.AllowRowSizing = True
        Me.grvFasi.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvFasi.OptionsNavigation.UseTabKey = False
        Me.grvFasi.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvFasi.OptionsView.ColumnAutoWidth = False
        Me.grvFasi.OptionsView.EnableAppearanceEvenRow = True
        Me.grvFasi.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvFasi.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvFasi.OptionsView.ShowGroupPanel = False
        Me.grvFasi.RowHeight = 16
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
        'af_codart
        '
        Me.af_codart.AppearanceCell.Options.UseBackColor = True
        Me.af_codart.AppearanceCell.Options.UseTextOptions = True
        Me.af_codart.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.af_codart.Caption = "Codice articolo"
        Me.af_codart.Enabled = False
        Me.af_codart.FieldName = "af_codart"
        Me.af_codart.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.af_codart.Name = "af_codart"
        Me.af_codart.NTSRepositoryComboBox = Nothing
        Me.af_codart.NTSRepositoryItemCheck = Nothing
        Me.af_codart.NTSRepositoryItemMemo = Nothing
        Me.af_codart.NTSRepositoryItemText = Nothing
        Me.af_codart.OptionsColumn.AllowEdit = False
        Me.af_codart.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.af_codart.OptionsColumn.ReadOnly = True
        Me.af_codart.OptionsFilter.AllowFilter = False
        '
        'af_fase
        '
        Me.af_fase.AppearanceCell.Options.UseBackColor = True
        Me.af_fase.AppearanceCell.Options.UseTextOptions = True
        Me.af_fase.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.af_fase.Caption = "Fase"
        Me.af_fase.Enabled = True
        Me.af_fase.FieldName = "af_fase"
        Me.af_fase.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.af_fase.Name = "af_fase"
        Me.af_fase.NTSRepositoryComboBox = Nothing
        Me.af_fase.NTSRepositoryItemCheck = Nothing
        Me.af_fase.NTSRepositoryItemMemo = Nothing
        Me.af_fase.NTSRepositoryItemText = Nothing
        Me.af_fase.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.af_fase.OptionsFilter.AllowFilter = False
        Me.af_fase.Visible = True
        Me.af_fase.VisibleIndex = 0
        '
        'af_descr
        '
        Me.af_descr.AppearanceCell.Options.UseBackColor = True
        Me.af_descr.AppearanceCell.Options.UseTextOptions = True
        Me.af_descr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.af_descr.Caption = "Descrizione Fase"
        Me.af_descr.Enabled = True
        Me.af_descr.FieldName = "af_descr"
        Me.af_descr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.af_descr.Name = "af_descr"
        Me.af_descr.NTSRepositoryComboBox = Nothing
        Me.af_descr.NTSRepositoryItemCheck = Nothing
        Me.af_descr.NTSRepositoryItemMemo = Nothing
        Me.af_descr.NTSRepositoryItemText = Nothing
        Me.af_descr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.af_descr.OptionsFilter.AllowFilter = False
        Me.af_descr.Visible = True
        Me.af_descr.VisibleIndex = 1
        '
        'af_codlavo
        '
        Me.af_codlavo.AppearanceCell.Options.UseBackColor = True
        Me.af_codlavo.AppearanceCell.Options.UseTextOptions = True
        Me.af_codlavo.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.af_codlavo.Caption = "Cod. lavorazione"
        Me.af_codlavo.Enabled = True
        Me.af_codlavo.FieldName = "af_codlavo"
        Me.af_codlavo.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.af_codlavo.Name = "af_codlavo"
        Me.af_codlavo.NTSRepositoryComboBox = Nothing
        Me.af_codlavo.NTSRepositoryItemCheck = Nothing
        Me.af_codlavo.NTSRepositoryItemMemo = Nothing
        Me.af_codlavo.NTSRepositoryItemText = Nothing
        Me.af_codlavo.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.af_codlavo.OptionsFilter.AllowFilter = False
        Me.af_codlavo.Visible = True
        Me.af_codlavo.VisibleIndex = 2
        '
        'xx_codlavo
        '
        Me.xx_codlavo.AppearanceCell.Options.UseBackColor = True
        Me.xx_codlavo.AppearanceCell.Options.UseTextOptions = True
        Me.xx_codlavo.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_codlavo.Caption = "Descr. lavorazione"
        Me.xx_codlavo.Enabled = False
        Me.xx_codlavo.FieldName = "xx_codlavo"
        Me.xx_codlavo.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_codlavo.Name = "xx_codlavo"
        Me.xx_codlavo.NTSRepositoryComboBox = Nothing
        Me.xx_codlavo.NTSRepositoryItemCheck = Nothing
        Me.xx_codlavo.NTSRepositoryItemMemo = Nothing
        Me.xx_codlavo.NTSRepositoryItemText = Nothing
        Me.xx_codlavo.OptionsColumn.AllowEdit = False
        Me.xx_codlavo.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_codlavo.OptionsColumn.ReadOnly = True
        Me.xx_codlavo.OptionsFilter.AllowFilter = False
        Me.xx_codlavo.Visible = True
        Me.xx_codlavo.VisibleIndex = 3
        '
        'af_ultagg
        '
        Me.af_ultagg.AppearanceCell.Options.UseBackColor = True
        Me.af_ultagg.AppearanceCell.Options.UseTextOptions = True
        Me.af_ultagg.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.af_ultagg.Caption = "Ultimo agg."
        Me.af_ultagg.Enabled = False
        Me.af_ultagg.FieldName = "af_ultagg"
        Me.af_ultagg.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.af_ultagg.Name = "af_ultagg"
        Me.af_ultagg.NTSRepositoryComboBox = Nothing
        Me.af_ultagg.NTSRepositoryItemCheck = Nothing
        Me.af_ultagg.NTSRepositoryItemMemo = Nothing
        Me.af_ultagg.NTSRepositoryItemText = Nothing
        Me.af_ultagg.OptionsColumn.AllowEdit = False
        Me.af_ultagg.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.af_ultagg.OptionsColumn.ReadOnly = True
        Me.af_ultagg.OptionsFilter.AllowFilter = False
        '
        'af_opnome
        '
        Me.af_opnome.AppearanceCell.Options.UseBackColor = True
        Me.af_opnome.AppearanceCell.Options.UseTextOptions = True
        Me.af_opnome.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.af_opnome.Caption = "Nome operatore"
        Me.af_opnome.Enabled = False
        Me.af_opnome.FieldName = "af_opnome"
        Me.af_opnome.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.af_opnome.Name = "af_opnome"
        Me.af_opnome.NTSRepositoryComboBox = Nothing
        Me.af_opnome.NTSRepositoryItemCheck = Nothing
        Me.af_opnome.NTSRepositoryItemMemo = Nothing
        Me.af_opnome.NTSRepositoryItemText = Nothing
        Me.af_opnome.OptionsColumn.AllowEdit = False
        Me.af_opnome.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.af_opnome.OptionsColumn.ReadOnly = True
        Me.af_opnome.OptionsFilter.AllowFilter = False
        '
        'af_livmindb
        '
        Me.af_livmindb.AppearanceCell.Options.UseBackColor = True
        Me.af_livmindb.AppearanceCell.Options.UseTextOptions = True
        Me.af_livmindb.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.af_livmindb.Caption = "Liv.Min.DB"
        Me.af_livmindb.Enabled = True
        Me.af_livmindb.FieldName = "af_livmindb"
        Me.af_livmindb.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.af_livmindb.Name = "af_livmindb"
        Me.af_livmindb.NTSRepositoryComboBox = Nothing
        Me.af_livmindb.NTSRepositoryItemCheck = Nothing
        Me.af_livmindb.NTSRepositoryItemMemo = Nothing
        Me.af_livmindb.NTSRepositoryItemText = Nothing
        Me.af_livmindb.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.af_livmindb.OptionsFilter.AllowFilter = False
        Me.af_livmindb.Visible = True
        Me.af_livmindb.VisibleIndex = 4
        '
        'af_rrfence
        '
        Me.af_rrfence.AppearanceCell.Options.UseBackColor = True
        Me.af_rrfence.AppearanceCell.Options.UseTextOptions = True
        Me.af_rrfence.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.af_rrfence.Caption = "RR  Fence"
        Me.af_rrfence.Enabled = True
        Me.af_rrfence.FieldName = "af_rrfence"
        Me.af_rrfence.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.af_rrfence.Name = "af_rrfence"
        Me.af_rrfence.NTSRepositoryComboBox = Nothing
        Me.af_rrfence.NTSRepositoryItemCheck = Nothing
        Me.af_rrfence.NTSRepositoryItemMemo = Nothing
        Me.af_rrfence.NTSRepositoryItemText = Nothing
        Me.af_rrfence.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.af_rrfence.OptionsFilter.AllowFilter = False
        Me.af_rrfence.Visible = True
        Me.af_rrfence.VisibleIndex = 5
        '
        'af_fcorrlt
        '
        Me.af_fcorrlt.AppearanceCell.Options.UseBackColor = True
        Me.af_fcorrlt.AppearanceCell.Options.UseTextOptions = True
        Me.af_fcorrlt.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.af_fcorrlt.Caption = "Fattore Correz. L.T."
        Me.af_fcorrlt.Enabled = True
        Me.af_fcorrlt.FieldName = "af_fcorrlt"
        Me.af_fcorrlt.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.af_fcorrlt.Name = "af_fcorrlt"
        Me.af_fcorrlt.NTSRepositoryComboBox = Nothing
        Me.af_fcorrlt.NTSRepositoryItemCheck = Nothing
        Me.af_fcorrlt.NTSRepositoryItemMemo = Nothing
        Me.af_fcorrlt.NTSRepositoryItemText = Nothing
        Me.af_fcorrlt.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.af_fcorrlt.OptionsFilter.AllowFilter = False
        Me.af_fcorrlt.Visible = True
        Me.af_fcorrlt.VisibleIndex = 6
        '
        'af_makebuy
        '
        Me.af_makebuy.AppearanceCell.Options.UseBackColor = True
        Me.af_makebuy.AppearanceCell.Options.UseTextOptions = True
        Me.af_makebuy.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.af_makebuy.Caption = "Make or Buy"
        Me.af_makebuy.Enabled = True
        Me.af_makebuy.FieldName = "af_makebuy"
        Me.af_makebuy.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.af_makebuy.Name = "af_makebuy"
        Me.af_makebuy.NTSRepositoryComboBox = Nothing
        Me.af_makebuy.NTSRepositoryItemCheck = Nothing
        Me.af_makebuy.NTSRepositoryItemMemo = Nothing
        Me.af_makebuy.NTSRepositoryItemText = Nothing
        Me.af_makebuy.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.af_makebuy.OptionsFilter.AllowFilter = False
        Me.af_makebuy.Visible = True
        Me.af_makebuy.VisibleIndex = 7
        '
        'af_codtcdc
        '
        Me.af_codtcdc.AppearanceCell.Options.UseBackColor = True
        Me.af_codtcdc.AppearanceCell.Options.UseTextOptions = True
        Me.af_codtcdc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.af_codtcdc.Caption = "Tipologia entità"
        Me.af_codtcdc.Enabled = True
        Me.af_codtcdc.FieldName = "af_codtcdc"
        Me.af_codtcdc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.af_codtcdc.Name = "af_codtcdc"
        Me.af_codtcdc.NTSRepositoryComboBox = Nothing
        Me.af_codtcdc.NTSRepositoryItemCheck = Nothing
        Me.af_codtcdc.NTSRepositoryItemMemo = Nothing
        Me.af_codtcdc.NTSRepositoryItemText = Nothing
        Me.af_codtcdc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.af_codtcdc.OptionsFilter.AllowFilter = False
        Me.af_codtcdc.Visible = True
        Me.af_codtcdc.VisibleIndex = 8
        '
        'xx_codtcdc
        '
        Me.xx_codtcdc.AppearanceCell.Options.UseBackColor = True
        Me.xx_codtcdc.AppearanceCell.Options.UseTextOptions = True
        Me.xx_codtcdc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_codtcdc.Caption = "Descr. Tipo. Entità"
        Me.xx_codtcdc.Enabled = False
        Me.xx_codtcdc.FieldName = "xx_codtcdc"
        Me.xx_codtcdc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_codtcdc.Name = "xx_codtcdc"
        Me.xx_codtcdc.NTSRepositoryComboBox = Nothing
        Me.xx_codtcdc.NTSRepositoryItemCheck = Nothing
        Me.xx_codtcdc.NTSRepositoryItemMemo = Nothing
        Me.xx_codtcdc.NTSRepositoryItemText = Nothing
        Me.xx_codtcdc.OptionsColumn.AllowEdit = False
        Me.xx_codtcdc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_codtcdc.OptionsColumn.ReadOnly = True
        Me.xx_codtcdc.OptionsFilter.AllowFilter = False
        Me.xx_codtcdc.Visible = True
        Me.xx_codtcdc.VisibleIndex = 9
        '
        'af_coddica
        '
        Me.af_coddica.AppearanceCell.Options.UseBackColor = True
        Me.af_coddica.AppearanceCell.Options.UseTextOptions = True
        Me.af_coddica.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.af_coddica.Caption = "Agg. Budget"
        Me.af_coddica.Enabled = True
        Me.af_coddica.FieldName = "af_coddica"
        Me.af_coddica.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.af_coddica.Name = "af_coddica"
        Me.af_coddica.NTSRepositoryComboBox = Nothing
        Me.af_coddica.NTSRepositoryItemCheck = Nothing
        Me.af_coddica.NTSRepositoryItemMemo = Nothing
        Me.af_coddica.NTSRepositoryItemText = Nothing
        Me.af_coddica.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.af_coddica.OptionsFilter.AllowFilter = False
        Me.af_coddica.Visible = True
        Me.af_coddica.VisibleIndex = 10
        '
        'xx_coddica
        '
        Me.xx_coddica.AppearanceCell.Options.UseBackColor = True
        Me.xx_coddica.AppearanceCell.Options.UseTextOptions = True
        Me.xx_coddica.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_coddica.Caption = "Descr. Agg. Budget"
        Me.xx_coddica.Enabled = False
        Me.xx_coddica.FieldName = "xx_coddica"
        Me.xx_coddica.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_coddica.Name = "xx_coddica"
        Me.xx_coddica.NTSRepositoryComboBox = Nothing
        Me.xx_coddica.NTSRepositoryItemCheck = Nothing
        Me.xx_coddica.NTSRepositoryItemMemo = Nothing
        Me.xx_coddica.NTSRepositoryItemText = Nothing
        Me.xx_coddica.OptionsColumn.AllowEdit = False
        Me.xx_coddica.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_coddica.OptionsColumn.ReadOnly = True
        Me.xx_coddica.OptionsFilter.AllowFilter = False
        Me.xx_coddica.Visible = True
        Me.xx_coddica.VisibleIndex = 11
        '
        'af_coddicv
        '
        Me.af_coddicv.AppearanceCell.Options.UseBackColor = True
        Me.af_coddicv.AppearanceCell.Options.UseTextOptions = True
        Me.af_coddicv.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.af_coddicv.Caption = "Val. Agg. Budget"
        Me.af_coddicv.Enabled = True
        Me.af_coddicv.FieldName = "af_coddicv"
        Me.af_coddicv.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.af_coddicv.Name = "af_coddicv"
        Me.af_coddicv.NTSRepositoryComboBox = Nothing
        Me.af_coddicv.NTSRepositoryItemCheck = Nothing
        Me.af_coddicv.NTSRepositoryItemMemo = Nothing
        Me.af_coddicv.NTSRepositoryItemText = Nothing
        Me.af_coddicv.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.af_coddicv.OptionsFilter.AllowFilter = False
        Me.af_coddicv.Visible = True
        Me.af_coddicv.VisibleIndex = 12
        '
        'xx_coddicv
        '
        Me.xx_coddicv.AppearanceCell.Options.UseBackColor = True
        Me.xx_coddicv.AppearanceCell.Options.UseTextOptions = True
        Me.xx_coddicv.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_coddicv.Caption = "Descr. Val. Agg. Budget"
        Me.xx_coddicv.Enabled = False
        Me.xx_coddicv.FieldName = "xx_coddicv"
        Me.xx_coddicv.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_coddicv.Name = "xx_coddicv"
        Me.xx_coddicv.NTSRepositoryComboBox = Nothing
        Me.xx_coddicv.NTSRepositoryItemCheck = Nothing
        Me.xx_coddicv.NTSRepositoryItemMemo = Nothing
        Me.xx_coddicv.NTSRepositoryItemText = Nothing
        Me.xx_coddicv.OptionsColumn.AllowEdit = False
        Me.xx_coddicv.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_coddicv.OptionsColumn.ReadOnly = True
        Me.xx_coddicv.OptionsFilter.AllowFilter = False
        Me.xx_coddicv.Visible = True
        Me.xx_coddicv.VisibleIndex = 13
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
        Me.NtsBarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tlbNuovo, Me.tlbSalva, Me.tlbCancella, Me.tlbRipristina, Me.tlbZoom, Me.tlbGuida, Me.tlbEsci, Me.tlbProgressivi, Me.tlbProgressiviTotali, Me.tlbStrumenti, Me.tlbQualità})
        Me.NtsBarManager1.MaxItemId = 20
        '
        'tlbMain
        '
        Me.tlbMain.BarName = "tlbMain"
        Me.tlbMain.DockCol = 0
        Me.tlbMain.DockRow = 0
        Me.tlbMain.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.tlbMain.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tlbNuovo), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbRipristina), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbCancella), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbZoom), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbStrumenti, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbProgressivi, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbProgressiviTotali), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbGuida, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbEsci)})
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
        Me.tlbStrumenti.Id = 18
        Me.tlbStrumenti.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tlbQualità)})
        Me.tlbStrumenti.Name = "tlbStrumenti"
        Me.tlbStrumenti.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        Me.tlbStrumenti.Visible = True
        '
        'tlbQualità
        '
        Me.tlbQualità.Caption = "Controllo Qualità"
        Me.tlbQualità.Id = 19
        Me.tlbQualità.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys))
        Me.tlbQualità.Name = "tlbQualità"
        Me.tlbQualità.Visible = True
        '
        'tlbProgressivi
        '
        Me.tlbProgressivi.Caption = "Progressivi"
        Me.tlbProgressivi.Glyph = CType(resources.GetObject("tlbProgressivi.Glyph"), System.Drawing.Image)
        Me.tlbProgressivi.Id = 11
        Me.tlbProgressivi.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys))
        Me.tlbProgressivi.Name = "tlbProgressivi"
        Me.tlbProgressivi.Visible = True
        '
        'tlbProgressiviTotali
        '
        Me.tlbProgressiviTotali.Caption = "Progressivi totali"
        Me.tlbProgressiviTotali.Glyph = CType(resources.GetObject("tlbProgressiviTotali.Glyph"), System.Drawing.Image)
        Me.tlbProgressiviTotali.Id = 16
        Me.tlbProgressiviTotali.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys))
        Me.tlbProgressiviTotali.Name = "tlbProgressiviTotali"
        Me.tlbProgressiviTotali.Visible = True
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
        'FRMMGFASI
        '
        Me.ClientSize = New System.Drawing.Size(667, 366)
        Me.Controls.Add(Me.grFasi)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.HelpContext = ""
        Me.Name = "FRMMGFASI"
        Me.NTSLastControlFocussed = Me.grFasi
        Me.Text = "FASI ARTICOLO"
        CType(Me.grFasi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvFasi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NtsBarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents grFasi As NTSGrid
    Public WithEvents grvFasi As NTSGridView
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
    Public WithEvents codditt As NTSGridColumn
    Public WithEvents af_codart As NTSGridColumn
    Public WithEvents af_fase As NTSGridColumn
    Public WithEvents af_codlavo As NTSGridColumn
    Public WithEvents xx_codlavo As NTSGridColumn
    Public WithEvents af_ultagg As NTSGridColumn
    Public WithEvents af_opnome As NTSGridColumn
    Public WithEvents af_descr As NTSGridColumn
    Public WithEvents af_livmindb As NTSGridColumn
    Public WithEvents af_rrfence As NTSGridColumn
    Public WithEvents af_fcorrlt As NTSGridColumn
    Public WithEvents af_makebuy As NTSGridColumn
    Public WithEvents tlbProgressiviTotali As NTSBarButtonItem
    Public WithEvents tlbStrumenti As NTSBarSubItem
    Public WithEvents tlbQualità As NTSBarButtonItem
    Public WithEvents af_codtcdc As NTSGridColumn
    Public WithEvents xx_codtcdc As NTSGridColumn
    Public WithEvents af_coddica As NTSGridColumn
    Public WithEvents xx_coddica As NTSGridColumn
    Public WithEvents af_coddicv As NTSGridColumn
    Public WithEvents xx_coddicv As NTSGridColumn
    Public WithEvents tlbProgressivi As NTSBarButtonItem
End Class
