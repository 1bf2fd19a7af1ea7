''' <summary>The form's bar manager.</summary>
Public Class NTSBarManager
    Inherits DevExpress.XtraBars.BarManager
End Class
