''' <summary>Sends keys to the active window.</summary>
Public Class NTSSendKeys
    Public Shared Sub Send(ByVal nAttesa As Integer, ByVal strKeys As String)
        SendKeys.Send(strKeys)
    End Sub
End Class
