''' <summary>Date text box.</summary>
Public Class NTSTextBoxData
    Inherits NTSTextBox

    Public bAmmettiVuoto As Boolean

    Public Sub New()
        ' Short date format for the binding, set before NTSBind reads NTSFormat.
        NTSFormat = "d"
    End Sub

    Public Sub NTSSetParam(ByVal Menu As CLE__MENU, ByVal strCaption As String, Optional ByVal bVuoto As Boolean = False)
        bAmmettiVuoto = bVuoto
    End Sub
End Class
