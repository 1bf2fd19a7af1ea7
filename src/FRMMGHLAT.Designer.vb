Partial Public Class FRMMGHLAT
    Inherits FRM__CHIL

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.

    Public Overridable Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMMGHLAT))
        Me.codditt = New SytaVan.NTSGridColumn
        Me.am_codart = New SytaVan.NTSGridColumn
        Me.am_codmaga = New SytaVan.NTSGridColumn
        Me.xx_codmaga = New SytaVan.NTSGridColumn
        Me.am_ubicaz = New SytaVan.NTSGridColumn
        Me.am_scomin = New SytaVan.NTSGridColumn
        Me.am_scomax = New SytaVan.NTSGridColumn
        Me.am_minord = New SytaVan.NTSGridColumn
        Me.am_polriord = New SytaVan.NTSGridColumn
        Me.am_ultagg = New SytaVan.NTSGridColumn
        Me.am_opnome = New SytaVan.NTSGridColumn
        Me.am_sublotto = New SytaVan.NTSGridColumn
        Me.am_maxlotto = New SytaVan.NTSGridColumn
        Me.am_perragg = New SytaVan.NTSGridColumn
        Me.am_ggragg = New SytaVan.NTSGridColumn
        Me.am_fase = New SytaVan.NTSGridColumn
        Me.xx_fase = New SytaVan.NTSGridColumn
        Me.NtsBarManager1 = New SytaVan.NTSBarManager
        Me.tlbMain = New SytaVan.NTSBar
        Me.tlbSalva = New SytaVan.NTSBarButtonItem
        Me.tlbRipristina = New SytaVan.NTSBarButtonItem
        Me.tlbRecordDispVariante = New SytaVan.NTSBarButtonItem
        Me.tlbGuida = New SytaVan.NTSBarButtonItem
        Me.tlbEsci = New SytaVan.NTSBarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.pnHlat = New SytaVan.NTSPanel
        Me.edApx_dtulsca = New SytaVan.NTSTextBoxData
        Me.edApx_dtulcar = New SytaVan.NTSTextBoxData
        Me.lbXx_dispnet = New SytaVan.NTSLabel
        Me.edXx_dispnet = New SytaVan.NTSTextBoxNum
        Me.lbXx_dispesec = New SytaVan.NTSLabel
        Me.edXx_dispesec = New SytaVan.NTSTextBoxNum
        Me.lbXx_disp = New SytaVan.NTSLabel
        Me.edXx_disp = New SytaVan.NTSTextBoxNum
        Me.lbApx_dtulsca = New SytaVan.NTSLabel
        Me.lbApx_dtulcar = New SytaVan.NTSLabel
        Me.lbApx_ultpre = New SytaVan.NTSLabel
        Me.edApx_ultpre = New SytaVan.NTSTextBoxNum
        Me.lbXx_costmed = New SytaVan.NTSLabel
        Me.edXx_costmed = New SytaVan.NTSTextBoxNum
        Me.lbApx_peucos = New SytaVan.NTSLabel
        Me.edApx_peucos = New SytaVan.NTSTextBoxNum
        Me.lbApx_ultcos = New SytaVan.NTSLabel
        Me.edApx_ultcos = New SytaVan.NTSTextBoxNum
        Me.lbDisp = New SytaVan.NTSLabel
        Me.fmEsist = New SytaVan.NTSGroupBox
        Me.lbValore = New SytaVan.NTSLabel
        Me.lbQuantità = New SytaVan.NTSLabel
        Me.edApx_vqtalif = New SytaVan.NTSTextBoxNum
        Me.edApx_vgiaini = New SytaVan.NTSTextBoxNum
        Me.edXx_vimpegap = New SytaVan.NTSTextBoxNum
        Me.edXx_vimpeg = New SytaVan.NTSTextBoxNum
        Me.edXx_vordinap = New SytaVan.NTSTextBoxNum
        Me.edXx_vordin = New SytaVan.NTSTextBoxNum
        Me.edApx_vprenot = New SytaVan.NTSTextBoxNum
        Me.lbApx_qtalif = New SytaVan.NTSLabel
        Me.edApx_qtalif = New SytaVan.NTSTextBoxNum
        Me.lbApx_giaini = New SytaVan.NTSLabel
        Me.edApx_giaini = New SytaVan.NTSTextBoxNum
        Me.lbXx_impegap = New SytaVan.NTSLabel
        Me.edXx_impegap = New SytaVan.NTSTextBoxNum
        Me.lbXx_impeg = New SytaVan.NTSLabel
        Me.edXx_impeg = New SytaVan.NTSTextBoxNum
        Me.lbXx_ordinap = New SytaVan.NTSLabel
        Me.edXx_ordinap = New SytaVan.NTSTextBoxNum
        Me.lbXx_ordin = New SytaVan.NTSLabel
        Me.edXx_ordin = New SytaVan.NTSTextBoxNum
        Me.lbApx_prenot = New SytaVan.NTSLabel
        Me.edApx_prenot = New SytaVan.NTSTextBoxNum
        Me.lbApx_esist = New SytaVan.NTSLabel
        Me.edApx_esist = New SytaVan.NTSTextBoxNum
        Me.edXx_vordintot = New SytaVan.NTSTextBoxNum
        Me.lbXx_ordintot = New SytaVan.NTSLabel
        Me.edXx_ordintot = New SytaVan.NTSTextBoxNum
        Me.edXx_impegtot = New SytaVan.NTSTextBoxNum
        Me.edXx_vimpegtot = New SytaVan.NTSTextBoxNum
        Me.lbXx_impegtot = New SytaVan.NTSLabel
        CType(Me.NtsBarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnHlat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnHlat.SuspendLayout()
        CType(Me.edApx_dtulsca.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edApx_dtulcar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edXx_dispnet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edXx_dispesec.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edXx_disp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edApx_ultpre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edXx_costmed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edApx_peucos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edApx_ultcos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmEsist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmEsist.SuspendLayout()
        CType(Me.edApx_vqtalif.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edApx_vgiaini.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edXx_vimpegap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edXx_vimpeg.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edXx_vordinap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edXx_vordin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edApx_vprenot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edApx_qtalif.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edApx_giaini.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edXx_impegap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edXx_impeg.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edXx_ordinap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edXx_ordin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edApx_prenot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edApx_esist.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edXx_vordintot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edXx_ordintot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edXx_impegtot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edXx_vimpegtot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.codditt.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.codditt.OptionsColumn.ReadOnly = True
        Me.codditt.OptionsFilter.AllowFilter = False
        '
        'am_codart
        '
        Me.am_codart.AppearanceCell.Options.UseBackColor = True
        Me.am_codart.AppearanceCell.Options.UseTextOptions = True
        Me.am_codart.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.am_codart.Caption = "Codice articolo"
        Me.am_codart.Enabled = False
        Me.am_codart.FieldName = "am_codart"
        Me.am_codart.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_codart.Name = "am_codart"
        Me.am_codart.NTSRepositoryComboBox = Nothing
        Me.am_codart.NTSRepositoryItemCheck = Nothing
        Me.am_codart.NTSRepositoryItemMemo = Nothing
        Me.am_codart.NTSRepositoryItemText = Nothing
        Me.am_codart.OptionsColumn.AllowEdit = False
        Me.am_codart.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.am_codart.OptionsColumn.ReadOnly = True
        Me.am_codart.OptionsFilter.AllowFilter = False
        '
        'am_codmaga
        '
        Me.am_codmaga.AppearanceCell.Options.UseBackColor = True
        Me.am_codmaga.AppearanceCell.Options.UseTextOptions = True
        Me.am_codmaga.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.am_codmaga.Caption = "Codice magazzino"
        Me.am_codmaga.Enabled = True
        Me.am_codmaga.FieldName = "am_codmaga"
        Me.am_codmaga.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_codmaga.Name = "am_codmaga"
        Me.am_codmaga.NTSRepositoryComboBox = Nothing
        Me.am_codmaga.NTSRepositoryItemCheck = Nothing
        Me.am_codmaga.NTSRepositoryItemMemo = Nothing
        Me.am_codmaga.NTSRepositoryItemText = Nothing
        Me.am_codmaga.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.am_codmaga.OptionsFilter.AllowFilter = False
        Me.am_codmaga.Visible = True
        Me.am_codmaga.VisibleIndex = 0
        '
        'xx_codmaga
        '
        Me.xx_codmaga.AppearanceCell.Options.UseBackColor = True
        Me.xx_codmaga.AppearanceCell.Options.UseTextOptions = True
        Me.xx_codmaga.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_codmaga.Caption = "Magazzino"
        Me.xx_codmaga.Enabled = False
        Me.xx_codmaga.FieldName = "xx_codmaga"
        Me.xx_codmaga.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_codmaga.Name = "xx_codmaga"
        Me.xx_codmaga.NTSRepositoryComboBox = Nothing
        Me.xx_codmaga.NTSRepositoryItemCheck = Nothing
        Me.xx_codmaga.NTSRepositoryItemMemo = Nothing
        Me.xx_codmaga.NTSRepositoryItemText = Nothing
        Me.xx_codmaga.OptionsColumn.AllowEdit = False
        Me.xx_codmaga.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.xx_codmaga.OptionsColumn.ReadOnly = True
        Me.xx_codmaga.OptionsFilter.AllowFilter = False
        Me.xx_codmaga.Visible = True
        Me.xx_codmaga.VisibleIndex = 1
        '
        'am_ubicaz
        '
        Me.am_ubicaz.AppearanceCell.Options.UseBackColor = True
        Me.am_ubicaz.AppearanceCell.Options.UseTextOptions = True
        Me.am_ubicaz.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.am_ubicaz.Caption = "Ubicazione magazzino"
        Me.am_ubicaz.Enabled = True
        Me.am_ubicaz.FieldName = "am_ubicaz"
        Me.am_ubicaz.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_ubicaz.Name = "am_ubicaz"
        Me.am_ubicaz.NTSRepositoryComboBox = Nothing
        Me.am_ubicaz.NTSRepositoryItemCheck = Nothing
        Me.am_ubicaz.NTSRepositoryItemMemo = Nothing
        Me.am_ubicaz.NTSRepositoryItemText = Nothing
        Me.am_ubicaz.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.am_ubicaz.OptionsFilter.AllowFilter = False
        Me.am_ubicaz.Visible = True
        Me.am_ubicaz.VisibleIndex = 2
        '
        'am_scomin
        '
        Me.am_scomin.AppearanceCell.Options.UseBackColor = True
        Me.am_scomin.AppearanceCell.Options.UseTextOptions = True
        Me.am_scomin.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.am_scomin.Caption = "Scorta minima"
        Me.am_scomin.Enabled = True
        Me.am_scomin.FieldName = "am_scomin"
        Me.am_scomin.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_scomin.Name = "am_scomin"
        Me.am_scomin.NTSRepositoryComboBox = Nothing
        Me.am_scomin.NTSRepositoryItemCheck = Nothing
        Me.am_scomin.NTSRepositoryItemMemo = Nothing
        Me.am_scomin.NTSRepositoryItemText = Nothing
        Me.am_scomin.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.am_scomin.OptionsFilter.AllowFilter = False
        Me.am_scomin.Visible = True
        Me.am_scomin.VisibleIndex = 3
        '
        'am_scomax
        '
        Me.am_scomax.AppearanceCell.Options.UseBackColor = True
        Me.am_scomax.AppearanceCell.Options.UseTextOptions = True
        Me.am_scomax.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.am_scomax.Caption = "Scorta massima"
        Me.am_scomax.Enabled = True
        Me.am_scomax.FieldName = "am_scomax"
        Me.am_scomax.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_scomax.Name = "am_scomax"
        Me.am_scomax.NTSRepositoryComboBox = Nothing
        Me.am_scomax.NTSRepositoryItemCheck = Nothing
        Me.am_scomax.NTSRepositoryItemMemo = Nothing
        Me.am_scomax.NTSRepositoryItemText = Nothing
        Me.am_scomax.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.am_scomax.OptionsFilter.AllowFilter = False
        Me.am_scomax.Visible = True
        Me.am_scomax.VisibleIndex = 4
        '
        'am_minord
        '
        Me.am_minord.AppearanceCell.Options.UseBackColor = True
        Me.am_minord.AppearanceCell.Options.UseTextOptions = True
        Me.am_minord.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.am_minord.Caption = "Lotto std prod"
        Me.am_minord.Enabled = True
        Me.am_minord.FieldName = "am_minord"
        Me.am_minord.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_minord.Name = "am_minord"
        Me.am_minord.NTSRepositoryComboBox = Nothing
        Me.am_minord.NTSRepositoryItemCheck = Nothing
        Me.am_minord.NTSRepositoryItemMemo = Nothing
        Me.am_minord.NTSRepositoryItemText = Nothing
        Me.am_minord.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.am_minord.OptionsFilter.AllowFilter = False
        Me.am_minord.Visible = True
        Me.am_minord.VisibleIndex = 5
        '
        'am_polriord
        '
        Me.am_polriord.AppearanceCell.Options.UseBackColor = True
        Me.am_polriord.AppearanceCell.Options.UseTextOptions = True
        Me.am_polriord.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.am_polriord.Caption = "Politica riordino"
        Me.am_polriord.Enabled = True
        Me.am_polriord.FieldName = "am_polriord"
        Me.am_polriord.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_polriord.Name = "am_polriord"
        Me.am_polriord.NTSRepositoryComboBox = Nothing
        Me.am_polriord.NTSRepositoryItemCheck = Nothing
        Me.am_polriord.NTSRepositoryItemMemo = Nothing
        Me.am_polriord.NTSRepositoryItemText = Nothing
        Me.am_polriord.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.am_polriord.OptionsFilter.AllowFilter = False
        Me.am_polriord.Visible = True
        Me.am_polriord.VisibleIndex = 6
        '
        'am_ultagg
        '
        Me.am_ultagg.AppearanceCell.Options.UseBackColor = True
        Me.am_ultagg.AppearanceCell.Options.UseTextOptions = True
        Me.am_ultagg.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.am_ultagg.Caption = "Ultimo agg "
        Me.am_ultagg.Enabled = True
        Me.am_ultagg.FieldName = "am_ultagg"
        Me.am_ultagg.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_ultagg.Name = "am_ultagg"
        Me.am_ultagg.NTSRepositoryComboBox = Nothing
        Me.am_ultagg.NTSRepositoryItemCheck = Nothing
        Me.am_ultagg.NTSRepositoryItemMemo = Nothing
        Me.am_ultagg.NTSRepositoryItemText = Nothing
        Me.am_ultagg.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.am_ultagg.OptionsFilter.AllowFilter = False
        '
        'am_opnome
        '
        Me.am_opnome.AppearanceCell.Options.UseBackColor = True
        Me.am_opnome.AppearanceCell.Options.UseTextOptions = True
        Me.am_opnome.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.am_opnome.Caption = "Operatore"
        Me.am_opnome.Enabled = True
        Me.am_opnome.FieldName = "am_opnome"
        Me.am_opnome.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_opnome.Name = "am_opnome"
        Me.am_opnome.NTSRepositoryComboBox = Nothing
        Me.am_opnome.NTSRepositoryItemCheck = Nothing
        Me.am_opnome.NTSRepositoryItemMemo = Nothing
        Me.am_opnome.NTSRepositoryItemText = Nothing
        Me.am_opnome.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.am_opnome.OptionsFilter.AllowFilter = False
        '
        'am_sublotto
        '
        Me.am_sublotto.AppearanceCell.Options.UseBackColor = True
        Me.am_sublotto.AppearanceCell.Options.UseTextOptions = True
        Me.am_sublotto.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.am_sublotto.Caption = "Sottolotto"
        Me.am_sublotto.Enabled = True
        Me.am_sublotto.FieldName = "am_sublotto"
        Me.am_sublotto.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_sublotto.Name = "am_sublotto"
        Me.am_sublotto.NTSRepositoryComboBox = Nothing
        Me.am_sublotto.NTSRepositoryItemCheck = Nothing
        Me.am_sublotto.NTSRepositoryItemMemo = Nothing
        Me.am_sublotto.NTSRepositoryItemText = Nothing
        Me.am_sublotto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.am_sublotto.OptionsFilter.AllowFilter = False
        Me.am_sublotto.Visible = True
        Me.am_sublotto.VisibleIndex = 7
        '
        'am_maxlotto
        '
        Me.am_maxlotto.AppearanceCell.Options.UseBackColor = True
        Me.am_maxlotto.AppearanceCell.Options.UseTextOptions = True
        Me.am_maxlotto.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.am_maxlotto.Caption = "Lotto massimo"
        Me.am_maxlotto.Enabled = True
        Me.am_maxlotto.FieldName = "am_maxlotto"
        Me.am_maxlotto.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_maxlotto.Name = "am_maxlotto"
        Me.am_maxlotto.NTSRepositoryComboBox = Nothing
        Me.am_maxlotto.NTSRepositoryItemCheck = Nothing
        Me.am_maxlotto.NTSRepositoryItemMemo = Nothing
        Me.am_maxlotto.NTSRepositoryItemText = Nothing
        Me.am_maxlotto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.am_maxlotto.OptionsFilter.AllowFilter = False
        Me.am_maxlotto.Visible = True
        Me.am_maxlotto.VisibleIndex = 8
        '
        'am_perragg
        '
        Me.am_perragg.AppearanceCell.Options.UseBackColor = True
        Me.am_perragg.AppearanceCell.Options.UseTextOptions = True
        Me.am_perragg.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.am_perragg.Caption = "Periodo Raggr."
        Me.am_perragg.Enabled = True
        Me.am_perragg.FieldName = "am_perragg"
        Me.am_perragg.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_perragg.Name = "am_perragg"
        Me.am_perragg.NTSRepositoryComboBox = Nothing
        Me.am_perragg.NTSRepositoryItemCheck = Nothing
        Me.am_perragg.NTSRepositoryItemMemo = Nothing
        Me.am_perragg.NTSRepositoryItemText = Nothing
        Me.am_perragg.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.am_perragg.OptionsFilter.AllowFilter = False
        Me.am_perragg.Visible = True
        Me.am_perragg.VisibleIndex = 9
        '
        'am_ggragg
        '
        Me.am_ggragg.AppearanceCell.Options.UseBackColor = True
        Me.am_ggragg.AppearanceCell.Options.UseTextOptions = True
        Me.am_ggragg.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.am_ggragg.Caption = "Giorni Raggr."
        Me.am_ggragg.Enabled = True
        Me.am_ggragg.FieldName = "am_ggragg"
        Me.am_ggragg.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_ggragg.Name = "am_ggragg"
        Me.am_ggragg.NTSRepositoryComboBox = Nothing
        Me.am_ggragg.NTSRepositoryItemCheck = Nothing
        Me.am_ggragg.NTSRepositoryItemMemo = Nothing
        Me.am_ggragg.NTSRepositoryItemText = Nothing
        Me.am_ggragg.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.am_ggragg.OptionsFilter.AllowFilter = False
        Me.am_ggragg.Visible = True
        Me.am_ggragg.VisibleIndex = 10
        '
        'am_fase
        '
        Me.am_fase.AppearanceCell.Options.UseBackColor = True
        Me.am_fase.AppearanceCell.Options.UseTextOptions = True
        Me.am_fase.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.am_fase.Caption = "Fase"
        Me.am_fase.Enabled = True
        Me.am_fase.FieldName = "am_fase"
        Me.am_fase.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.am_fase.Name = "am_fase"
        Me.am_fase.NTSRepositoryComboBox = Nothing
        Me.am_fase.NTSRepositoryItemCheck = Nothing
        Me.am_fase.NTSRepositoryItemMemo = Nothing
        Me.am_fase.NTSRepositoryItemText = Nothing
        Me.am_fase.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.am_fase.OptionsFilter.AllowFilter = False
        Me.am_fase.Visible = True
        Me.am_fase.VisibleIndex = 11
        '
        'xx_fase
        '
        Me.xx_fase.AppearanceCell.Options.UseBackColor = True
        Me.xx_fase.AppearanceCell.Options.UseTextOptions = True
        Me.xx_fase.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_fase.Caption = "Descrizione Fase"
        Me.xx_fase.Enabled = False
        Me.xx_fase.FieldName = "xx_fase"
        Me.xx_fase.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_fase.Name = "xx_fase"
        Me.xx_fase.NTSRepositoryComboBox = Nothing
        Me.xx_fase.NTSRepositoryItemCheck = Nothing
        Me.xx_fase.NTSRepositoryItemMemo = Nothing
        Me.xx_fase.NTSRepositoryItemText = Nothing
        Me.xx_fase.OptionsColumn.AllowEdit = False
        Me.xx_fase.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.xx_fase.OptionsColumn.ReadOnly = True
        Me.xx_fase.OptionsFilter.AllowFilter = False
        Me.xx_fase.Visible = True
        Me.xx_fase.VisibleIndex = 12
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
        Me.NtsBarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tlbSalva, Me.tlbRipristina, Me.tlbGuida, Me.tlbEsci, Me.tlbRecordDispVariante})
        Me.NtsBarManager1.MaxItemId = 16
        '
        'tlbMain
        '
        Me.tlbMain.BarName = "tlbMain"
        Me.tlbMain.DockCol = 0
        Me.tlbMain.DockRow = 0
        Me.tlbMain.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.tlbMain.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tlbSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbRipristina), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbRecordDispVariante, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbGuida, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbEsci)})
        Me.tlbMain.OptionsBar.AllowQuickCustomization = False
        Me.tlbMain.OptionsBar.DisableClose = True
        Me.tlbMain.OptionsBar.DrawDragBorder = False
        Me.tlbMain.OptionsBar.UseWholeRow = True
        Me.tlbMain.Text = "tlbMain"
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
        'pnHlat
        '
        Me.pnHlat.AllowDrop = True
        Me.pnHlat.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnHlat.Appearance.Options.UseBackColor = True
        Me.pnHlat.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnHlat.Controls.Add(Me.edApx_dtulsca)
        Me.pnHlat.Controls.Add(Me.edApx_dtulcar)
        Me.pnHlat.Controls.Add(Me.lbXx_dispnet)
        Me.pnHlat.Controls.Add(Me.edXx_dispnet)
        Me.pnHlat.Controls.Add(Me.lbXx_dispesec)
        Me.pnHlat.Controls.Add(Me.edXx_dispesec)
        Me.pnHlat.Controls.Add(Me.lbXx_disp)
        Me.pnHlat.Controls.Add(Me.edXx_disp)
        Me.pnHlat.Controls.Add(Me.lbApx_dtulsca)
        Me.pnHlat.Controls.Add(Me.lbApx_dtulcar)
        Me.pnHlat.Controls.Add(Me.lbApx_ultpre)
        Me.pnHlat.Controls.Add(Me.edApx_ultpre)
        Me.pnHlat.Controls.Add(Me.lbXx_costmed)
        Me.pnHlat.Controls.Add(Me.edXx_costmed)
        Me.pnHlat.Controls.Add(Me.lbApx_peucos)
        Me.pnHlat.Controls.Add(Me.edApx_peucos)
        Me.pnHlat.Controls.Add(Me.lbApx_ultcos)
        Me.pnHlat.Controls.Add(Me.edApx_ultcos)
        Me.pnHlat.Controls.Add(Me.lbDisp)
        Me.pnHlat.Controls.Add(Me.fmEsist)
        Me.pnHlat.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnHlat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnHlat.Location = New System.Drawing.Point(0, 30)
        Me.pnHlat.Name = "pnHlat"
        Me.pnHlat.Size = New System.Drawing.Size(627, 331)
        Me.pnHlat.TabIndex = 4
        Me.pnHlat.Text = "NtsPanel1"
        '
        'edApx_dtulsca
        '
        Me.edApx_dtulsca.Cursor = System.Windows.Forms.Cursors.Default
        Me.edApx_dtulsca.Location = New System.Drawing.Point(518, 157)
        Me.edApx_dtulsca.Name = "edApx_dtulsca"
        Me.edApx_dtulsca.NTSDbField = ""
        Me.edApx_dtulsca.NTSForzaVisZoom = False
        Me.edApx_dtulsca.NTSOldValue = ""
        Me.edApx_dtulsca.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edApx_dtulsca.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edApx_dtulsca.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edApx_dtulsca.Properties.MaxLength = 65536
        Me.edApx_dtulsca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edApx_dtulsca.Size = New System.Drawing.Size(91, 20)
        Me.edApx_dtulsca.TabIndex = 46
        '
        'edApx_dtulcar
        '
        Me.edApx_dtulcar.Cursor = System.Windows.Forms.Cursors.Default
        Me.edApx_dtulcar.Location = New System.Drawing.Point(518, 131)
        Me.edApx_dtulcar.Name = "edApx_dtulcar"
        Me.edApx_dtulcar.NTSDbField = ""
        Me.edApx_dtulcar.NTSForzaVisZoom = False
        Me.edApx_dtulcar.NTSOldValue = ""
        Me.edApx_dtulcar.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edApx_dtulcar.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edApx_dtulcar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edApx_dtulcar.Properties.MaxLength = 65536
        Me.edApx_dtulcar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edApx_dtulcar.Size = New System.Drawing.Size(91, 20)
        Me.edApx_dtulcar.TabIndex = 45
        '
        'lbXx_dispnet
        '
        Me.lbXx_dispnet.AutoSize = True
        Me.lbXx_dispnet.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_dispnet.Location = New System.Drawing.Point(360, 238)
        Me.lbXx_dispnet.Name = "lbXx_dispnet"
        Me.lbXx_dispnet.NTSDbField = ""
        Me.lbXx_dispnet.Size = New System.Drawing.Size(92, 13)
        Me.lbXx_dispnet.TabIndex = 44
        Me.lbXx_dispnet.Text = "Disponibilità netta"
        Me.lbXx_dispnet.Tooltip = ""
        Me.lbXx_dispnet.UseMnemonic = False
        '
        'edXx_dispnet
        '
        Me.edXx_dispnet.Cursor = System.Windows.Forms.Cursors.Default
        Me.edXx_dispnet.Location = New System.Drawing.Point(497, 235)
        Me.edXx_dispnet.Name = "edXx_dispnet"
        Me.edXx_dispnet.NTSDbField = ""
        Me.edXx_dispnet.NTSFormat = "0"
        Me.edXx_dispnet.NTSForzaVisZoom = False
        Me.edXx_dispnet.NTSOldValue = ""
        Me.edXx_dispnet.Properties.Appearance.Options.UseTextOptions = True
        Me.edXx_dispnet.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edXx_dispnet.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edXx_dispnet.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edXx_dispnet.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edXx_dispnet.Properties.MaxLength = 65536
        Me.edXx_dispnet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edXx_dispnet.Size = New System.Drawing.Size(112, 20)
        Me.edXx_dispnet.TabIndex = 43
        '
        'lbXx_dispesec
        '
        Me.lbXx_dispesec.AutoSize = True
        Me.lbXx_dispesec.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_dispesec.Location = New System.Drawing.Point(360, 212)
        Me.lbXx_dispesec.Name = "lbXx_dispesec"
        Me.lbXx_dispesec.NTSDbField = ""
        Me.lbXx_dispesec.Size = New System.Drawing.Size(121, 13)
        Me.lbXx_dispesec.TabIndex = 42
        Me.lbXx_dispesec.Text = "Disponibilità esecutiva *"
        Me.lbXx_dispesec.Tooltip = ""
        Me.lbXx_dispesec.UseMnemonic = False
        '
        'edXx_dispesec
        '
        Me.edXx_dispesec.Cursor = System.Windows.Forms.Cursors.Default
        Me.edXx_dispesec.Location = New System.Drawing.Point(497, 209)
        Me.edXx_dispesec.Name = "edXx_dispesec"
        Me.edXx_dispesec.NTSDbField = ""
        Me.edXx_dispesec.NTSFormat = "0"
        Me.edXx_dispesec.NTSForzaVisZoom = False
        Me.edXx_dispesec.NTSOldValue = ""
        Me.edXx_dispesec.Properties.Appearance.Options.UseTextOptions = True
        Me.edXx_dispesec.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edXx_dispesec.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edXx_dispesec.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edXx_dispesec.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edXx_dispesec.Properties.MaxLength = 65536
        Me.edXx_dispesec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edXx_dispesec.Size = New System.Drawing.Size(112, 20)
        Me.edXx_dispesec.TabIndex = 41
        '
        'lbXx_disp
        '
        Me.lbXx_disp.AutoSize = True
        Me.lbXx_disp.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_disp.Location = New System.Drawing.Point(360, 186)
        Me.lbXx_disp.Name = "lbXx_disp"
        Me.lbXx_disp.NTSDbField = ""
        Me.lbXx_disp.Size = New System.Drawing.Size(63, 13)
        Me.lbXx_disp.TabIndex = 40
        Me.lbXx_disp.Text = "Disponibilità"
        Me.lbXx_disp.Tooltip = ""
        Me.lbXx_disp.UseMnemonic = False
        '
        'edXx_disp
        '
        Me.edXx_disp.Cursor = System.Windows.Forms.Cursors.Default
        Me.edXx_disp.Location = New System.Drawing.Point(497, 183)
        Me.edXx_disp.Name = "edXx_disp"
        Me.edXx_disp.NTSDbField = ""
        Me.edXx_disp.NTSFormat = "0"
        Me.edXx_disp.NTSForzaVisZoom = False
        Me.edXx_disp.NTSOldValue = ""
        Me.edXx_disp.Properties.Appearance.Options.UseTextOptions = True
        Me.edXx_disp.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edXx_disp.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edXx_disp.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edXx_disp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edXx_disp.Properties.MaxLength = 65536
        Me.edXx_disp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edXx_disp.Size = New System.Drawing.Size(112, 20)
        Me.edXx_disp.TabIndex = 39
        '
        'lbApx_dtulsca
        '
        Me.lbApx_dtulsca.AutoSize = True
        Me.lbApx_dtulsca.BackColor = System.Drawing.Color.Transparent
        Me.lbApx_dtulsca.Location = New System.Drawing.Point(360, 160)
        Me.lbApx_dtulsca.Name = "lbApx_dtulsca"
        Me.lbApx_dtulsca.NTSDbField = ""
        Me.lbApx_dtulsca.Size = New System.Drawing.Size(152, 13)
        Me.lbApx_dtulsca.TabIndex = 38
        Me.lbApx_dtulsca.Text = "Data ultimo scarico valorizzato"
        Me.lbApx_dtulsca.Tooltip = ""
        Me.lbApx_dtulsca.UseMnemonic = False
        '
        'lbApx_dtulcar
        '
        Me.lbApx_dtulcar.AutoSize = True
        Me.lbApx_dtulcar.BackColor = System.Drawing.Color.Transparent
        Me.lbApx_dtulcar.Location = New System.Drawing.Point(360, 134)
        Me.lbApx_dtulcar.Name = "lbApx_dtulcar"
        Me.lbApx_dtulcar.NTSDbField = ""
        Me.lbApx_dtulcar.Size = New System.Drawing.Size(147, 13)
        Me.lbApx_dtulcar.TabIndex = 36
        Me.lbApx_dtulcar.Text = "Data ultimo carico valorizzato"
        Me.lbApx_dtulcar.Tooltip = ""
        Me.lbApx_dtulcar.UseMnemonic = False
        '
        'lbApx_ultpre
        '
        Me.lbApx_ultpre.AutoSize = True
        Me.lbApx_ultpre.BackColor = System.Drawing.Color.Transparent
        Me.lbApx_ultpre.Location = New System.Drawing.Point(360, 108)
        Me.lbApx_ultpre.Name = "lbApx_ultpre"
        Me.lbApx_ultpre.NTSDbField = ""
        Me.lbApx_ultpre.Size = New System.Drawing.Size(71, 13)
        Me.lbApx_ultpre.TabIndex = 34
        Me.lbApx_ultpre.Text = "Ultimo prezzo"
        Me.lbApx_ultpre.Tooltip = ""
        Me.lbApx_ultpre.UseMnemonic = False
        '
        'edApx_ultpre
        '
        Me.edApx_ultpre.Cursor = System.Windows.Forms.Cursors.Default
        Me.edApx_ultpre.Location = New System.Drawing.Point(497, 105)
        Me.edApx_ultpre.Name = "edApx_ultpre"
        Me.edApx_ultpre.NTSDbField = ""
        Me.edApx_ultpre.NTSFormat = "0"
        Me.edApx_ultpre.NTSForzaVisZoom = False
        Me.edApx_ultpre.NTSOldValue = ""
        Me.edApx_ultpre.Properties.Appearance.Options.UseTextOptions = True
        Me.edApx_ultpre.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edApx_ultpre.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edApx_ultpre.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edApx_ultpre.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edApx_ultpre.Properties.MaxLength = 65536
        Me.edApx_ultpre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edApx_ultpre.Size = New System.Drawing.Size(112, 20)
        Me.edApx_ultpre.TabIndex = 33
        '
        'lbXx_costmed
        '
        Me.lbXx_costmed.AutoSize = True
        Me.lbXx_costmed.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_costmed.Location = New System.Drawing.Point(360, 82)
        Me.lbXx_costmed.Name = "lbXx_costmed"
        Me.lbXx_costmed.NTSDbField = ""
        Me.lbXx_costmed.Size = New System.Drawing.Size(66, 13)
        Me.lbXx_costmed.TabIndex = 32
        Me.lbXx_costmed.Text = "Costo medio"
        Me.lbXx_costmed.Tooltip = ""
        Me.lbXx_costmed.UseMnemonic = False
        '
        'edXx_costmed
        '
        Me.edXx_costmed.Cursor = System.Windows.Forms.Cursors.Default
        Me.edXx_costmed.Location = New System.Drawing.Point(497, 79)
        Me.edXx_costmed.Name = "edXx_costmed"
        Me.edXx_costmed.NTSDbField = ""
        Me.edXx_costmed.NTSFormat = "0"
        Me.edXx_costmed.NTSForzaVisZoom = False
        Me.edXx_costmed.NTSOldValue = ""
        Me.edXx_costmed.Properties.Appearance.Options.UseTextOptions = True
        Me.edXx_costmed.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edXx_costmed.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edXx_costmed.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edXx_costmed.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edXx_costmed.Properties.MaxLength = 65536
        Me.edXx_costmed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edXx_costmed.Size = New System.Drawing.Size(112, 20)
        Me.edXx_costmed.TabIndex = 31
        '
        'lbApx_peucos
        '
        Me.lbApx_peucos.AutoSize = True
        Me.lbApx_peucos.BackColor = System.Drawing.Color.Transparent
        Me.lbApx_peucos.Location = New System.Drawing.Point(360, 56)
        Me.lbApx_peucos.Name = "lbApx_peucos"
        Me.lbApx_peucos.NTSDbField = ""
        Me.lbApx_peucos.Size = New System.Drawing.Size(118, 13)
        Me.lbApx_peucos.TabIndex = 30
        Me.lbApx_peucos.Text = "Ult. costo + spese acc."
        Me.lbApx_peucos.Tooltip = ""
        Me.lbApx_peucos.UseMnemonic = False
        '
        'edApx_peucos
        '
        Me.edApx_peucos.Cursor = System.Windows.Forms.Cursors.Default
        Me.edApx_peucos.Location = New System.Drawing.Point(497, 53)
        Me.edApx_peucos.Name = "edApx_peucos"
        Me.edApx_peucos.NTSDbField = ""
        Me.edApx_peucos.NTSFormat = "0"
        Me.edApx_peucos.NTSForzaVisZoom = False
        Me.edApx_peucos.NTSOldValue = ""
        Me.edApx_peucos.Properties.Appearance.Options.UseTextOptions = True
        Me.edApx_peucos.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edApx_peucos.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edApx_peucos.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edApx_peucos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edApx_peucos.Properties.MaxLength = 65536
        Me.edApx_peucos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edApx_peucos.Size = New System.Drawing.Size(112, 20)
        Me.edApx_peucos.TabIndex = 29
        '
        'lbApx_ultcos
        '
        Me.lbApx_ultcos.AutoSize = True
        Me.lbApx_ultcos.BackColor = System.Drawing.Color.Transparent
        Me.lbApx_ultcos.Location = New System.Drawing.Point(360, 30)
        Me.lbApx_ultcos.Name = "lbApx_ultcos"
        Me.lbApx_ultcos.NTSDbField = ""
        Me.lbApx_ultcos.Size = New System.Drawing.Size(65, 13)
        Me.lbApx_ultcos.TabIndex = 28
        Me.lbApx_ultcos.Text = "Ultimo costo"
        Me.lbApx_ultcos.Tooltip = ""
        Me.lbApx_ultcos.UseMnemonic = False
        '
        'edApx_ultcos
        '
        Me.edApx_ultcos.Cursor = System.Windows.Forms.Cursors.Default
        Me.edApx_ultcos.Location = New System.Drawing.Point(497, 27)
        Me.edApx_ultcos.Name = "edApx_ultcos"
        Me.edApx_ultcos.NTSDbField = ""
        Me.edApx_ultcos.NTSFormat = "0"
        Me.edApx_ultcos.NTSForzaVisZoom = False
        Me.edApx_ultcos.NTSOldValue = ""
        Me.edApx_ultcos.Properties.Appearance.Options.UseTextOptions = True
        Me.edApx_ultcos.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edApx_ultcos.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edApx_ultcos.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edApx_ultcos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edApx_ultcos.Properties.MaxLength = 65536
        Me.edApx_ultcos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edApx_ultcos.Size = New System.Drawing.Size(112, 20)
        Me.edApx_ultcos.TabIndex = 27
        '
        'lbDisp
        '
        Me.lbDisp.AutoSize = True
        Me.lbDisp.BackColor = System.Drawing.Color.Transparent
        Me.lbDisp.Location = New System.Drawing.Point(12, 310)
        Me.lbDisp.Name = "lbDisp"
        Me.lbDisp.NTSDbField = ""
        Me.lbDisp.Size = New System.Drawing.Size(381, 13)
        Me.lbDisp.TabIndex = 26
        Me.lbDisp.Text = "*: disponibilità senza considerare ordini fornitori aperti ed impegni clienti aper" & _
            "ti"
        Me.lbDisp.Tooltip = ""
        Me.lbDisp.UseMnemonic = False
        '
        'fmEsist
        '
        Me.fmEsist.AllowDrop = True
        Me.fmEsist.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmEsist.Appearance.Options.UseBackColor = True
        Me.fmEsist.Controls.Add(Me.edXx_impegtot)
        Me.fmEsist.Controls.Add(Me.edXx_vimpegtot)
        Me.fmEsist.Controls.Add(Me.lbXx_impegtot)
        Me.fmEsist.Controls.Add(Me.edXx_impeg)
        Me.fmEsist.Controls.Add(Me.edXx_vordintot)
        Me.fmEsist.Controls.Add(Me.lbXx_ordintot)
        Me.fmEsist.Controls.Add(Me.lbValore)
        Me.fmEsist.Controls.Add(Me.edXx_ordintot)
        Me.fmEsist.Controls.Add(Me.lbQuantità)
        Me.fmEsist.Controls.Add(Me.edApx_vqtalif)
        Me.fmEsist.Controls.Add(Me.edApx_vgiaini)
        Me.fmEsist.Controls.Add(Me.edXx_vimpegap)
        Me.fmEsist.Controls.Add(Me.edXx_vimpeg)
        Me.fmEsist.Controls.Add(Me.edXx_vordinap)
        Me.fmEsist.Controls.Add(Me.edXx_vordin)
        Me.fmEsist.Controls.Add(Me.edApx_vprenot)
        Me.fmEsist.Controls.Add(Me.lbApx_qtalif)
        Me.fmEsist.Controls.Add(Me.edApx_qtalif)
        Me.fmEsist.Controls.Add(Me.lbApx_giaini)
        Me.fmEsist.Controls.Add(Me.edApx_giaini)
        Me.fmEsist.Controls.Add(Me.lbXx_impegap)
        Me.fmEsist.Controls.Add(Me.edXx_impegap)
        Me.fmEsist.Controls.Add(Me.lbXx_impeg)
        Me.fmEsist.Controls.Add(Me.lbXx_ordinap)
        Me.fmEsist.Controls.Add(Me.edXx_ordinap)
        Me.fmEsist.Controls.Add(Me.lbXx_ordin)
        Me.fmEsist.Controls.Add(Me.edXx_ordin)
        Me.fmEsist.Controls.Add(Me.lbApx_prenot)
        Me.fmEsist.Controls.Add(Me.edApx_prenot)
        Me.fmEsist.Controls.Add(Me.lbApx_esist)
        Me.fmEsist.Controls.Add(Me.edApx_esist)
        Me.fmEsist.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmEsist.Location = New System.Drawing.Point(3, 3)
        Me.fmEsist.Name = "fmEsist"
        Me.fmEsist.Size = New System.Drawing.Size(332, 304)
        Me.fmEsist.TabIndex = 0
        '
        'lbValore
        '
        Me.lbValore.AutoSize = True
        Me.lbValore.BackColor = System.Drawing.Color.Transparent
        Me.lbValore.Location = New System.Drawing.Point(228, 31)
        Me.lbValore.Name = "lbValore"
        Me.lbValore.NTSDbField = ""
        Me.lbValore.Size = New System.Drawing.Size(37, 13)
        Me.lbValore.TabIndex = 26
        Me.lbValore.Text = "Valore"
        Me.lbValore.Tooltip = ""
        Me.lbValore.UseMnemonic = False
        '
        'lbQuantità
        '
        Me.lbQuantità.AutoSize = True
        Me.lbQuantità.BackColor = System.Drawing.Color.Transparent
        Me.lbQuantità.Location = New System.Drawing.Point(129, 31)
        Me.lbQuantità.Name = "lbQuantità"
        Me.lbQuantità.NTSDbField = ""
        Me.lbQuantità.Size = New System.Drawing.Size(49, 13)
        Me.lbQuantità.TabIndex = 25
        Me.lbQuantità.Text = "Quantità"
        Me.lbQuantità.Tooltip = ""
        Me.lbQuantità.UseMnemonic = False
        '
        'edApx_vqtalif
        '
        Me.edApx_vqtalif.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.edApx_vqtalif.Location = New System.Drawing.Point(202, 278)
        Me.edApx_vqtalif.Name = "edApx_vqtalif"
        Me.edApx_vqtalif.NTSDbField = ""
        Me.edApx_vqtalif.NTSFormat = "0"
        Me.edApx_vqtalif.NTSForzaVisZoom = False
        Me.edApx_vqtalif.NTSOldValue = ""
        Me.edApx_vqtalif.Properties.Appearance.Options.UseTextOptions = True
        Me.edApx_vqtalif.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edApx_vqtalif.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edApx_vqtalif.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edApx_vqtalif.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edApx_vqtalif.Properties.MaxLength = 65536
        Me.edApx_vqtalif.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edApx_vqtalif.Size = New System.Drawing.Size(110, 20)
        Me.edApx_vqtalif.TabIndex = 24
        '
        'edApx_vgiaini
        '
        Me.edApx_vgiaini.Cursor = System.Windows.Forms.Cursors.Default
        Me.edApx_vgiaini.Location = New System.Drawing.Point(202, 255)
        Me.edApx_vgiaini.Name = "edApx_vgiaini"
        Me.edApx_vgiaini.NTSDbField = ""
        Me.edApx_vgiaini.NTSFormat = "0"
        Me.edApx_vgiaini.NTSForzaVisZoom = False
        Me.edApx_vgiaini.NTSOldValue = ""
        Me.edApx_vgiaini.Properties.Appearance.Options.UseTextOptions = True
        Me.edApx_vgiaini.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edApx_vgiaini.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edApx_vgiaini.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edApx_vgiaini.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edApx_vgiaini.Properties.MaxLength = 65536
        Me.edApx_vgiaini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edApx_vgiaini.Size = New System.Drawing.Size(110, 20)
        Me.edApx_vgiaini.TabIndex = 23
        '
        'edXx_vimpegap
        '
        Me.edXx_vimpegap.Cursor = System.Windows.Forms.Cursors.Default
        Me.edXx_vimpegap.Location = New System.Drawing.Point(202, 225)
        Me.edXx_vimpegap.Name = "edXx_vimpegap"
        Me.edXx_vimpegap.NTSDbField = ""
        Me.edXx_vimpegap.NTSFormat = "0"
        Me.edXx_vimpegap.NTSForzaVisZoom = False
        Me.edXx_vimpegap.NTSOldValue = ""
        Me.edXx_vimpegap.Properties.Appearance.Options.UseTextOptions = True
        Me.edXx_vimpegap.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edXx_vimpegap.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edXx_vimpegap.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edXx_vimpegap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edXx_vimpegap.Properties.MaxLength = 65536
        Me.edXx_vimpegap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edXx_vimpegap.Size = New System.Drawing.Size(110, 20)
        Me.edXx_vimpegap.TabIndex = 22
        '
        'edXx_vimpeg
        '
        Me.edXx_vimpeg.Cursor = System.Windows.Forms.Cursors.Default
        Me.edXx_vimpeg.Location = New System.Drawing.Point(202, 203)
        Me.edXx_vimpeg.Name = "edXx_vimpeg"
        Me.edXx_vimpeg.NTSDbField = ""
        Me.edXx_vimpeg.NTSFormat = "0"
        Me.edXx_vimpeg.NTSForzaVisZoom = False
        Me.edXx_vimpeg.NTSOldValue = ""
        Me.edXx_vimpeg.Properties.Appearance.Options.UseTextOptions = True
        Me.edXx_vimpeg.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edXx_vimpeg.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edXx_vimpeg.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edXx_vimpeg.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edXx_vimpeg.Properties.MaxLength = 65536
        Me.edXx_vimpeg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edXx_vimpeg.Size = New System.Drawing.Size(110, 20)
        Me.edXx_vimpeg.TabIndex = 21
        '
        'edXx_vordinap
        '
        Me.edXx_vordinap.Cursor = System.Windows.Forms.Cursors.Default
        Me.edXx_vordinap.Location = New System.Drawing.Point(202, 151)
        Me.edXx_vordinap.Name = "edXx_vordinap"
        Me.edXx_vordinap.NTSDbField = ""
        Me.edXx_vordinap.NTSFormat = "0"
        Me.edXx_vordinap.NTSForzaVisZoom = False
        Me.edXx_vordinap.NTSOldValue = ""
        Me.edXx_vordinap.Properties.Appearance.Options.UseTextOptions = True
        Me.edXx_vordinap.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edXx_vordinap.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edXx_vordinap.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edXx_vordinap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edXx_vordinap.Properties.MaxLength = 65536
        Me.edXx_vordinap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edXx_vordinap.Size = New System.Drawing.Size(110, 20)
        Me.edXx_vordinap.TabIndex = 20
        '
        'edXx_vordin
        '
        Me.edXx_vordin.Cursor = System.Windows.Forms.Cursors.Default
        Me.edXx_vordin.Location = New System.Drawing.Point(202, 129)
        Me.edXx_vordin.Name = "edXx_vordin"
        Me.edXx_vordin.NTSDbField = ""
        Me.edXx_vordin.NTSFormat = "0"
        Me.edXx_vordin.NTSForzaVisZoom = False
        Me.edXx_vordin.NTSOldValue = ""
        Me.edXx_vordin.Properties.Appearance.Options.UseTextOptions = True
        Me.edXx_vordin.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edXx_vordin.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edXx_vordin.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edXx_vordin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edXx_vordin.Properties.MaxLength = 65536
        Me.edXx_vordin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edXx_vordin.Size = New System.Drawing.Size(110, 20)
        Me.edXx_vordin.TabIndex = 19
        '
        'edApx_vprenot
        '
        Me.edApx_vprenot.Cursor = System.Windows.Forms.Cursors.Default
        Me.edApx_vprenot.Location = New System.Drawing.Point(202, 76)
        Me.edApx_vprenot.Name = "edApx_vprenot"
        Me.edApx_vprenot.NTSDbField = ""
        Me.edApx_vprenot.NTSFormat = "0"
        Me.edApx_vprenot.NTSForzaVisZoom = False
        Me.edApx_vprenot.NTSOldValue = ""
        Me.edApx_vprenot.Properties.Appearance.Options.UseTextOptions = True
        Me.edApx_vprenot.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edApx_vprenot.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edApx_vprenot.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edApx_vprenot.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edApx_vprenot.Properties.MaxLength = 65536
        Me.edApx_vprenot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edApx_vprenot.Size = New System.Drawing.Size(110, 20)
        Me.edApx_vprenot.TabIndex = 18
        '
        'lbApx_qtalif
        '
        Me.lbApx_qtalif.AutoSize = True
        Me.lbApx_qtalif.BackColor = System.Drawing.Color.Transparent
        Me.lbApx_qtalif.Location = New System.Drawing.Point(9, 281)
        Me.lbApx_qtalif.Name = "lbApx_qtalif"
        Me.lbApx_qtalif.NTSDbField = ""
        Me.lbApx_qtalif.Size = New System.Drawing.Size(75, 13)
        Me.lbApx_qtalif.TabIndex = 15
        Me.lbApx_qtalif.Text = "Quantità LIFO"
        Me.lbApx_qtalif.Tooltip = ""
        Me.lbApx_qtalif.UseMnemonic = False
        '
        'edApx_qtalif
        '
        Me.edApx_qtalif.Cursor = System.Windows.Forms.Cursors.Hand
        Me.edApx_qtalif.Location = New System.Drawing.Point(116, 278)
        Me.edApx_qtalif.Name = "edApx_qtalif"
        Me.edApx_qtalif.NTSDbField = ""
        Me.edApx_qtalif.NTSFormat = "0"
        Me.edApx_qtalif.NTSForzaVisZoom = False
        Me.edApx_qtalif.NTSOldValue = ""
        Me.edApx_qtalif.Properties.Appearance.Options.UseTextOptions = True
        Me.edApx_qtalif.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edApx_qtalif.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edApx_qtalif.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edApx_qtalif.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edApx_qtalif.Properties.MaxLength = 65536
        Me.edApx_qtalif.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edApx_qtalif.Size = New System.Drawing.Size(80, 20)
        Me.edApx_qtalif.TabIndex = 14
        '
        'lbApx_giaini
        '
        Me.lbApx_giaini.AutoSize = True
        Me.lbApx_giaini.BackColor = System.Drawing.Color.Transparent
        Me.lbApx_giaini.Location = New System.Drawing.Point(9, 258)
        Me.lbApx_giaini.Name = "lbApx_giaini"
        Me.lbApx_giaini.NTSDbField = ""
        Me.lbApx_giaini.Size = New System.Drawing.Size(84, 13)
        Me.lbApx_giaini.TabIndex = 13
        Me.lbApx_giaini.Text = "Giacenza iniziale"
        Me.lbApx_giaini.Tooltip = ""
        Me.lbApx_giaini.UseMnemonic = False
        '
        'edApx_giaini
        '
        Me.edApx_giaini.Cursor = System.Windows.Forms.Cursors.Default
        Me.edApx_giaini.Location = New System.Drawing.Point(116, 255)
        Me.edApx_giaini.Name = "edApx_giaini"
        Me.edApx_giaini.NTSDbField = ""
        Me.edApx_giaini.NTSFormat = "0"
        Me.edApx_giaini.NTSForzaVisZoom = False
        Me.edApx_giaini.NTSOldValue = ""
        Me.edApx_giaini.Properties.Appearance.Options.UseTextOptions = True
        Me.edApx_giaini.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edApx_giaini.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edApx_giaini.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edApx_giaini.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edApx_giaini.Properties.MaxLength = 65536
        Me.edApx_giaini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edApx_giaini.Size = New System.Drawing.Size(80, 20)
        Me.edApx_giaini.TabIndex = 12
        '
        'lbXx_impegap
        '
        Me.lbXx_impegap.AutoSize = True
        Me.lbXx_impegap.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_impegap.Location = New System.Drawing.Point(9, 228)
        Me.lbXx_impegap.Name = "lbXx_impegap"
        Me.lbXx_impegap.NTSDbField = ""
        Me.lbXx_impegap.Size = New System.Drawing.Size(94, 13)
        Me.lbXx_impegap.TabIndex = 11
        Me.lbXx_impegap.Text = "Impegnato aperto"
        Me.lbXx_impegap.Tooltip = ""
        Me.lbXx_impegap.UseMnemonic = False
        '
        'edXx_impegap
        '
        Me.edXx_impegap.Cursor = System.Windows.Forms.Cursors.Default
        Me.edXx_impegap.Location = New System.Drawing.Point(116, 225)
        Me.edXx_impegap.Name = "edXx_impegap"
        Me.edXx_impegap.NTSDbField = ""
        Me.edXx_impegap.NTSFormat = "0"
        Me.edXx_impegap.NTSForzaVisZoom = False
        Me.edXx_impegap.NTSOldValue = ""
        Me.edXx_impegap.Properties.Appearance.Options.UseTextOptions = True
        Me.edXx_impegap.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edXx_impegap.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edXx_impegap.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edXx_impegap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edXx_impegap.Properties.MaxLength = 65536
        Me.edXx_impegap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edXx_impegap.Size = New System.Drawing.Size(80, 20)
        Me.edXx_impegap.TabIndex = 10
        '
        'lbXx_impeg
        '
        Me.lbXx_impeg.AutoSize = True
        Me.lbXx_impeg.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_impeg.Location = New System.Drawing.Point(9, 206)
        Me.lbXx_impeg.Name = "lbXx_impeg"
        Me.lbXx_impeg.NTSDbField = ""
        Me.lbXx_impeg.Size = New System.Drawing.Size(108, 13)
        Me.lbXx_impeg.TabIndex = 9
        Me.lbXx_impeg.Text = "Impegnato esecutivo"
        Me.lbXx_impeg.Tooltip = ""
        Me.lbXx_impeg.UseMnemonic = False
        '
        'edXx_impeg
        '
        Me.edXx_impeg.Cursor = System.Windows.Forms.Cursors.Default
        Me.edXx_impeg.Location = New System.Drawing.Point(116, 203)
        Me.edXx_impeg.Name = "edXx_impeg"
        Me.edXx_impeg.NTSDbField = ""
        Me.edXx_impeg.NTSFormat = "0"
        Me.edXx_impeg.NTSForzaVisZoom = False
        Me.edXx_impeg.NTSOldValue = ""
        Me.edXx_impeg.Properties.Appearance.Options.UseTextOptions = True
        Me.edXx_impeg.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edXx_impeg.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edXx_impeg.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edXx_impeg.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edXx_impeg.Properties.MaxLength = 65536
        Me.edXx_impeg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edXx_impeg.Size = New System.Drawing.Size(80, 20)
        Me.edXx_impeg.TabIndex = 8
        '
        'lbXx_ordinap
        '
        Me.lbXx_ordinap.AutoSize = True
        Me.lbXx_ordinap.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_ordinap.Location = New System.Drawing.Point(9, 154)
        Me.lbXx_ordinap.Name = "lbXx_ordinap"
        Me.lbXx_ordinap.NTSDbField = ""
        Me.lbXx_ordinap.Size = New System.Drawing.Size(84, 13)
        Me.lbXx_ordinap.TabIndex = 7
        Me.lbXx_ordinap.Text = "Ordinato aperto"
        Me.lbXx_ordinap.Tooltip = ""
        Me.lbXx_ordinap.UseMnemonic = False
        '
        'edXx_ordinap
        '
        Me.edXx_ordinap.Cursor = System.Windows.Forms.Cursors.Default
        Me.edXx_ordinap.Location = New System.Drawing.Point(116, 151)
        Me.edXx_ordinap.Name = "edXx_ordinap"
        Me.edXx_ordinap.NTSDbField = ""
        Me.edXx_ordinap.NTSFormat = "0"
        Me.edXx_ordinap.NTSForzaVisZoom = False
        Me.edXx_ordinap.NTSOldValue = ""
        Me.edXx_ordinap.Properties.Appearance.Options.UseTextOptions = True
        Me.edXx_ordinap.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edXx_ordinap.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edXx_ordinap.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edXx_ordinap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edXx_ordinap.Properties.MaxLength = 65536
        Me.edXx_ordinap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edXx_ordinap.Size = New System.Drawing.Size(80, 20)
        Me.edXx_ordinap.TabIndex = 6
        '
        'lbXx_ordin
        '
        Me.lbXx_ordin.AutoSize = True
        Me.lbXx_ordin.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_ordin.Location = New System.Drawing.Point(9, 132)
        Me.lbXx_ordin.Name = "lbXx_ordin"
        Me.lbXx_ordin.NTSDbField = ""
        Me.lbXx_ordin.Size = New System.Drawing.Size(98, 13)
        Me.lbXx_ordin.TabIndex = 5
        Me.lbXx_ordin.Text = "Ordinato esecutivo"
        Me.lbXx_ordin.Tooltip = ""
        Me.lbXx_ordin.UseMnemonic = False
        '
        'edXx_ordin
        '
        Me.edXx_ordin.Cursor = System.Windows.Forms.Cursors.Default
        Me.edXx_ordin.Location = New System.Drawing.Point(116, 129)
        Me.edXx_ordin.Name = "edXx_ordin"
        Me.edXx_ordin.NTSDbField = ""
        Me.edXx_ordin.NTSFormat = "0"
        Me.edXx_ordin.NTSForzaVisZoom = False
        Me.edXx_ordin.NTSOldValue = ""
        Me.edXx_ordin.Properties.Appearance.Options.UseTextOptions = True
        Me.edXx_ordin.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edXx_ordin.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edXx_ordin.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edXx_ordin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edXx_ordin.Properties.MaxLength = 65536
        Me.edXx_ordin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edXx_ordin.Size = New System.Drawing.Size(80, 20)
        Me.edXx_ordin.TabIndex = 4
        '
        'lbApx_prenot
        '
        Me.lbApx_prenot.AutoSize = True
        Me.lbApx_prenot.BackColor = System.Drawing.Color.Transparent
        Me.lbApx_prenot.Location = New System.Drawing.Point(9, 79)
        Me.lbApx_prenot.Name = "lbApx_prenot"
        Me.lbApx_prenot.NTSDbField = ""
        Me.lbApx_prenot.Size = New System.Drawing.Size(55, 13)
        Me.lbApx_prenot.TabIndex = 3
        Me.lbApx_prenot.Text = "Prenotato"
        Me.lbApx_prenot.Tooltip = ""
        Me.lbApx_prenot.UseMnemonic = False
        '
        'edApx_prenot
        '
        Me.edApx_prenot.Cursor = System.Windows.Forms.Cursors.Default
        Me.edApx_prenot.Location = New System.Drawing.Point(116, 76)
        Me.edApx_prenot.Name = "edApx_prenot"
        Me.edApx_prenot.NTSDbField = ""
        Me.edApx_prenot.NTSFormat = "0"
        Me.edApx_prenot.NTSForzaVisZoom = False
        Me.edApx_prenot.NTSOldValue = ""
        Me.edApx_prenot.Properties.Appearance.Options.UseTextOptions = True
        Me.edApx_prenot.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edApx_prenot.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edApx_prenot.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edApx_prenot.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edApx_prenot.Properties.MaxLength = 65536
        Me.edApx_prenot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edApx_prenot.Size = New System.Drawing.Size(80, 20)
        Me.edApx_prenot.TabIndex = 2
        '
        'lbApx_esist
        '
        Me.lbApx_esist.AutoSize = True
        Me.lbApx_esist.BackColor = System.Drawing.Color.Transparent
        Me.lbApx_esist.Location = New System.Drawing.Point(9, 56)
        Me.lbApx_esist.Name = "lbApx_esist"
        Me.lbApx_esist.NTSDbField = ""
        Me.lbApx_esist.Size = New System.Drawing.Size(52, 13)
        Me.lbApx_esist.TabIndex = 1
        Me.lbApx_esist.Text = "Esistenza"
        Me.lbApx_esist.Tooltip = ""
        Me.lbApx_esist.UseMnemonic = False
        '
        'edApx_esist
        '
        Me.edApx_esist.Cursor = System.Windows.Forms.Cursors.Default
        Me.edApx_esist.Location = New System.Drawing.Point(116, 53)
        Me.edApx_esist.Name = "edApx_esist"
        Me.edApx_esist.NTSDbField = ""
        Me.edApx_esist.NTSFormat = "0"
        Me.edApx_esist.NTSForzaVisZoom = False
        Me.edApx_esist.NTSOldValue = ""
        Me.edApx_esist.Properties.Appearance.Options.UseTextOptions = True
        Me.edApx_esist.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edApx_esist.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edApx_esist.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edApx_esist.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edApx_esist.Properties.MaxLength = 65536
        Me.edApx_esist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edApx_esist.Size = New System.Drawing.Size(80, 20)
        Me.edApx_esist.TabIndex = 0
        '
        'edXx_vordintot
        '
        Me.edXx_vordintot.Cursor = System.Windows.Forms.Cursors.Default
        Me.edXx_vordintot.Location = New System.Drawing.Point(202, 107)
        Me.edXx_vordintot.Name = "edXx_vordintot"
        Me.edXx_vordintot.NTSDbField = ""
        Me.edXx_vordintot.NTSFormat = "0"
        Me.edXx_vordintot.NTSForzaVisZoom = False
        Me.edXx_vordintot.NTSOldValue = ""
        Me.edXx_vordintot.Properties.Appearance.Options.UseTextOptions = True
        Me.edXx_vordintot.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edXx_vordintot.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edXx_vordintot.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edXx_vordintot.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edXx_vordintot.Properties.MaxLength = 65536
        Me.edXx_vordintot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edXx_vordintot.Size = New System.Drawing.Size(110, 20)
        Me.edXx_vordintot.TabIndex = 49
        '
        'lbXx_ordintot
        '
        Me.lbXx_ordintot.AutoSize = True
        Me.lbXx_ordintot.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_ordintot.Location = New System.Drawing.Point(9, 109)
        Me.lbXx_ordintot.Name = "lbXx_ordintot"
        Me.lbXx_ordintot.NTSDbField = ""
        Me.lbXx_ordintot.Size = New System.Drawing.Size(49, 13)
        Me.lbXx_ordintot.TabIndex = 48
        Me.lbXx_ordintot.Text = "Ordinato"
        Me.lbXx_ordintot.Tooltip = ""
        Me.lbXx_ordintot.UseMnemonic = False
        '
        'edXx_ordintot
        '
        Me.edXx_ordintot.Cursor = System.Windows.Forms.Cursors.Default
        Me.edXx_ordintot.Location = New System.Drawing.Point(116, 107)
        Me.edXx_ordintot.Name = "edXx_ordintot"
        Me.edXx_ordintot.NTSDbField = ""
        Me.edXx_ordintot.NTSFormat = "0"
        Me.edXx_ordintot.NTSForzaVisZoom = False
        Me.edXx_ordintot.NTSOldValue = ""
        Me.edXx_ordintot.Properties.Appearance.Options.UseTextOptions = True
        Me.edXx_ordintot.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edXx_ordintot.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edXx_ordintot.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edXx_ordintot.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edXx_ordintot.Properties.MaxLength = 65536
        Me.edXx_ordintot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edXx_ordintot.Size = New System.Drawing.Size(80, 20)
        Me.edXx_ordintot.TabIndex = 47
        '
        'edXx_impegtot
        '
        Me.edXx_impegtot.Cursor = System.Windows.Forms.Cursors.Default
        Me.edXx_impegtot.Location = New System.Drawing.Point(116, 181)
        Me.edXx_impegtot.Name = "edXx_impegtot"
        Me.edXx_impegtot.NTSDbField = ""
        Me.edXx_impegtot.NTSFormat = "0"
        Me.edXx_impegtot.NTSForzaVisZoom = False
        Me.edXx_impegtot.NTSOldValue = ""
        Me.edXx_impegtot.Properties.Appearance.Options.UseTextOptions = True
        Me.edXx_impegtot.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edXx_impegtot.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edXx_impegtot.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edXx_impegtot.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edXx_impegtot.Properties.MaxLength = 65536
        Me.edXx_impegtot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edXx_impegtot.Size = New System.Drawing.Size(80, 20)
        Me.edXx_impegtot.TabIndex = 50
        '
        'edXx_vimpegtot
        '
        Me.edXx_vimpegtot.Cursor = System.Windows.Forms.Cursors.Default
        Me.edXx_vimpegtot.Location = New System.Drawing.Point(202, 181)
        Me.edXx_vimpegtot.Name = "edXx_vimpegtot"
        Me.edXx_vimpegtot.NTSDbField = ""
        Me.edXx_vimpegtot.NTSFormat = "0"
        Me.edXx_vimpegtot.NTSForzaVisZoom = False
        Me.edXx_vimpegtot.NTSOldValue = ""
        Me.edXx_vimpegtot.Properties.Appearance.Options.UseTextOptions = True
        Me.edXx_vimpegtot.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edXx_vimpegtot.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edXx_vimpegtot.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edXx_vimpegtot.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edXx_vimpegtot.Properties.MaxLength = 65536
        Me.edXx_vimpegtot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edXx_vimpegtot.Size = New System.Drawing.Size(110, 20)
        Me.edXx_vimpegtot.TabIndex = 52
        '
        'lbXx_impegtot
        '
        Me.lbXx_impegtot.AutoSize = True
        Me.lbXx_impegtot.BackColor = System.Drawing.Color.Transparent
        Me.lbXx_impegtot.Location = New System.Drawing.Point(9, 184)
        Me.lbXx_impegtot.Name = "lbXx_impegtot"
        Me.lbXx_impegtot.NTSDbField = ""
        Me.lbXx_impegtot.Size = New System.Drawing.Size(59, 13)
        Me.lbXx_impegtot.TabIndex = 51
        Me.lbXx_impegtot.Text = "Impegnato"
        Me.lbXx_impegtot.Tooltip = ""
        Me.lbXx_impegtot.UseMnemonic = False
        '
        'FRMMGHLAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(627, 361)
        Me.Controls.Add(Me.pnHlat)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.HelpContext = ""
        Me.Name = "FRMMGHLAT"
        Me.Text = "PROGRESSIVI TOTALI"
        CType(Me.NtsBarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnHlat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnHlat.ResumeLayout(False)
        Me.pnHlat.PerformLayout()
        CType(Me.edApx_dtulsca.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edApx_dtulcar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edXx_dispnet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edXx_dispesec.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edXx_disp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edApx_ultpre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edXx_costmed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edApx_peucos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edApx_ultcos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmEsist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmEsist.ResumeLayout(False)
        Me.fmEsist.PerformLayout()
        CType(Me.edApx_vqtalif.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edApx_vgiaini.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edXx_vimpegap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edXx_vimpeg.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edXx_vordinap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edXx_vordin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edApx_vprenot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edApx_qtalif.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edApx_giaini.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edXx_impegap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edXx_impeg.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edXx_ordinap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edXx_ordin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edApx_prenot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edApx_esist.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edXx_vordintot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edXx_ordintot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edXx_impegtot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edXx_vimpegtot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
