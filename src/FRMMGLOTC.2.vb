Imports DevExpress.XtraGrid.Columns

Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Imports NTSCore
Imports SytaVan.Cunstants
Imports SytaVan.CConst


Partial Public Class FRMMGLOTC
    Inherits SytaVan.FRM__CHIL

End Class
