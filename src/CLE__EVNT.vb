''' <summary>Controls a caller shares with the child form it opens; nothing is shared here.</summary>
Public Class CLE__EVNT
End Class
