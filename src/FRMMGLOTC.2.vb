Imports DevExpress.XtraGrid.Columns

Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors



Partial Public Class FRMMGLOTC
    Inherits SytaVan.FRM__CHIL

End Class
