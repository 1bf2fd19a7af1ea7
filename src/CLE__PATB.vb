''' <summary>Zoom parameters: what the zoom filters on, and what it hands back.</summary>
Public Class CLE__PATB
    Public strTipo As String = ""
    Public strCodice As String = ""
    Public strDescr As String = ""
    Public strCodart As String = ""
    Public strFastZoom As String = ""
    Public nFase As Integer
    Public nMastro As Integer
    Public nTipologia As Integer
    Public lContoCF As Integer
    Public dImporto As Decimal
    Public oParam As Object
End Class
