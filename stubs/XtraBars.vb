' Stand-in for DevExpress.XtraBars (served by no registry here): a BarManager that shows its bars
' as WinForms tool strips, whose buttons raise ItemClick; item shortcuts work through the form's keys.
Imports System.ComponentModel

Namespace DevExpress.XtraBars

    ''' <summary>
    ''' Imitates DevExpress bars on WinForms tool strips: each item creates its ToolStripItem on
    ''' first use and mirrors its caption, image, hint, visibility and enabled state into it.
    ''' EndInit builds each bar's ToolStrip from its links and hosts it in the dock control of the
    ''' same side, or else on the form. Button clicks, and shortcut keys caught by a message filter,
    ''' reach PerformClick.
    ''' </summary>
    Public Enum BarDockStyle
        None
        Top
        Bottom
        Left
        Right
        Standalone
    End Enum

    Public Enum BarItemPaintStyle
        [Default]
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum

    Public Enum BarButtonStyle
        [Default]
        Check
        DropDown
    End Enum

    Public Enum BarLinkUserDefines
        None
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As BarItem
        ''' <summary>
        ''' The link argument is ignored and there is no Link property, unlike DevExpress, whose
        ''' ItemClickEventArgs also gives the clicked link.
        ''' </summary>
        Public Sub New(ByVal item As BarItem, ByVal link As Object)
            Me.Item = item
        End Sub
    End Class

    Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemClickEventArgs)

    Public Class BarShortcut
        Public ReadOnly Property Key As Keys
        Public Sub New(ByVal key As Keys)
            Me.Key = key
        End Sub
    End Class

    Public Class LinkPersistInfo
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean
        Public Sub New(ByVal item As BarItem, Optional ByVal beginGroup As Boolean = False)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub

        ''' <summary>
        ''' userDefine and visible are ignored here, so a link made with visible False still shows,
        ''' unlike DevExpress, which hides it.
        ''' </summary>
        Public Sub New(ByVal userDefine As BarLinkUserDefines, ByVal visible As Boolean, ByVal item As BarItem, ByVal beginGroup As Boolean)
            Me.New(item, beginGroup)
        End Sub
    End Class

    Public Class LinksInfo
        Inherits List(Of LinkPersistInfo)
    End Class

    Public Class BarDockControl
        Inherits Panel
        Public Sub New()
            Size = Size.Empty
        End Sub
    End Class

    Public Class BarItem
        Inherits Component
        Private _caption As String = ""
        Private _glyph As Image
        Private _visible As Boolean = True
        Private _enabled As Boolean = True
        Private _hint As String = ""
        Protected _tool As ToolStripItem

        Public Event ItemClick As ItemClickEventHandler

        Public Property Id As Integer
        Public Property Name As String
        Public Property ItemShortcut As BarShortcut

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                If _tool IsNot Nothing Then _tool.Text = value
            End Set
        End Property

        Public Property Hint As String
            Get
                Return _hint
            End Get
            Set(value As String)
                _hint = value
                If _tool IsNot Nothing Then _tool.ToolTipText = value
            End Set
        End Property

        Public Property Glyph As Image
            Get
                Return _glyph
            End Get
            Set(value As Image)
                _glyph = value
                If _tool IsNot Nothing Then _tool.Image = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If _tool IsNot Nothing Then _tool.Available = value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                If _tool IsNot Nothing Then _tool.Enabled = value
            End Set
        End Property

        ''' <summary>What a click on the item does: raises ItemClick when the item is enabled.</summary>
        Public Overridable Sub PerformClick()
            If _enabled Then RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me, Nothing))
        End Sub

        Protected Overridable Function CreateTool() As ToolStripItem
            Return New ToolStripButton()
        End Function

        Friend Function GetTool() As ToolStripItem
            If _tool Is Nothing Then
                _tool = CreateTool()
                _tool.Text = _caption
                _tool.Image = _glyph
                _tool.ToolTipText = _hint
                _tool.Available = _visible
                _tool.Enabled = _enabled
                _tool.Name = Name
                If TypeOf _tool IsNot ToolStripDropDownButton Then AddHandler _tool.Click, Sub() PerformClick()
            End If
            Return _tool
        End Function
    End Class

    Public Class BarButtonItem
        Inherits BarItem
        Private _down As Boolean

        Public Property ButtonStyle As BarButtonStyle

        Public Property Down As Boolean
            Get
                Return _down
            End Get
            Set(value As Boolean)
                _down = value
                If TypeOf _tool Is ToolStripButton Then CType(_tool, ToolStripButton).Checked = value
            End Set
        End Property

        ''' <summary>A check button changes its Down state before ItemClick is raised.</summary>
        Public Overrides Sub PerformClick()
            If Enabled AndAlso ButtonStyle = BarButtonStyle.Check Then Down = Not Down
            MyBase.PerformClick()
        End Sub
    End Class

    Public Class BarSubItem
        Inherits BarItem
        Public Property PaintStyle As BarItemPaintStyle
        Public ReadOnly Property LinksPersistInfo As New LinksInfo

        ''' <summary>
        ''' BeginGroup adds no separator in this drop-down, and links added after the first GetTool
        ''' never appear, unlike a DevExpress submenu, which shows both.
        ''' </summary>
        Protected Overrides Function CreateTool() As ToolStripItem
            Dim dd As New ToolStripDropDownButton()
            For Each l As LinkPersistInfo In LinksPersistInfo
                dd.DropDownItems.Add(l.Item.GetTool())
            Next
            Return dd
        End Function
    End Class

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean
        Public Property DisableClose As Boolean
        Public Property DrawDragBorder As Boolean
        Public Property UseWholeRow As Boolean
    End Class

    Public Class Bar
        Public Property BarName As String
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle
        Public Property Text As String
        Public ReadOnly Property OptionsBar As New BarOptions
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public ReadOnly Property ToolStrip As New ToolStrip With {.LayoutStyle = ToolStripLayoutStyle.Flow}

        Friend Sub Build()
            ToolStrip.Items.Clear()
            For Each l As LinkPersistInfo In LinksPersistInfo
                If l.BeginGroup Then ToolStrip.Items.Add(New ToolStripSeparator())
                ToolStrip.Items.Add(l.Item.GetTool())
            Next
        End Sub
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize, IMessageFilter
        Private _form As Control

        Public Property AllowCustomization As Boolean
        Public Property MaxItemId As Integer
        Public ReadOnly Property Bars As New List(Of Bar)
        Public ReadOnly Property Items As New List(Of BarItem)
        Public ReadOnly Property DockControls As New List(Of BarDockControl)

        Public Property Form As Control
            Get
                Return _form
            End Get
            Set(value As Control)
                _form = value
                If TypeOf value Is Form Then
                    Application.AddMessageFilter(Me)
                    AddHandler value.Disposed, Sub() Application.RemoveMessageFilter(Me)
                End If
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>Puts each bar, as a tool strip, in the dock control on its side.</summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Dim lati() As DockStyle = {DockStyle.Top, DockStyle.Bottom, DockStyle.Left, DockStyle.Right}
            For i As Integer = 0 To DockControls.Count - 1
                If DockControls(i).Dock = DockStyle.None Then DockControls(i).Dock = lati(i Mod 4)
                If DockControls(i).Dock = DockStyle.Left OrElse DockControls(i).Dock = DockStyle.Right Then DockControls(i).Width = 0 Else DockControls(i).Height = 0
            Next
            For Each b As Bar In Bars
                b.Build()
                Dim host As Control = DockControls.FirstOrDefault(Function(d) d.Dock.ToString() = b.DockStyle.ToString())
                If host Is Nothing Then host = _form
                If host Is Nothing Then Continue For
                b.ToolStrip.Dock = If(host Is _form, DockStyle.Top, DockStyle.Fill)
                host.Controls.Add(b.ToolStrip)
                If host IsNot _form Then
                    host.Height = Math.Max(host.Height, b.ToolStrip.PreferredSize.Height)
                    ' A bar longer than the form wraps onto more rows: its side grows to show them.
                    Dim ts As ToolStrip = b.ToolStrip, lato As Control = host
                    AddHandler ts.Layout, Sub()
                                              Dim h As Integer = ts.Items.Cast(Of ToolStripItem).Where(Function(i) i.Available).Select(Function(i) i.Bounds.Bottom + i.Margin.Bottom).DefaultIfEmpty(0).Max() + ts.Padding.Bottom
                                              If h > 0 AndAlso lato.Height <> h Then lato.Height = h
                                          End Sub
                End If
            Next
        End Sub

        ''' <summary>A key pressed anywhere on the form, a grid cell's editor too, runs the item whose shortcut it is.</summary>
        Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Const WM_KEYDOWN As Integer = &H100
            If m.Msg <> WM_KEYDOWN OrElse _form Is Nothing OrElse Control.FromHandle(m.HWnd)?.FindForm() IsNot _form Then Return False
            Dim k As Keys = CType(m.WParam.ToInt32(), Keys) Or Control.ModifierKeys
            For Each it As BarItem In Items
                If it.ItemShortcut IsNot Nothing AndAlso it.ItemShortcut.Key = k AndAlso it.Visible AndAlso it.Enabled Then
                    it.PerformClick()
                    Return True
                End If
            Next
            Return False
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraBars.Utils
End Namespace
