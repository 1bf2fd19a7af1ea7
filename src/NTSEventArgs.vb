''' <summary>What an entity raises to its form: a message of a kind, and the answer it gets.</summary>
Public Class NTSEventArgs
    Inherits EventArgs
    Public Const TipoErrore As String = "ERR"
    Public Const TipoInfo As String = "INFO"
    Public Const TipoDomanda As String = "YESNO"

    Public ClassType As String
    Public Message As String
    Public RetValue As String = ""

    Public Sub New(ByVal strClassType As String, ByVal strMessage As String)
        ClassType = strClassType
        Message = strMessage
    End Sub
End Class
