''' <summary>A toolbar menu of buttons, whose image can come from a file.</summary>
Public Class NTSBarSubItem
    Inherits DevExpress.XtraBars.BarSubItem

    Public WriteOnly Property GlyphPath As String
        Set(value As String)
            Glyph = Image.FromFile(value)
        End Set
    End Property
End Class
