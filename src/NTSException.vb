''' <summary>An error already handled and described, thrown on to the caller.</summary>
Public Class NTSException
    Inherits Exception

    Public Sub New(ByVal strMessage As String)
        MyBase.New(strMessage)
    End Sub
End Class
