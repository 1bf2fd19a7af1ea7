''' <summary>The grid.</summary>
Public Class NTSGrid
    Inherits DevExpress.XtraGrid.GridControl
End Class
