''' <summary>Panel.</summary>
Public Class NTSPanel
    Inherits DevExpress.XtraEditors.PanelControl
    ''' <summary>
    ''' Stored flag; the panel's own code never reads it.
    ''' </summary>
    Public Property NTSActiveTrasparency As Boolean
End Class
