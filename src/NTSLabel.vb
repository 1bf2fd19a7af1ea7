''' <summary>Label.</summary>
Public Class NTSLabel
    Inherits Label
    ''' <summary>
    ''' Stored as given; the label itself never binds it to data.
    ''' </summary>
    Public Property NTSDbField As String = ""
    Public Property Tooltip As String = ""
End Class
