''' <summary>A toolbar button whose image can come from a file.</summary>
Public Class NTSBarButtonItem
    Inherits DevExpress.XtraBars.BarButtonItem

    ''' <summary>The image file of the button (blank: none, as the designers set it); a file that can't be read throws.</summary>
    Public WriteOnly Property GlyphPath As String
        Set(value As String)
            If value <> "" Then Glyph = Image.FromFile(value)
        End Set
    End Property
End Class
