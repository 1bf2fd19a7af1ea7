''' <summary>A toolbar.</summary>
Public Class NTSBar
    Inherits DevExpress.XtraBars.Bar

    ''' <summary>Each button's tooltip: its caption, with its shortcut key.</summary>
    Public Sub NTSSetToolTip()
        For Each l As DevExpress.XtraBars.LinkPersistInfo In LinksPersistInfo
            Dim it As DevExpress.XtraBars.BarItem = l.Item
            it.Hint = it.Caption & If(it.ItemShortcut Is Nothing, "", " (" & it.ItemShortcut.Key.ToString & ")")
        Next
    End Sub
End Class
