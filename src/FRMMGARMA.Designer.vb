Partial Public Class FRMMGARMA
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public components As System.ComponentModel.IContainer

    Public Overridable Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMMGARMA))
        Me.grArma = New NTSGrid
        Me.grvArma = New NTSGridView
        Me.codditt = New NTSGridColumn
        Me.am_codart = New NTSGridColumn
        Me.am_codmaga = New NTSGridColumn
        Me.xx_codmaga = New NTSGridColumn
        Me.am_ubicaz = New NTSGridColumn
        Me.am_scomin = New NTSGridColumn
        Me.am_scomax = New NTSGridColumn
        Me.am_minord = New NTSGridColumn
        Me.am_polriord = New NTSGridColumn
        Me.am_ultagg = New NTSGridColumn
        Me.am_opnome = New NTSGridColumn
        Me.am_sublotto = New NTSGridColumn
        Me.am_maxlotto = New NTSGridColumn
        Me.am_perragg = New NTSGridColumn
        Me.am_ggragg = New NTSGridColumn
        Me.am_fase = New NTSGridColumn
        Me.xx_fase = New NTSGridColumn
        Me.am_ubicst = New NTSGridColumn
        Me.am_ubicpr = New NTSGridColumn
        Me.am_ubicri = New NTSGridColumn
        Me.am_ubicus = New NTSGridColumn
        Me.am_indrot = New NTSGridColumn
        Me.am_scominpk = New NTSGridColumn
        Me.NtsBarManager1 = New NTSBarManager
        Me.tlbMain = New NTSBar
        Me.tlbNuovo = New NTSBarButtonItem
        Me.tlbSalva = New NTSBarButtonItem
        Me.tlbRipristina = New NTSBarButtonItem
        Me.tlbCancella = New NTSBarButtonItem
        Me.tlbZoom = New NTSBarButtonItem
        Me.tlbRecordDispVariante = New NTSBarButtonItem
        Me.tlbGuida = New NTSBarButtonItem
        Me.tlbEsci = New NTSBarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        CType(Me.grArma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvArma, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'grArma
        '
        Me.grArma.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grArma.EmbeddedNavigator.Name = ""
        Me.grArma.Location = New System.Drawing.Point(0, 30)
        Me.grArma.MainView = Me.grvArma
        Me.grArma.Name = "grArma"
        Me.grArma.Size = New System.Drawing.Size(667, 336)
        Me.grArma.TabIndex = 0
        Me.grArma.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvArma})
        '
        'grvArma
        '
        Me.grvArma.ActiveFilterEnabled = False
        Me.grvArma.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.codditt, Me.am_codart, Me.am_codmaga, Me.xx_codmaga, Me.am_ubicaz, Me.am_scomin, Me.am_scomax, Me.am_minord, Me.am_polriord, Me.am_ultagg, Me.am_opnome, Me.am_sublotto, Me.am_maxlotto, Me.am_perragg, Me.am_ggragg, Me.am_fase, Me.xx_fase, Me.am_ubicpr, Me.am_ubicri, Me.am_ubicst, Me.am_ubicus, Me.am_indrot, Me.am_scominpk})
        Me.grvArma.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
        Me.grvArma.Enabled = True
        Me.grvArma.GridControl = Me.grArma
        Me.grvArma.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
        Me.grvArma.Name = "grvArma"
        Me.grvArma.NTSAllowDelete = True
        Me.grvArma.NTSAllowInsert = True
        Me.grvArma.NTSAllowUpdate = True
        Me.grvArma.NTSMenuContext = Nothing
        Me.grvArma.OptionsCustomization.AllowRowSizing = True
        Me.grvArma.OptionsNavigation.EnterMoveNextColumn = True
        Me.grvArma.OptionsNavigation.UseTabKey = False
        Me.grvArma.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.grvArma.OptionsView.ColumnAutoWidth = False
        Me.grvArma.OptionsView.EnableAppearanceEvenRow = True
        Me.grvArma.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.grvArma.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.grvArma.OptionsView.ShowGroupPanel = False
        Me.grvArma.RowHeight = 16
        '
        'codditt
        '
        Me.codditt.AppearanceCell.Options.UseBackColor = True
        Me.codditt.AppearanceCell.Options.UseTextOptions = True
        Me.codditt.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.codditt.Caption = "Cod. ditta"
        Me.codditt.Enabled = False
        Me.codditt.FieldName = "codditt"
        Me.codditt.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.codditt.Name = "codditt"
        Me.codditt.NTSRepositoryComboBox = Nothing
        Me.codditt.NTSRepositoryItemCheck = Nothing
        Me.codditt.NTSRepositoryItemText = Nothing
        Me.codditt.OptionsColumn.AllowEdit = False
        Me.codditt.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.codditt.OptionsColumn.[ReadOnly] = True
        Me.codditt.OptionsFilter.AllowFilter = False
        '
        'am_codart
        '
        Me.am_codart.AppearanceCell.Options.UseBackColor = True
        Me.am_codart.AppearanceCell.Options.UseTextOptions = True
        Me.am_codart.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_codart.Caption = "Codice articolo"
        Me.am_codart.Enabled = False
        Me.am_codart.FieldName = "am_codart"
        Me.am_codart.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_codart.Name = "am_codart"
        Me.am_codart.NTSRepositoryComboBox = Nothing
        Me.am_codart.NTSRepositoryItemCheck = Nothing
        Me.am_codart.NTSRepositoryItemText = Nothing
        Me.am_codart.OptionsColumn.AllowEdit = False
        Me.am_codart.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_codart.OptionsColumn.[ReadOnly] = True
        Me.am_codart.OptionsFilter.AllowFilter = False
        '
        'am_codmaga
        '
        Me.am_codmaga.AppearanceCell.Options.UseBackColor = True
        Me.am_codmaga.AppearanceCell.Options.UseTextOptions = True
        Me.am_codmaga.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_codmaga.Caption = "Codice magazzino"
        Me.am_codmaga.Enabled = True
        Me.am_codmaga.FieldName = "am_codmaga"
        Me.am_codmaga.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_codmaga.Name = "am_codmaga"
        Me.am_codmaga.NTSRepositoryComboBox = Nothing
        Me.am_codmaga.NTSRepositoryItemCheck = Nothing
        Me.am_codmaga.NTSRepositoryItemText = Nothing
        Me.am_codmaga.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_codmaga.OptionsFilter.AllowFilter = False
        Me.am_codmaga.Visible = True
        Me.am_codmaga.VisibleIndex = 0
        '
        'xx_codmaga
        '
        Me.xx_codmaga.AppearanceCell.Options.UseBackColor = True
        Me.xx_codmaga.AppearanceCell.Options.UseTextOptions = True
        Me.xx_codmaga.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_codmaga.Caption = "Magazzino"
        Me.xx_codmaga.Enabled = False
        Me.xx_codmaga.FieldName = "xx_codmaga"
        Me.xx_codmaga.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_codmaga.Name = "xx_codmaga"
        Me.xx_codmaga.NTSRepositoryComboBox = Nothing
        Me.xx_codmaga.NTSRepositoryItemCheck = Nothing
        Me.xx_codmaga.NTSRepositoryItemText = Nothing
        Me.xx_codmaga.OptionsColumn.AllowEdit = False
        Me.xx_codmaga.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_codmaga.OptionsColumn.[ReadOnly] = True
        Me.xx_codmaga.OptionsFilter.AllowFilter = False
        Me.xx_codmaga.Visible = True
        Me.xx_codmaga.VisibleIndex = 1
        '
        'am_ubicaz
        '
        Me.am_ubicaz.AppearanceCell.Options.UseBackColor = True
        Me.am_ubicaz.AppearanceCell.Options.UseTextOptions = True
        Me.am_ubicaz.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_ubicaz.Caption = "Ubicazione magazzino"
        Me.am_ubicaz.Enabled = True
        Me.am_ubicaz.FieldName = "am_ubicaz"
        Me.am_ubicaz.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_ubicaz.Name = "am_ubicaz"
        Me.am_ubicaz.NTSRepositoryComboBox = Nothing
        Me.am_ubicaz.NTSRepositoryItemCheck = Nothing
        Me.am_ubicaz.NTSRepositoryItemText = Nothing
        Me.am_ubicaz.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_ubicaz.OptionsFilter.AllowFilter = False
        Me.am_ubicaz.Visible = True
        Me.am_ubicaz.VisibleIndex = 2
        '
        'am_scomin
        '
        Me.am_scomin.AppearanceCell.Options.UseBackColor = True
        Me.am_scomin.AppearanceCell.Options.UseTextOptions = True
        Me.am_scomin.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_scomin.Caption = "Scorta minima"
        Me.am_scomin.Enabled = True
        Me.am_scomin.FieldName = "am_scomin"
        Me.am_scomin.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_scomin.Name = "am_scomin"
        Me.am_scomin.NTSRepositoryComboBox = Nothing
        Me.am_scomin.NTSRepositoryItemCheck = Nothing
        Me.am_scomin.NTSRepositoryItemText = Nothing
        Me.am_scomin.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_scomin.OptionsFilter.AllowFilter = False
        Me.am_scomin.Visible = True
        Me.am_scomin.VisibleIndex = 3
        '
        'am_scomax
        '
        Me.am_scomax.AppearanceCell.Options.UseBackColor = True
        Me.am_scomax.AppearanceCell.Options.UseTextOptions = True
        Me.am_scomax.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_scomax.Caption = "Scorta massima"
        Me.am_scomax.Enabled = True
        Me.am_scomax.FieldName = "am_scomax"
        Me.am_scomax.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_scomax.Name = "am_scomax"
        Me.am_scomax.NTSRepositoryComboBox = Nothing
        Me.am_scomax.NTSRepositoryItemCheck = Nothing
        Me.am_scomax.NTSRepositoryItemText = Nothing
        Me.am_scomax.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_scomax.OptionsFilter.AllowFilter = False
        Me.am_scomax.Visible = True
        Me.am_scomax.VisibleIndex = 4
        '
        'am_minord
        '
        Me.am_minord.AppearanceCell.Options.UseBackColor = True
        Me.am_minord.AppearanceCell.Options.UseTextOptions = True
        Me.am_minord.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_minord.Caption = "Lotto std prod"
        Me.am_minord.Enabled = True
        Me.am_minord.FieldName = "am_minord"
        Me.am_minord.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_minord.Name = "am_minord"
        Me.am_minord.NTSRepositoryComboBox = Nothing
        Me.am_minord.NTSRepositoryItemCheck = Nothing
        Me.am_minord.NTSRepositoryItemText = Nothing
        Me.am_minord.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_minord.OptionsFilter.AllowFilter = False
        Me.am_minord.Visible = True
        Me.am_minord.VisibleIndex = 5
        '
        'am_polriord
        '
        Me.am_polriord.AppearanceCell.Options.UseBackColor = True
        Me.am_polriord.AppearanceCell.Options.UseTextOptions = True
        Me.am_polriord.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_polriord.Caption = "Politica riordino"
        Me.am_polriord.Enabled = True
        Me.am_polriord.FieldName = "am_polriord"
        Me.am_polriord.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_polriord.Name = "am_polriord"
        Me.am_polriord.NTSRepositoryComboBox = Nothing
        Me.am_polriord.NTSRepositoryItemCheck = Nothing
        Me.am_polriord.NTSRepositoryItemText = Nothing
        Me.am_polriord.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_polriord.OptionsFilter.AllowFilter = False
        Me.am_polriord.Visible = True
        Me.am_polriord.VisibleIndex = 6
        '
        'am_ultagg
        '
        Me.am_ultagg.AppearanceCell.Options.UseBackColor = True
        Me.am_ultagg.AppearanceCell.Options.UseTextOptions = True
        Me.am_ultagg.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_ultagg.Caption = "Ultimo agg "
        Me.am_ultagg.Enabled = True
        Me.am_ultagg.FieldName = "am_ultagg"
        Me.am_ultagg.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_ultagg.Name = "am_ultagg"
        Me.am_ultagg.NTSRepositoryComboBox = Nothing
        Me.am_ultagg.NTSRepositoryItemCheck = Nothing
        Me.am_ultagg.NTSRepositoryItemText = Nothing
        Me.am_ultagg.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_ultagg.OptionsFilter.AllowFilter = False
        '
        'am_opnome
        '
        Me.am_opnome.AppearanceCell.Options.UseBackColor = True
        Me.am_opnome.AppearanceCell.Options.UseTextOptions = True
        Me.am_opnome.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_opnome.Caption = "Operatore"
        Me.am_opnome.Enabled = True
        Me.am_opnome.FieldName = "am_opnome"
        Me.am_opnome.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_opnome.Name = "am_opnome"
        Me.am_opnome.NTSRepositoryComboBox = Nothing
        Me.am_opnome.NTSRepositoryItemCheck = Nothing
        Me.am_opnome.NTSRepositoryItemText = Nothing
        Me.am_opnome.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_opnome.OptionsFilter.AllowFilter = False
        '
        'am_sublotto
        '
        Me.am_sublotto.AppearanceCell.Options.UseBackColor = True
        Me.am_sublotto.AppearanceCell.Options.UseTextOptions = True
        Me.am_sublotto.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_sublotto.Caption = "Sottolotto"
        Me.am_sublotto.Enabled = True
        Me.am_sublotto.FieldName = "am_sublotto"
        Me.am_sublotto.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_sublotto.Name = "am_sublotto"
        Me.am_sublotto.NTSRepositoryComboBox = Nothing
        Me.am_sublotto.NTSRepositoryItemCheck = Nothing
        Me.am_sublotto.NTSRepositoryItemText = Nothing
        Me.am_sublotto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_sublotto.OptionsFilter.AllowFilter = False
        Me.am_sublotto.Visible = True
        Me.am_sublotto.VisibleIndex = 7
        '
        'am_maxlotto
        '
        Me.am_maxlotto.AppearanceCell.Options.UseBackColor = True
        Me.am_maxlotto.AppearanceCell.Options.UseTextOptions = True
        Me.am_maxlotto.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_maxlotto.Caption = "Lotto massimo"
        Me.am_maxlotto.Enabled = True
        Me.am_maxlotto.FieldName = "am_maxlotto"
        Me.am_maxlotto.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_maxlotto.Name = "am_maxlotto"
        Me.am_maxlotto.NTSRepositoryComboBox = Nothing
        Me.am_maxlotto.NTSRepositoryItemCheck = Nothing
        Me.am_maxlotto.NTSRepositoryItemText = Nothing
        Me.am_maxlotto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_maxlotto.OptionsFilter.AllowFilter = False
        Me.am_maxlotto.Visible = True
        Me.am_maxlotto.VisibleIndex = 8
        '
        'am_perragg
        '
        Me.am_perragg.AppearanceCell.Options.UseBackColor = True
        Me.am_perragg.AppearanceCell.Options.UseTextOptions = True
        Me.am_perragg.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_perragg.Caption = "Periodo Raggr."
        Me.am_perragg.Enabled = True
        Me.am_perragg.FieldName = "am_perragg"
        Me.am_perragg.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_perragg.Name = "am_perragg"
        Me.am_perragg.NTSRepositoryComboBox = Nothing
        Me.am_perragg.NTSRepositoryItemCheck = Nothing
        Me.am_perragg.NTSRepositoryItemText = Nothing
        Me.am_perragg.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_perragg.OptionsFilter.AllowFilter = False
        Me.am_perragg.Visible = True
        Me.am_perragg.VisibleIndex = 9
        '
        'am_ggragg
        '
        Me.am_ggragg.AppearanceCell.Options.UseBackColor = True
        Me.am_ggragg.AppearanceCell.Options.UseTextOptions = True
        Me.am_ggragg.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_ggragg.Caption = "Giorni Raggr."
        Me.am_ggragg.Enabled = True
        Me.am_ggragg.FieldName = "am_ggragg"
        Me.am_ggragg.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_ggragg.Name = "am_ggragg"
        Me.am_ggragg.NTSRepositoryComboBox = Nothing
        Me.am_ggragg.NTSRepositoryItemCheck = Nothing
        Me.am_ggragg.NTSRepositoryItemText = Nothing
        Me.am_ggragg.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_ggragg.OptionsFilter.AllowFilter = False
        Me.am_ggragg.Visible = True
        Me.am_ggragg.VisibleIndex = 10
        '
        'am_fase
        '
        Me.am_fase.AppearanceCell.Options.UseBackColor = True
        Me.am_fase.AppearanceCell.Options.UseTextOptions = True
        Me.am_fase.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_fase.Caption = "Fase"
        Me.am_fase.Enabled = True
        Me.am_fase.FieldName = "am_fase"
        Me.am_fase.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_fase.Name = "am_fase"
        Me.am_fase.NTSRepositoryComboBox = Nothing
        Me.am_fase.NTSRepositoryItemCheck = Nothing
        Me.am_fase.NTSRepositoryItemText = Nothing
        Me.am_fase.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_fase.OptionsFilter.AllowFilter = False
        Me.am_fase.Visible = True
        Me.am_fase.VisibleIndex = 11
        '
        'xx_fase
        '
        Me.xx_fase.AppearanceCell.Options.UseBackColor = True
        Me.xx_fase.AppearanceCell.Options.UseTextOptions = True
        Me.xx_fase.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.xx_fase.Caption = "Descrizione Fase"
        Me.xx_fase.Enabled = False
        Me.xx_fase.FieldName = "xx_fase"
        Me.xx_fase.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_fase.Name = "xx_fase"
        Me.xx_fase.NTSRepositoryComboBox = Nothing
        Me.xx_fase.NTSRepositoryItemCheck = Nothing
        Me.xx_fase.NTSRepositoryItemText = Nothing
        Me.xx_fase.OptionsColumn.AllowEdit = False
        Me.xx_fase.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_fase.OptionsColumn.[ReadOnly] = True
        Me.xx_fase.OptionsFilter.AllowFilter = False
        Me.xx_fase.Visible = True
        Me.xx_fase.VisibleIndex = 12
        '
        'am_ubicst
        '
        Me.am_ubicst.AppearanceCell.Options.UseBackColor = True
        Me.am_ubicst.AppearanceCell.Options.UseTextOptions = True
        Me.am_ubicst.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_ubicst.Caption = "Ubicazione stoccaggio"
        Me.am_ubicst.Enabled = True
        Me.am_ubicst.FieldName = "am_ubicst"
        Me.am_ubicst.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_ubicst.Name = "am_ubicst"
        Me.am_ubicst.NTSRepositoryComboBox = Nothing
        Me.am_ubicst.NTSRepositoryItemCheck = Nothing
        Me.am_ubicst.NTSRepositoryItemText = Nothing
        Me.am_ubicst.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_ubicst.OptionsFilter.AllowFilter = False
        Me.am_ubicst.Visible = True
        Me.am_ubicst.VisibleIndex = 11
        '
        'am_ubicpr
        '
        Me.am_ubicpr.AppearanceCell.Options.UseBackColor = True
        Me.am_ubicpr.AppearanceCell.Options.UseTextOptions = True
        Me.am_ubicpr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_ubicpr.Caption = "Ubicazione prelievo"
        Me.am_ubicpr.Enabled = True
        Me.am_ubicpr.FieldName = "am_ubicpr"
        Me.am_ubicpr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_ubicpr.Name = "am_ubicpr"
        Me.am_ubicpr.NTSRepositoryComboBox = Nothing
        Me.am_ubicpr.NTSRepositoryItemCheck = Nothing
        Me.am_ubicpr.NTSRepositoryItemText = Nothing
        Me.am_ubicpr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_ubicpr.OptionsFilter.AllowFilter = False
        Me.am_ubicpr.Visible = True
        Me.am_ubicpr.VisibleIndex = 11
        '
        'am_ubicri
        '
        Me.am_ubicri.AppearanceCell.Options.UseBackColor = True
        Me.am_ubicri.AppearanceCell.Options.UseTextOptions = True
        Me.am_ubicri.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_ubicri.Caption = "Ubicazione ricevimento"
        Me.am_ubicri.Enabled = True
        Me.am_ubicri.FieldName = "am_ubicri"
        Me.am_ubicri.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_ubicri.Name = "am_ubicri"
        Me.am_ubicri.NTSRepositoryComboBox = Nothing
        Me.am_ubicri.NTSRepositoryItemCheck = Nothing
        Me.am_ubicri.NTSRepositoryItemText = Nothing
        Me.am_ubicri.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_ubicri.OptionsFilter.AllowFilter = False
        Me.am_ubicri.Visible = True
        Me.am_ubicri.VisibleIndex = 11
        '
        'am_ubicus
        '
        Me.am_ubicus.AppearanceCell.Options.UseBackColor = True
        Me.am_ubicus.AppearanceCell.Options.UseTextOptions = True
        Me.am_ubicus.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_ubicus.Caption = "Ubicazione uscita"
        Me.am_ubicus.Enabled = True
        Me.am_ubicus.FieldName = "am_ubicus"
        Me.am_ubicus.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_ubicus.Name = "am_ubicus"
        Me.am_ubicus.NTSRepositoryComboBox = Nothing
        Me.am_ubicus.NTSRepositoryItemCheck = Nothing
        Me.am_ubicus.NTSRepositoryItemText = Nothing
        Me.am_ubicus.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_ubicus.OptionsFilter.AllowFilter = False
        Me.am_ubicus.Visible = True
        Me.am_ubicus.VisibleIndex = 11
        '
        'am_indrot
        '
        Me.am_indrot.AppearanceCell.Options.UseBackColor = True
        Me.am_indrot.AppearanceCell.Options.UseTextOptions = True
        Me.am_indrot.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_indrot.Caption = "Indice rotazione"
        Me.am_indrot.Enabled = True
        Me.am_indrot.FieldName = "am_indrot"
        Me.am_indrot.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_indrot.Name = "am_indrot"
        Me.am_indrot.NTSRepositoryComboBox = Nothing
        Me.am_indrot.NTSRepositoryItemCheck = Nothing
        Me.am_indrot.NTSRepositoryItemText = Nothing
        Me.am_indrot.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_indrot.OptionsFilter.AllowFilter = False
        Me.am_indrot.Visible = True
        Me.am_indrot.VisibleIndex = 11
        '
        'am_scominpk
        '
        Me.am_scominpk.AppearanceCell.Options.UseBackColor = True
        Me.am_scominpk.AppearanceCell.Options.UseTextOptions = True
        Me.am_scominpk.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.am_scominpk.Caption = "Scorta minima picking"
        Me.am_scominpk.Enabled = True
        Me.am_scominpk.FieldName = "am_scominpk"
        Me.am_scominpk.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_scominpk.Name = "am_scominpk"
        Me.am_scominpk.NTSRepositoryComboBox = Nothing
        Me.am_scominpk.NTSRepositoryItemCheck = Nothing
        Me.am_scominpk.NTSRepositoryItemText = Nothing
        Me.am_scominpk.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.am_scominpk.OptionsFilter.AllowFilter = False
        Me.am_scominpk.Visible = True
        Me.am_scominpk.VisibleIndex = 11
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
        Me.NtsBarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tlbNuovo, Me.tlbSalva, Me.tlbCancella, Me.tlbRipristina, Me.tlbZoom, Me.tlbGuida, Me.tlbEsci, Me.tlbRecordDispVariante})
        Me.NtsBarManager1.MaxItemId = 16
        '
        'tlbMain
        '
        Me.tlbMain.BarName = "tlbMain"
        Me.tlbMain.DockCol = 0
        Me.tlbMain.DockRow = 0
        Me.tlbMain.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.tlbMain.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tlbNuovo), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbRipristina), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbCancella), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbZoom), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbRecordDispVariante, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbGuida, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbEsci)})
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
        'tlbRecordDispVariante
        '
        Me.tlbRecordDispVariante.Caption = "Visualizza disponibilità variante/magazzino"
        Me.tlbRecordDispVariante.Glyph = CType(resources.GetObject("tlbRecordDispVariante.Glyph"), System.Drawing.Image)
        Me.tlbRecordDispVariante.Id = 11
        Me.tlbRecordDispVariante.Name = "tlbRecordDispVariante"
        Me.tlbRecordDispVariante.Visible = True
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
        'FRMMGARMA
        '
        Me.ClientSize = New System.Drawing.Size(667, 366)
        Me.Controls.Add(Me.grArma)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.HelpContext = ""
        Me.Name = "FRMMGARMA"
        Me.NTSLastControlFocussed = Me.grArma
        Me.Text = "Articoli per magazzino"
        CType(Me.grArma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvArma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NtsBarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

#Region "Controlli"
    Public WithEvents grArma As NTSGrid
    Public WithEvents grvArma As NTSGridView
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
    Public WithEvents am_codart As NTSGridColumn
    Public WithEvents am_codmaga As NTSGridColumn
    Public WithEvents xx_codmaga As NTSGridColumn
    Public WithEvents am_scomin As NTSGridColumn
    Public WithEvents am_scomax As NTSGridColumn
    Public WithEvents am_minord As NTSGridColumn
    Public WithEvents am_polriord As NTSGridColumn
    Public WithEvents am_ubicaz As NTSGridColumn
    Public WithEvents am_ultagg As NTSGridColumn
    Public WithEvents am_opnome As NTSGridColumn
    Public WithEvents am_sublotto As NTSGridColumn
    Public WithEvents am_maxlotto As NTSGridColumn
    Public WithEvents am_perragg As NTSGridColumn
    Public WithEvents am_ggragg As NTSGridColumn
    Public WithEvents am_fase As NTSGridColumn
    Public WithEvents xx_fase As NTSGridColumn
    Public WithEvents am_ubicst As NTSGridColumn
    Public WithEvents am_ubicpr As NTSGridColumn
    Public WithEvents am_ubicri As NTSGridColumn
    Public WithEvents am_ubicus As NTSGridColumn
    Public WithEvents am_indrot As NTSGridColumn
    Public WithEvents am_scominpk As NTSGridColumn
    Public WithEvents tlbRecordDispVariante As NTSBarButtonItem
#End Region 'Controlli
End Class
