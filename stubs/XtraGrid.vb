' Stand-in for DevExpress.XtraGrid (served by no registry here): a GridControl that shows its view's
' rows in a DataGridView, and a GridView that keeps the focused row and column, the editing, the
' new-item row, and raises the focus and leave-row events.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    ''' <summary>
    ''' Imitates the DevExpress grid on a DataGridView in virtual mode: setting MainView hooks the
    ''' view to the grid's value, formatting and current-cell events, and the view follows
    ''' DataSource through a BindingSource. Cells read and write DataRowView fields by FieldName,
    ''' typed text converted to the DataColumn's type. An allowed new-item row is one extra grid row
    ''' after the bound ones; its DataRow is added on the first value or by FocusNewItemRow and
    ''' dropped if left untouched. The _building flag keeps the view's moves out of its handlers;
    ''' RaiseFocusEvents compares the focus with _prevRow and _prevCol before raising change events.
    ''' </summary>
    Public Enum ColumnFilterMode
        Value
        DisplayText
    End Enum

    Public Class GridEmbeddedNavigator
        Public Property Name As String
    End Class

    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize

        Public Const NewItemRowHandle As Integer = -2147483647
        Public ReadOnly Grid As New DataGridView
        Private _dataSource As Object
        Private _mainView As BaseView

        Public ReadOnly Property EmbeddedNavigator As New GridEmbeddedNavigator
        Public ReadOnly Property ViewCollection As New List(Of BaseView)

        Public Sub New()
            Grid.Dock = DockStyle.Fill
            Grid.AutoGenerateColumns = False
            Grid.MultiSelect = False
            Grid.SelectionMode = DataGridViewSelectionMode.CellSelect
            Grid.RowHeadersWidth = 24
            Controls.Add(Grid)
        End Sub

        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(value As BaseView)
                _mainView = value
                If value IsNot Nothing Then value.Attach(Me)
            End Set
        End Property

        Public ReadOnly Property DefaultView As BaseView
            Get
                Return _mainView
            End Get
        End Property

        ''' <summary>The rows shown: a BindingSource, a DataTable or a DataView.</summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                If _mainView IsNot Nothing Then _mainView.Bind(value)
            End Set
        End Property

        ''' <summary>True when the grid holds the focus, or is the control its form has active.</summary>
        Public Shadows ReadOnly Property Focused As Boolean
            Get
                If ContainsFocus Then Return True
                Dim f As Form = FindForm()
                Dim a As Control = If(f Is Nothing, Nothing, f.ActiveControl)
                While a IsNot Nothing
                    If a Is Me Then Return True
                    a = a.Parent
                End While
                Return False
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property [ReadOnly] As Boolean
        ''' <summary>
        ''' AllowSort is only stored: RefreshColumns makes every grid column NotSortable, unlike
        ''' DevExpress, where a header click sorts a column by default.
        ''' </summary>
        Public Property AllowSort As DefaultBoolean
    End Class

    Public Class OptionsColumnFilter
        Public Property AllowFilter As Boolean = True
    End Class

    Public Class GridColumn
        Inherits Component
        Private _visible As Boolean
        Private _caption As String = ""
        Public Property View As GridView

        Public Property Name As String = ""
        Public Property FieldName As String = ""
        ''' <summary>
        ''' VisibleIndex and Visible are kept apart here: a column with Visible True and
        ''' VisibleIndex -1 still shows, placed last, and one with VisibleIndex 2 but Visible False
        ''' stays hidden, whereas in DevExpress the two follow each other and VisibleIndex -1 hides
        ''' the column.
        ''' </summary>
        Public Property VisibleIndex As Integer = -1
        Public Property FilterMode As ColumnFilterMode
        ''' <summary>
        ''' RefreshColumns never copies AppearanceCell into the grid column's style, so it changes
        ''' nothing on screen, unlike DevExpress, which paints the cells with it.
        ''' </summary>
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property OptionsFilter As New OptionsColumnFilter
        ''' <summary>Display format of the cells (a .NET format string).</summary>
        Public Property DisplayFormat As String = ""
        ''' <summary>Values offered as a list: a table with the display and value members.</summary>
        Public Property ComboSource As DataTable
        Public Property ComboDisplayMember As String
        Public Property ComboValueMember As String
        Public Property MaxLength As Integer

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                If View IsNot Nothing Then View.RefreshColumns()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If View IsNot Nothing Then View.RefreshColumns()
            End Set
        End Property

        ''' <summary>Whether the focus may rest on the column's cells.</summary>
        Public Overridable ReadOnly Property CanFocus As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overridable ReadOnly Property CanEdit As Boolean
            Get
                Return OptionsColumn.AllowEdit AndAlso Not OptionsColumn.ReadOnly
            End Get
        End Property
    End Class

    Public Class GridColumnCollection
        Inherits List(Of GridColumn)
        Private ReadOnly _view As GridView

        Public Sub New(ByVal view As GridView)
            _view = view
        End Sub

        Public Overloads Sub AddRange(ByVal cols As GridColumn())
            For Each c As GridColumn In cols
                c.View = _view
                Add(c)
            Next
            _view.RefreshColumns()
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As GridColumn
            Get
                ' Matches Name as well as FieldName, ignoring case; DevExpress's string indexer
                ' looks a column up by its field name.
                Return Me.FirstOrDefault(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(c.FieldName, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Enum ShowFilterPanelMode
        [Default]
        ShowAlways
        Never
    End Enum

    Public Class RowAllowEventArgs
        Inherits EventArgs
        Public Property Allow As Boolean = True
        Public ReadOnly Property RowHandle As Integer
        Public Sub New(ByVal rowHandle As Integer, ByVal allow As Boolean)
            Me.RowHandle = rowHandle
            Me.Allow = allow
        End Sub
    End Class

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
        Public Sub New(ByVal prev As Integer, ByVal focused As Integer)
            PrevFocusedRowHandle = prev
            FocusedRowHandle = focused
        End Sub
    End Class

    Public Class FocusedColumnChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevFocusedColumn As GridColumn
        Public ReadOnly Property FocusedColumn As GridColumn
        Public Sub New(ByVal prev As GridColumn, ByVal focused As GridColumn)
            PrevFocusedColumn = prev
            FocusedColumn = focused
        End Sub
    End Class

    Public Delegate Sub RowAllowEventHandler(ByVal sender As Object, ByVal e As RowAllowEventArgs)
    Public Delegate Sub FocusedRowChangedEventHandler(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs)
    Public Delegate Sub FocusedColumnChangedEventHandler(ByVal sender As Object, ByVal e As FocusedColumnChangedEventArgs)

    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Public Property Name As String
        Friend MustOverride Sub Attach(ByVal grid As GridControl)
        Friend MustOverride Sub Bind(ByVal dataSource As Object)
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum NewItemRowPosition
        None
        Top
        Bottom
    End Enum

    Public Enum GroupFooterShowMode
        Hidden
        VisibleIfExpanded
        VisibleAlways
    End Enum

    Public Class OptionsView
        Public Property ColumnAutoWidth As Boolean
        Public Property EnableAppearanceEvenRow As Boolean
        ''' <summary>
        ''' Top is treated as Bottom here: any position other than None puts the new-item row after
        ''' the bound rows, whereas DevExpress shows it above them for Top.
        ''' </summary>
        Public Property NewItemRowPosition As NewItemRowPosition
        Public Property ShowFilterPanelMode As ShowFilterPanelMode
        ''' <summary>
        ''' Only stored: no group panel is ever drawn, unlike DevExpress, which shows one above the
        ''' rows when this is True.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean
    End Class

    Public Class OptionsCustomization
        Public Property AllowRowSizing As Boolean
    End Class

    Public Class OptionsFilter
        Public Property AllowFilterEditor As Boolean
    End Class

    Public Class OptionsNavigation
        ''' <summary>
        ''' Only stored: Enter keeps the DataGridView's own move down a row, whereas in DevExpress
        ''' EnterMoveNextColumn True sends Enter to the next column.
        ''' </summary>
        Public Property EnterMoveNextColumn As Boolean
        Public Property UseTabKey As Boolean
    End Class

    Public Class OptionsSelection
        Public Property EnableAppearanceFocusedRow As Boolean
    End Class

    ''' <summary>
    ''' The rows of the bound source, shown by the grid in virtual mode, with a new-item row at the
    ''' bottom. A value typed there adds the row; the row stays the new-item row until it is left.
    ''' Leaving a changed row raises BeforeLeaveRow, which may keep the focus on it.
    ''' </summary>
    Public Class GridView
        Inherits BaseView
        Private _grid As GridControl
        Private _bs As BindingSource
        Private _enabled As Boolean = True
        Private _prevRow As Integer = Integer.MinValue
        Private _prevCol As GridColumn
        Private _building As Boolean
        Private _riga As Integer = -1
        Private _nuova As DataRow
        Private _nuovaToccata As Boolean

        Public Property ActiveFilterEnabled As Boolean
        Public Property CustomizationFormBounds As Rectangle
        Public Property GroupFooterShowMode As GroupFooterShowMode
        Public Property MinRowHeight As Integer
        ''' <summary>
        ''' Only stored: the DataGridView rows keep their own height, unlike DevExpress, which sizes
        ''' the rows by RowHeight.
        ''' </summary>
        Public Property RowHeight As Integer
        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property OptionsView As New OptionsView
        Public ReadOnly Property OptionsCustomization As New OptionsCustomization
        Public ReadOnly Property OptionsFilter As New OptionsFilter
        Public ReadOnly Property OptionsNavigation As New OptionsNavigation
        Public ReadOnly Property OptionsSelection As New OptionsSelection

        ''' <summary>Raised when a changed row is about to be left; Allow = False keeps it.</summary>
        Public Event BeforeLeaveRow As RowAllowEventHandler
        Public Event FocusedRowChanged As FocusedRowChangedEventHandler
        Public Event FocusedColumnChanged As FocusedColumnChangedEventHandler

        Public Sub New()
            Columns = New GridColumnCollection(Me)
        End Sub

        Public Property GridControl As GridControl
            Get
                Return _grid
            End Get
            Set(value As GridControl)
                Attach(value)
            End Set
        End Property

        ''' <summary>Whether rows may be added through the new-item row.</summary>
        Public Overridable ReadOnly Property AllowNewItemRow As Boolean
            Get
                Return OptionsView.NewItemRowPosition <> NewItemRowPosition.None
            End Get
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                RefreshColumns()
            End Set
        End Property

        Friend Overrides Sub Attach(ByVal grid As GridControl)
            If grid Is _grid OrElse grid Is Nothing Then Return
            _grid = grid
            Dim g As DataGridView = grid.Grid
            g.VirtualMode = True
            g.AllowUserToAddRows = False
            g.AllowUserToDeleteRows = False
            AddHandler g.CellValueNeeded, AddressOf Grid_CellValueNeeded
            AddHandler g.CellValuePushed, AddressOf Grid_CellValuePushed
            AddHandler g.CellFormatting, AddressOf Grid_CellFormatting
            AddHandler g.CurrentCellChanged, AddressOf Grid_CurrentCellChanged
            AddHandler g.DataError, Sub(s, e) e.ThrowException = False
            RefreshColumns()
        End Sub

        Friend Overrides Sub Bind(ByVal dataSource As Object)
            If _grid Is Nothing Then Return
            If _bs IsNot Nothing Then
                RemoveHandler _bs.ListChanged, AddressOf Bs_ListChanged
                RemoveHandler _bs.PositionChanged, AddressOf Bs_PositionChanged
            End If
            _bs = TryCast(dataSource, BindingSource)
            If _bs Is Nothing AndAlso dataSource IsNot Nothing Then _bs = New BindingSource(dataSource, "")
            _nuova = Nothing
            If _bs IsNot Nothing Then
                AddHandler _bs.ListChanged, AddressOf Bs_ListChanged
                AddHandler _bs.PositionChanged, AddressOf Bs_PositionChanged
            End If
            RefreshColumns()
            AggiornaRighe()
            RaiseFocusEvents()
        End Sub

        Protected ReadOnly Property Binding As BindingSource
            Get
                Return _bs
            End Get
        End Property

        ''' <summary>Index of the grid row that stands for the new-item row (-1: none).</summary>
        Private ReadOnly Property RigaNuovoElemento As Integer
            Get
                If _bs Is Nothing OrElse Not (_enabled AndAlso AllowNewItemRow) Then Return -1
                Return _bs.Count
            End Get
        End Property

        ''' <summary>The grid's rows follow the bound ones; the focus follows the position.</summary>
        Private Sub AggiornaRighe()
            If _grid Is Nothing Then Return
            Dim g As DataGridView = _grid.Grid
            Dim b As Boolean = _building
            _building = True
            Try
                Dim n As Integer = If(_bs Is Nothing, 0, _bs.Count) + If(RigaNuovoElemento >= 0, 1, 0)
                If g.RowCount <> n Then g.RowCount = n
                If _nuova IsNot Nothing AndAlso (_nuova.RowState = DataRowState.Detached OrElse _nuova.RowState = DataRowState.Deleted) Then _nuova = Nothing
                g.Invalidate()
            Finally
                _building = b
            End Try
            If _riga <> RigaNuovoElemento OrElse _riga < 0 Then Bs_PositionChanged(Nothing, EventArgs.Empty)
        End Sub

        Private Sub Bs_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs)
            ' A value the program writes into the new row counts as a change, as a typed one does.
            If Not _building AndAlso e.ListChangedType = System.ComponentModel.ListChangedType.ItemChanged AndAlso _nuova IsNot Nothing AndAlso RigaVista(e.NewIndex)?.Row Is _nuova Then _nuovaToccata = True
            If e.ListChangedType = System.ComponentModel.ListChangedType.ItemChanged AndAlso _grid IsNot Nothing AndAlso e.NewIndex < _grid.Grid.RowCount Then
                _grid.Grid.InvalidateRow(e.NewIndex)
            Else
                AggiornaRighe()
            End If
        End Sub

        Private Sub Bs_PositionChanged(ByVal sender As Object, ByVal e As EventArgs)
            If _grid Is Nothing OrElse _bs Is Nothing OrElse _building Then Return
            If _riga = RigaNuovoElemento AndAlso _riga >= 0 Then Return
            SpostaCella(_bs.Position, -1)
            RaiseFocusEvents()
        End Sub

        ''' <summary>Puts the grid's current cell on the row (and column), without the leave-row checks.</summary>
        Private Sub SpostaCella(ByVal nRiga As Integer, ByVal nCol As Integer)
            Dim g As DataGridView = _grid.Grid
            Dim b As Boolean = _building
            _building = True
            Try
                If nRiga < 0 OrElse nRiga >= g.RowCount Then
                    _riga = -1
                    If g.RowCount = 0 Then g.CurrentCell = Nothing
                    Return
                End If
                If nCol < 0 Then nCol = If(g.CurrentCell IsNot Nothing, g.CurrentCell.ColumnIndex, If(g.Columns.GetFirstColumn(DataGridViewElementStates.Visible)?.Index, -1))
                If nCol < 0 OrElse Not g.Columns(nCol).Visible Then nCol = If(g.Columns.GetFirstColumn(DataGridViewElementStates.Visible)?.Index, -1)
                If nCol >= 0 Then g.CurrentCell = g.Rows(nRiga).Cells(nCol)
                _riga = nRiga
                If nRiga < _bs.Count AndAlso _bs.Position <> nRiga Then _bs.Position = nRiga
            Finally
                _building = b
            End Try
        End Sub

        ''' <summary>The column given or, when it takes no focus, the next one that does (the one before, moving left).</summary>
        Private Function ColonnaConFuoco(ByVal nCol As Integer) As Integer
            If nCol < 0 OrElse Colonna(nCol).CanFocus Then Return nCol
            Dim g As DataGridView = _grid.Grid
            Dim aCol As List(Of DataGridViewColumn) = g.Columns.Cast(Of DataGridViewColumn).Where(Function(x) x.Visible AndAlso Colonna(x.Index).CanFocus).OrderBy(Function(x) x.DisplayIndex).ToList()
            Dim nPos As Integer = g.Columns(nCol).DisplayIndex
            Dim bIndietro As Boolean = ColonnaGriglia(_prevCol) IsNot Nothing AndAlso ColonnaGriglia(_prevCol).DisplayIndex > nPos
            Dim dc As DataGridViewColumn = If(bIndietro, aCol.LastOrDefault(Function(x) x.DisplayIndex < nPos), aCol.FirstOrDefault(Function(x) x.DisplayIndex > nPos))
            If dc Is Nothing Then dc = If(bIndietro, aCol.FirstOrDefault(), aCol.LastOrDefault())
            Return If(dc Is Nothing, nCol, dc.Index)
        End Function

        ''' <summary>
        ''' Gives each view column its grid column (a list of values for a column that has one) and
        ''' brings caption, format, visibility, editing and order up to date.
        ''' </summary>
        Public Sub RefreshColumns()
            If _grid Is Nothing OrElse _building Then Return
            _building = True
            Try
                Dim g As DataGridView = _grid.Grid
                For Each c As GridColumn In Columns
                    Dim dc As DataGridViewColumn = ColonnaGriglia(c)
                    If dc Is Nothing Then
                        dc = New DataGridViewTextBoxColumn With {.Tag = c, .SortMode = DataGridViewColumnSortMode.NotSortable, .CellTemplate = New CellaTesto}
                        g.Columns.Add(dc)
                    End If
                    If dc.Name <> c.Name Then dc.Name = c.Name
                    If c.MaxLength > 0 Then CType(dc, DataGridViewTextBoxColumn).MaxInputLength = c.MaxLength
                    If dc.HeaderText <> c.Caption Then dc.HeaderText = c.Caption
                    If dc.ReadOnly = (_enabled AndAlso c.CanEdit) Then dc.ReadOnly = Not dc.ReadOnly
                    If dc.DefaultCellStyle.Format <> c.DisplayFormat Then dc.DefaultCellStyle.Format = c.DisplayFormat
                    If dc.Visible <> c.Visible Then dc.Visible = c.Visible
                Next
                ' Mono sorts the columns again after each DisplayIndex set, and two columns with the same
                ' index may come out either way: so each column in turn goes to the end, past every other.
                Dim aOrdine As List(Of GridColumn) = Columns.OrderBy(Function(x) If(x.Visible AndAlso x.VisibleIndex >= 0, x.VisibleIndex, Integer.MaxValue)).ToList()
                If Not aOrdine.Select(Function(x) ColonnaGriglia(x).DisplayIndex).SequenceEqual(Enumerable.Range(0, aOrdine.Count)) Then
                    For Each c As GridColumn In aOrdine
                        ColonnaGriglia(c).DisplayIndex = g.Columns.Count
                    Next
                End If
            Finally
                _building = False
            End Try
            AggiornaRighe()
            Dim cc As DataGridViewCell = _grid.Grid.CurrentCell
            If cc IsNot Nothing AndAlso ColonnaConFuoco(cc.ColumnIndex) <> cc.ColumnIndex Then RaiseFocusEvents()
        End Sub

        Private Function Colonna(ByVal nCol As Integer) As GridColumn
            Return CType(_grid.Grid.Columns(nCol).Tag, GridColumn)
        End Function

        ''' <summary>The grid's column that shows the view column (Nothing before the view is on a grid).</summary>
        Private Function ColonnaGriglia(ByVal c As GridColumn) As DataGridViewColumn
            If _grid Is Nothing OrElse c Is Nothing Then Return Nothing
            Return _grid.Grid.Columns.Cast(Of DataGridViewColumn).FirstOrDefault(Function(x) x.Tag Is c)
        End Function

        Private Function RigaVista(ByVal nRiga As Integer) As DataRowView
            If _bs Is Nothing OrElse nRiga < 0 OrElse nRiga >= _bs.Count Then Return Nothing
            Return TryCast(_bs(nRiga), DataRowView)
        End Function

        Private Sub Grid_CellValueNeeded(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs)
            Dim drv As DataRowView = RigaVista(e.RowIndex)
            Dim c As GridColumn = Colonna(e.ColumnIndex)
            If drv Is Nothing OrElse c Is Nothing OrElse Not drv.Row.Table.Columns.Contains(c.FieldName) Then Return
            Dim v As Object = drv(c.FieldName)
            e.Value = If(IsDBNull(v), Nothing, v)
        End Sub

        ''' <summary>A column with a list of values shows the description of the code.</summary>
        Private Sub Grid_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
            Dim c As GridColumn = Colonna(e.ColumnIndex)
            If c Is Nothing OrElse c.ComboSource Is Nothing OrElse e.Value Is Nothing Then Return
            For Each dr As DataRow In c.ComboSource.Rows
                If dr(c.ComboValueMember).ToString() = e.Value.ToString() Then
                    e.Value = dr(c.ComboDisplayMember)
                    e.FormattingApplied = True
                    Exit For
                End If
            Next
        End Sub

        ''' <summary>The text typed goes into the row as its column's data; text that can't be read is refused.</summary>
        Private Sub Grid_CellValuePushed(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs)
            Dim c As GridColumn = Colonna(e.ColumnIndex)
            If c Is Nothing Then Return
            Dim v As Object = e.Value
            If c.ComboSource IsNot Nothing AndAlso v IsNot Nothing Then
                For Each dr As DataRow In c.ComboSource.Rows
                    If dr(c.ComboDisplayMember).ToString() = v.ToString() Then v = dr(c.ComboValueMember)
                Next
            End If
            Try
                v = Converti(c, v)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException OrElse TypeOf ex Is InvalidCastException
                ValoreNonValido(c)
                Return
            End Try
            If ValoreAmmesso(c, v) Then ScriviCella(e.RowIndex, c, v)
        End Sub

        ''' <summary>A cell that hands on the text typed as it is: the view reads it as its column's data.</summary>
        Private Class CellaTesto
            Inherits DataGridViewTextBoxCell
            Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As TypeConverter, ByVal valueTypeConverter As TypeConverter) As Object
                Return formattedValue
            End Function
        End Class

        ''' <summary>Whether a value typed in the column may go into the row.</summary>
        Protected Overridable Function ValoreAmmesso(ByVal column As GridColumn, ByVal value As Object) As Boolean
            Return True
        End Function

        ''' <summary>Text typed in the column can't be read as its data: the cell keeps its value.</summary>
        Protected Overridable Sub ValoreNonValido(ByVal column As GridColumn)
        End Sub

        ''' <summary>The value (typed text as it is) as the column's data: an emptied cell is null.</summary>
        Private Function Converti(ByVal c As GridColumn, ByVal v As Object) As Object
            Dim dv As DataView = TryCast(_bs?.List, DataView)
            Dim dc As DataColumn = If(dv Is Nothing, Nothing, dv.Table.Columns(c.FieldName))
            If dc Is Nothing Then Return v
            If v Is Nothing OrElse IsDBNull(v) OrElse (TypeOf v Is String AndAlso CStr(v).Trim = "" AndAlso dc.DataType IsNot GetType(String)) Then Return DBNull.Value
            ' A number is read with the group separators it is shown with.
            If TypeOf v Is String AndAlso Type.GetTypeCode(dc.DataType) >= TypeCode.Int16 AndAlso Type.GetTypeCode(dc.DataType) <= TypeCode.Decimal Then v = Decimal.Parse(CStr(v), Globalization.NumberStyles.Number)
            If dc.DataType IsNot v.GetType() Then Return Convert.ChangeType(v, dc.DataType)
            Return v
        End Function

        ''' <summary>Writes a value, already of the column's data type, into the row (on the new-item row, the row is added first).</summary>
        Private Sub ScriviCella(ByVal nRiga As Integer, ByVal c As GridColumn, ByVal v As Object)
            Dim drv As DataRowView = RigaVista(nRiga)
            Dim b As Boolean = _building
            _building = True
            Try
                If drv Is Nothing Then
                    If nRiga <> RigaNuovoElemento OrElse nRiga < 0 Then Return
                    drv = CType(_bs.AddNew(), DataRowView)
                    drv.EndEdit()
                    _nuova = drv.Row
                    nRiga = _bs.IndexOf(drv)
                End If
                If drv.Row Is _nuova Then _nuovaToccata = True
                If Not drv.Row.Table.Columns.Contains(c.FieldName) Then Return
                drv.BeginEdit()
                drv(c.FieldName) = v
                drv.EndEdit()
                _riga = nRiga
                If _bs.Position <> nRiga Then _bs.Position = nRiga
            Finally
                _building = b
            End Try
            AggiornaRighe()
            If _grid.Grid.CurrentCell IsNot Nothing AndAlso _grid.Grid.CurrentCell.RowIndex <> _riga Then SpostaCella(_riga, _grid.Grid.CurrentCell.ColumnIndex)
            _grid.Grid.InvalidateRow(_riga)
        End Sub

        Public ReadOnly Property FocusedRowHandle As Integer
            Get
                If _grid Is Nothing OrElse _bs Is Nothing Then Return -1
                If _riga >= 0 AndAlso _riga = RigaNuovoElemento Then Return GridControl.NewItemRowHandle
                Dim drv As DataRowView = RigaVista(_riga)
                If drv IsNot Nothing AndAlso drv.Row Is _nuova Then Return GridControl.NewItemRowHandle
                Return _riga
            End Get
        End Property

        Public Property FocusedColumn As GridColumn
            Get
                If _grid Is Nothing OrElse _grid.Grid.CurrentCell Is Nothing Then Return If(_prevCol, Columns.FirstOrDefault(Function(c) c.Visible))
                Return Colonna(_grid.Grid.CurrentCell.ColumnIndex)
            End Get
            Set(value As GridColumn)
                If ColonnaGriglia(value) Is Nothing Then Return
                If _riga < 0 Then
                    _prevCol = value
                    Return
                End If
                SpostaCella(_riga, ColonnaGriglia(value).Index)
                RaiseFocusEvents()
            End Set
        End Property

        ''' <summary>The row at the handle; on the new-item row, its row once it was added.</summary>
        Public Function GetDataRow(ByVal rowHandle As Integer) As DataRow
            If rowHandle = GridControl.NewItemRowHandle Then Return _nuova
            Dim drv As DataRowView = RigaVista(rowHandle)
            Return If(drv Is Nothing, Nothing, drv.Row)
        End Function

        Public Function GetFocusedDataRow() As DataRow
            Return GetDataRow(FocusedRowHandle)
        End Function

        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal fieldName As String) As Object
            Dim dr As DataRow = GetDataRow(rowHandle)
            If dr Is Nothing OrElse Not dr.Table.Columns.Contains(fieldName) Then Return Nothing
            Return dr(fieldName)
        End Function

        ''' <summary>The value in the focused cell, as it stands in its editor.</summary>
        Public ReadOnly Property EditingValue As Object
            Get
                If _grid Is Nothing OrElse _grid.Grid.CurrentCell Is Nothing Then Return Nothing
                If _grid.Grid.IsCurrentCellInEditMode Then Return _grid.Grid.CurrentCell.EditedFormattedValue
                Dim c As GridColumn = FocusedColumn
                Return If(c Is Nothing, Nothing, GetRowCellValue(FocusedRowHandle, c.FieldName))
            End Get
        End Property

        Public ReadOnly Property ActiveEditor As Control
            Get
                If _grid Is Nothing Then Return Nothing
                Return _grid.Grid.EditingControl
            End Get
        End Property

        Public Sub ShowEditorByMouse()
            ShowEditor()
        End Sub

        Public Sub ShowEditor()
            If _grid IsNot Nothing AndAlso _grid.Grid.CurrentCell IsNot Nothing Then _grid.Grid.BeginEdit(True)
        End Sub

        ''' <summary>Writes the editor's value into the row.</summary>
        Public Sub CloseEditor()
            If _grid Is Nothing Then Return
            If _grid.Grid.IsCurrentCellInEditMode Then _grid.Grid.EndEdit()
        End Sub

        Public Sub SetFocusedRowCellValue(ByVal column As GridColumn, ByVal value As Object)
            If _grid Is Nothing OrElse _bs Is Nothing OrElse column Is Nothing Then Return
            CloseEditor()
            If _riga < 0 Then FocusNewItemRow()
            ScriviCella(_riga, column, Converti(column, value))
        End Sub

        ''' <summary>
        ''' Moves the focus to the new-item row at the bottom (to the column, when given), then adds its
        ''' row with the source's defaults. A new row left untouched is dropped.
        ''' </summary>
        Public Sub FocusNewItemRow(Optional ByVal column As GridColumn = Nothing)
            If _grid Is Nothing OrElse RigaNuovoElemento < 0 Then Return
            CloseEditor()
            If Not LasciaRiga() Then Return
            ScartaNuovaIntatta()
            _nuova = Nothing
            Dim nCol As Integer = If(ColonnaGriglia(column) Is Nothing, -1, ColonnaGriglia(column).Index)
            SpostaCella(RigaNuovoElemento, nCol)
            RaiseFocusEvents()
            Dim b As Boolean = _building
            _building = True
            Try
                Dim drv As DataRowView = CType(_bs.AddNew(), DataRowView)
                drv.EndEdit()
                _nuova = drv.Row
                _nuovaToccata = False
                _riga = _bs.IndexOf(drv)
                If _bs.Position <> _riga Then _bs.Position = _riga
            Finally
                _building = b
            End Try
            AggiornaRighe()
            SpostaCella(_riga, nCol)
        End Sub

        ''' <summary>Closes the editor; a new row that was never given a value is dropped.</summary>
        Public Sub UpdateCurrentRow()
            CloseEditor()
            ScartaNuovaIntatta()
        End Sub

        Private Sub ScartaNuovaIntatta()
            If _nuova Is Nothing OrElse _nuovaToccata OrElse _nuova.RowState <> DataRowState.Added Then Return
            Dim b As Boolean = _building
            _building = True
            Try
                _nuova.Delete()
                _nuova = Nothing
            Finally
                _building = b
            End Try
            AggiornaRighe()
        End Sub

        ''' <summary>Moves the focus to the row at the position of the bound rows, when the row left allows it.</summary>
        Public Sub FocusRow(ByVal position As Integer)
            If _grid Is Nothing OrElse position < 0 OrElse position >= _grid.Grid.RowCount OrElse position = _riga Then Return
            CloseEditor()
            If Not LasciaRiga() Then Return
            If _nuova IsNot Nothing AndAlso Not _nuovaToccata AndAlso position > _bs.IndexOf(_bs.Cast(Of DataRowView).FirstOrDefault(Function(v) v.Row Is _nuova)) Then position -= 1
            ScartaNuovaIntatta()
            _nuova = Nothing
            SpostaCella(position, -1)
            RaiseFocusEvents()
        End Sub

        ''' <summary>The operator moved the cell: leaving a row asks first, and may be refused.</summary>
        Private Sub Grid_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs)
            If _building OrElse _grid.Grid.CurrentCell Is Nothing Then Return
            Dim nRiga As Integer = _grid.Grid.CurrentCell.RowIndex
            If nRiga <> _riga Then
                Dim nCol As Integer = _grid.Grid.CurrentCell.ColumnIndex
                If _riga >= 0 AndAlso Not LasciaRiga() Then
                    _grid.BeginInvoke(New MethodInvoker(Sub() SpostaCella(_riga, nCol)))
                    Return
                End If
                If _nuova IsNot Nothing AndAlso Not _nuovaToccata AndAlso nRiga > _riga Then nRiga -= 1
                ScartaNuovaIntatta()
                _nuova = Nothing
                SpostaCella(nRiga, nCol)
            End If
            RaiseFocusEvents()
        End Sub

        Protected Sub RaiseFocusEvents()
            Dim row As Integer = FocusedRowHandle
            If row <> _prevRow Then
                Dim prev As Integer = _prevRow
                _prevRow = row
                OnFocusedRowChanged(New FocusedRowChangedEventArgs(prev, row))
            End If
            ' The focus leaves a column that takes none (the row's handlers may just have locked it).
            Dim cc As DataGridViewCell = _grid?.Grid.CurrentCell
            If _riga >= 0 AndAlso cc IsNot Nothing AndAlso ColonnaConFuoco(cc.ColumnIndex) <> cc.ColumnIndex Then
                SpostaCella(_riga, ColonnaConFuoco(cc.ColumnIndex))
                ' A click selects the cell it hit after this: the selection then goes back to the focused cell.
                If _grid.IsHandleCreated Then _grid.BeginInvoke(New MethodInvoker(Sub()
                                                                                       _grid.Grid.ClearSelection()
                                                                                       If _grid.Grid.CurrentCell IsNot Nothing Then _grid.Grid.CurrentCell.Selected = True
                                                                                   End Sub))
            End If
            Dim col As GridColumn = FocusedColumn
            If col IsNot Nothing AndAlso col IsNot _prevCol Then
                Dim prevc As GridColumn = _prevCol
                _prevCol = col
                OnFocusedColumnChanged(New FocusedColumnChangedEventArgs(prevc, col))
            End If
        End Sub

        Protected Overridable Sub OnFocusedRowChanged(ByVal e As FocusedRowChangedEventArgs)
            RaiseEvent FocusedRowChanged(Me, e)
        End Sub

        Protected Overridable Sub OnFocusedColumnChanged(ByVal e As FocusedColumnChangedEventArgs)
            RaiseEvent FocusedColumnChanged(Me, e)
        End Sub

        ''' <summary>True when the focused row has changes not yet written.</summary>
        Public Function IsFocusedRowChanged() As Boolean
            Dim dr As DataRow = GetFocusedDataRow()
            If dr IsNot Nothing AndAlso dr Is _nuova AndAlso Not _nuovaToccata Then Return False
            Return dr IsNot Nothing AndAlso (dr.RowState = DataRowState.Added OrElse dr.RowState = DataRowState.Modified)
        End Function

        ''' <summary>Before the focused row is left: a changed row raises BeforeLeaveRow, which may keep it.</summary>
        Private Function LasciaRiga() As Boolean
            ' An unchanged row is left without raising BeforeLeaveRow here, whereas DevExpress
            ' raises it before the focus leaves any row.
            If Not IsFocusedRowChanged() Then Return True
            Dim a As New RowAllowEventArgs(FocusedRowHandle, True)
            OnBeforeLeaveRow(a)
            Return a.Allow
        End Function

        Protected Overridable Sub OnBeforeLeaveRow(ByVal e As RowAllowEventArgs)
            RaiseEvent BeforeLeaveRow(Me, e)
        End Sub
    End Class

End Namespace
