''' <summary>Call parameters that a program hands to the child form it opens.</summary>
Public Class CLE__CLDP
    Public Ditta As String = ""
    Public strNomProg As String = ""
    Public strParam As String = ""
    Public strPar1 As String = ""
    Public strPar2 As String = ""
    Public strPar3 As String = ""
    Public strPar4 As String = ""
    Public strPar5 As String = ""
    Public dPar1 As Decimal
    Public dPar2 As Decimal
    Public dPar3 As Decimal
    Public dPar4 As Decimal
    Public bPar1 As Boolean
End Class
