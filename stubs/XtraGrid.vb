' Stand-in for DevExpress.XtraGrid (served by no registry here): a GridControl that shows its view's
' rows in a DataGridView, and a GridView that keeps the focused row and column, the editing, the
' new-item row, and raises the focus and leave-row events.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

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
        Public Property VisibleIndex As Integer = -1
        Public Property FilterMode As ColumnFilterMode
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
        Public Property NewItemRowPosition As NewItemRowPosition
        Public Property ShowFilterPanelMode As ShowFilterPanelMode
        Public Property ShowGroupPanel As Boolean
    End Class

    Public Class OptionsCustomization
        Public Property AllowRowSizing As Boolean
    End Class

    Public Class OptionsFilter
        Public Property AllowFilterEditor As Boolean
    End Class

    Public Class OptionsNavigation
        Public Property EnterMoveNextColumn As Boolean
        Public Property UseTabKey As Boolean
    End Class

    Public Class OptionsSelection
        Public Property EnableAppearanceFocusedRow As Boolean
    End Class

    Public Class GridView
        Inherits BaseView
        Private _grid As GridControl
        Private _enabled As Boolean = True
        Private _prevRow As Integer = Integer.MinValue
        Private _prevCol As GridColumn
        Private _building As Boolean

        Public Property ActiveFilterEnabled As Boolean
        Public Property CustomizationFormBounds As Rectangle
        Public Property GroupFooterShowMode As GroupFooterShowMode
        Public Property MinRowHeight As Integer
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
            AddHandler grid.Grid.CurrentCellChanged, AddressOf Grid_CurrentCellChanged
            AddHandler grid.Grid.RowValidating, AddressOf Grid_RowValidating
            AddHandler grid.Grid.DataError, Sub(s, e) e.ThrowException = False
            RefreshColumns()
        End Sub

        Friend Overrides Sub Bind(ByVal dataSource As Object)
            If _grid Is Nothing Then Return
            _building = True
            _grid.Grid.DataSource = dataSource
            _building = False
            RefreshColumns()
            RaiseFocusEvents()
        End Sub

        Protected ReadOnly Property Binding As BindingSource
            Get
                If _grid Is Nothing Then Return Nothing
                Return TryCast(_grid.DataSource, BindingSource)
            End Get
        End Property

        ''' <summary>Builds the grid's columns from the visible view columns, in VisibleIndex order.</summary>
        Public Sub RefreshColumns()
            If _grid Is Nothing OrElse _building Then Return
            _building = True
            Try
                Dim g As DataGridView = _grid.Grid
                Dim vis As List(Of GridColumn) = Columns.Where(Function(x) x.Visible).OrderBy(Function(x) If(x.VisibleIndex < 0, Integer.MaxValue, x.VisibleIndex)).ToList()
                ' The same columns shown: only their caption, editing and format change (no rebuild,
                ' which would move the current cell while the grid may be moving it).
                If g.Columns.Count = vis.Count AndAlso vis.Select(Function(c, i) g.Columns(i).Name = c.Name AndAlso TypeOf g.Columns(i) Is DataGridViewComboBoxColumn = (c.ComboSource IsNot Nothing)).All(Function(b) b) Then
                    For i As Integer = 0 To vis.Count - 1
                        g.Columns(i).HeaderText = vis(i).Caption
                        g.Columns(i).ReadOnly = Not (_enabled AndAlso vis(i).CanEdit)
                        g.Columns(i).DefaultCellStyle.Format = vis(i).DisplayFormat
                    Next
                    Return
                End If
                Dim cur As String = If(g.CurrentCell Is Nothing, Nothing, g.Columns(g.CurrentCell.ColumnIndex).Name)
                g.Columns.Clear()
                For Each c As GridColumn In vis
                    Dim dc As DataGridViewColumn
                    If c.ComboSource IsNot Nothing Then
                        Dim cb As New DataGridViewComboBoxColumn
                        cb.DataSource = c.ComboSource
                        cb.DisplayMember = c.ComboDisplayMember
                        cb.ValueMember = c.ComboValueMember
                        cb.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
                        dc = cb
                    Else
                        Dim tb As New DataGridViewTextBoxColumn
                        If c.MaxLength > 0 Then tb.MaxInputLength = c.MaxLength
                        dc = tb
                    End If
                    dc.Name = c.Name
                    dc.DataPropertyName = c.FieldName
                    dc.HeaderText = c.Caption
                    dc.ReadOnly = Not (_enabled AndAlso c.CanEdit)
                    dc.DefaultCellStyle.Format = c.DisplayFormat
                    dc.SortMode = DataGridViewColumnSortMode.NotSortable
                    g.Columns.Add(dc)
                Next
                ' The new-item row is not the grid's own (Mono's grid begins rows there when the list
                ' changes, and loses its place when the list empties): new rows come from the view.
                g.AllowUserToAddRows = False
                g.AllowUserToDeleteRows = False
                If cur IsNot Nothing AndAlso g.Columns.Contains(cur) AndAlso g.CurrentCell IsNot Nothing Then
                    Try
                        g.CurrentCell = g.Rows(g.CurrentCell.RowIndex).Cells(cur)
                    Catch
                    End Try
                End If
            Finally
                _building = False
            End Try
        End Sub

        Public ReadOnly Property FocusedRowHandle As Integer
            Get
                If _grid Is Nothing Then Return -1
                Dim g As DataGridView = _grid.Grid
                If g.CurrentCell IsNot Nothing AndAlso g.CurrentCell.RowIndex = g.NewRowIndex AndAlso g.NewRowIndex >= 0 Then Return GridControl.NewItemRowHandle
                If Binding IsNot Nothing Then Return Binding.Position
                Return If(g.CurrentCell Is Nothing, -1, g.CurrentCell.RowIndex)
            End Get
        End Property

        Public Property FocusedColumn As GridColumn
            Get
                If _grid Is Nothing OrElse _grid.Grid.CurrentCell Is Nothing Then Return If(_prevCol, Columns.FirstOrDefault(Function(c) c.Visible))
                Return Columns(_grid.Grid.Columns(_grid.Grid.CurrentCell.ColumnIndex).Name)
            End Get
            Set(value As GridColumn)
                If _grid Is Nothing OrElse value Is Nothing OrElse Not _grid.Grid.Columns.Contains(value.Name) Then Return
                Dim g As DataGridView = _grid.Grid
                Dim r As Integer = If(g.CurrentCell Is Nothing, 0, g.CurrentCell.RowIndex)
                If r < g.Rows.Count Then g.CurrentCell = g.Rows(r).Cells(value.Name)
            End Set
        End Property

        ''' <summary>The row at the handle, from the bound rows.</summary>
        Public Function GetDataRow(ByVal rowHandle As Integer) As DataRow
            Dim bs As BindingSource = Binding
            If bs Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= bs.Count Then Return Nothing
            Dim drv As DataRowView = TryCast(bs(rowHandle), DataRowView)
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
                Dim cell As DataGridViewCell = _grid.Grid.CurrentCell
                If _grid.Grid.IsCurrentCellInEditMode Then Return cell.EditedFormattedValue
                Return cell.Value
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
            If _grid Is Nothing Then Return
            If _grid.Grid.IsCurrentCellInEditMode Then _grid.Grid.EndEdit()
            Dim bs As BindingSource = Binding
            If bs Is Nothing Then Return
            If FocusedRowHandle = GridControl.NewItemRowHandle OrElse bs.Current Is Nothing Then bs.AddNew()
            Dim drv As DataRowView = TryCast(bs.Current, DataRowView)
            If drv Is Nothing Then Return
            drv(column.FieldName) = If(value, DBNull.Value)
            If drv.IsNew Then bs.EndEdit()
            _grid.Grid.InvalidateRow(Math.Max(0, bs.Position))
        End Sub

        ''' <summary>Moves the focus to the row at the position of the bound rows.</summary>
        Public Sub FocusRow(ByVal position As Integer)
            If _grid Is Nothing Then Return
            Dim g As DataGridView = _grid.Grid
            If position < 0 OrElse position >= g.Rows.Count Then Return
            ' Leaving a changed row asks first, as a click on another row does.
            If position <> FocusedRowHandle AndAlso IsFocusedRowChanged() Then
                Dim a As New RowAllowEventArgs(FocusedRowHandle, True)
                OnBeforeLeaveRow(a)
                If Not a.Allow Then Return
            End If
            Dim col As Integer = If(g.CurrentCell Is Nothing, If(g.Columns.Cast(Of DataGridViewColumn).FirstOrDefault(Function(c) c.Visible)?.Index, -1), g.CurrentCell.ColumnIndex)
            If col < 0 Then Return
            g.CurrentCell = g.Rows(position).Cells(col)
            RaiseFocusEvents()
        End Sub

        Private Sub Grid_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs)
            If Not _building Then RaiseFocusEvents()
        End Sub

        Protected Sub RaiseFocusEvents()
            Dim row As Integer = FocusedRowHandle
            If row <> _prevRow Then
                Dim prev As Integer = _prevRow
                _prevRow = row
                OnFocusedRowChanged(New FocusedRowChangedEventArgs(prev, row))
            End If
            Dim col As GridColumn = Nothing
            If _grid IsNot Nothing AndAlso _grid.Grid.CurrentCell IsNot Nothing Then col = FocusedColumn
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

        ''' <summary>True when the focused row has edits not yet accepted.</summary>
        Public Function IsFocusedRowChanged() As Boolean
            If _grid Is Nothing Then Return False
            If _grid.Grid.IsCurrentRowDirty Then Return True
            Dim dr As DataRow = GetFocusedDataRow()
            Return dr IsNot Nothing AndAlso (dr.RowState = DataRowState.Added OrElse dr.RowState = DataRowState.Modified OrElse dr.HasVersion(DataRowVersion.Proposed))
        End Function

        Private Sub Grid_RowValidating(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs)
            If _building OrElse Not IsFocusedRowChanged() Then Return
            Dim a As New RowAllowEventArgs(FocusedRowHandle, True)
            OnBeforeLeaveRow(a)
            If Not a.Allow Then e.Cancel = True
        End Sub

        Protected Overridable Sub OnBeforeLeaveRow(ByVal e As RowAllowEventArgs)
            RaiseEvent BeforeLeaveRow(Me, e)
        End Sub
    End Class

End Namespace
