Imports DevExpress.XtraGrid.Views.Base

''' <summary>
''' The grid's view with the NTS row operations: new row, save, delete and restore of the current
''' row, and the events raised when a changed row is left and when the focus moves.
''' </summary>
Public Class NTSGridView
    Inherits DevExpress.XtraGrid.Views.Grid.GridView

    Private oMenu As CLE__MENU
    Private _bAllowInsert As Boolean = True
    Private _bAllowUpdate As Boolean = True
    ''' <summary>Rows may be added (the new-item row shows); a change shows at once.</summary>
    Public Property NTSAllowInsert As Boolean
        Get
            Return _bAllowInsert
        End Get
        Set(value As Boolean)
            _bAllowInsert = value
            RefreshColumns()
        End Set
    End Property
    ''' <summary>The cells may be edited (else every column is read-only); a change shows at once.</summary>
    Public Property NTSAllowUpdate As Boolean
        Get
            Return _bAllowUpdate
        End Get
        Set(value As Boolean)
            _bAllowUpdate = value
            RefreshColumns()
        End Set
    End Property
    Public Property NTSAllowDelete As Boolean = True
    Public Property NTSMenuContext As Object

    Public Event NTSBeforeRowUpdate As RowAllowEventHandler
    Public Event NTSFocusedRowChanged As FocusedRowChangedEventHandler
    Public Event NTSFocusedColumnChanged As FocusedColumnChangedEventHandler

    Public Overrides ReadOnly Property AllowNewItemRow As Boolean
        Get
            Return NTSAllowInsert AndAlso MyBase.AllowNewItemRow
        End Get
    End Property

    Public Sub NTSSetParam(ByVal Menu As CLE__MENU, ByVal strCaption As String)
        oMenu = Menu
        RefreshColumns()
    End Sub

    Private ReadOnly Property oApp As CLE__APP
        Get
            Return oMenu.App
        End Get
    End Property

    ''' <summary>The value in the focused cell; setting it writes the cell.</summary>
    Public Shadows Property EditingValue As Object
        Get
            Return MyBase.EditingValue
        End Get
        Set(value As Object)
            SetFocusedRowCellValue(FocusedColumn, value)
        End Set
    End Property

    ''' <summary>The focused row (the new one on the new-item row, once Nuovo or a value added it).</summary>
    Public Function NTSGetCurrentDataRow() As DataRow
        Return GetFocusedDataRow()
    End Function

    ''' <summary>Adds a row at the bottom and moves to it: to the named column, else to the first one shown.</summary>
    Public Sub NTSNuovo(Optional ByVal strColonna As String = "")
        If Not NTSAllowInsert OrElse Binding Is Nothing Then Return
        FocusNewItemRow(If(strColonna <> "", Columns(strColonna), Columns.Cast(Of DevExpress.XtraGrid.Columns.GridColumn).Where(Function(c) c.Visible) _
                        .OrderBy(Function(c) If(c.VisibleIndex >= 0, c.VisibleIndex, Integer.MaxValue)).FirstOrDefault()))
    End Sub

    ''' <summary>
    ''' Closes the edit of the current row. Abort: nothing was changed. Cancel: a required column is
    ''' empty, or the operator cancelled. Otherwise Yes (save) or No (discard), asked when bChiedi.
    ''' </summary>
    Public Function NTSSalvaRigaCorrente(ByVal dcSource As BindingSource, ByVal bRecordChanged As Boolean, Optional ByVal bChiedi As Boolean = True) As DialogResult
        CloseEditor()
        dcSource.EndEdit()
        If Not bRecordChanged Then Return DialogResult.Abort
        Dim dr As DataRow = NTSGetCurrentDataRow()
        If dr IsNot Nothing AndAlso dr.RowState <> DataRowState.Deleted Then
            For Each c As NTSGridColumn In Columns.OfType(Of NTSGridColumn)()
                If c.NTSRichiesto AndAlso dr.Table.Columns.Contains(c.FieldName) AndAlso NTSCStr(dr(c.FieldName)).Trim = "" Then
                    oApp.MsgBoxErr(oApp.Tr(Me, 0, "Il campo '" & c.Caption & "' è obbligatorio."))
                    Return DialogResult.Cancel
                End If
            Next
        End If
        If Not bChiedi Then Return DialogResult.Yes
        Return oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 0, "Salvare le modifiche apportate alla riga?"))
    End Function

    ''' <summary>Deletes the current row, after confirmation when bChiedi; False when nothing was deleted.</summary>
    Public Function NTSDeleteRigaCorrente(ByVal dcSource As BindingSource, Optional ByVal bChiedi As Boolean = True, Optional ByVal oParam As Object = Nothing) As Boolean
        If Not NTSAllowDelete OrElse NTSGetCurrentDataRow() Is Nothing Then Return False
        If bChiedi AndAlso oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 0, "Confermi la cancellazione della riga?")) <> DialogResult.Yes Then Return False
        CloseEditor()
        dcSource.RemoveCurrent()
        Return True
    End Function

    Public Function NTSRipristinaRigaCorrenteBefore(ByVal dcSource As BindingSource, Optional ByVal bChiedi As Boolean = True) As Boolean
        If bChiedi AndAlso oApp.MsgBoxInfoYesNo_DefYes(oApp.Tr(Me, 0, "Ripristinare le modifiche apportate?")) <> DialogResult.Yes Then Return False
        If GridControl IsNot Nothing Then GridControl.Grid.CancelEdit()
        dcSource.CancelEdit()
        Return True
    End Function

    Public Sub NTSRipristinaRigaCorrenteAfter()
        If GridControl IsNot Nothing Then GridControl.Grid.Refresh()
        RaiseFocusEvents()
    End Sub

    ''' <summary>A number typed out of the column's range is refused with a message.</summary>
    Protected Overrides Function ValoreAmmesso(ByVal column As DevExpress.XtraGrid.Columns.GridColumn, ByVal value As Object) As Boolean
        Dim c As NTSGridColumn = TryCast(column, NTSGridColumn)
        Dim d As Decimal
        If c Is Nothing OrElse value Is Nothing OrElse Not Decimal.TryParse(value.ToString, d) OrElse (d >= c.dMin AndAlso d <= c.dMax) Then Return True
        oApp.MsgBoxErr(oApp.Tr(Me, 0, "Il valore di '" & c.Caption & "' deve essere compreso tra " & c.dMin & " e " & c.dMax & "."))
        Return False
    End Function

    Protected Overrides Sub ValoreNonValido(ByVal column As DevExpress.XtraGrid.Columns.GridColumn)
        oApp.MsgBoxErr(oApp.Tr(Me, 0, "Il valore di '" & column.Caption & "' non è valido."))
    End Sub

    Protected Overrides Sub OnBeforeLeaveRow(ByVal e As RowAllowEventArgs)
        MyBase.OnBeforeLeaveRow(e)
        RaiseEvent NTSBeforeRowUpdate(Me, e)
    End Sub

    Protected Overrides Sub OnFocusedRowChanged(ByVal e As FocusedRowChangedEventArgs)
        MyBase.OnFocusedRowChanged(e)
        RaiseEvent NTSFocusedRowChanged(Me, e)
    End Sub

    Protected Overrides Sub OnFocusedColumnChanged(ByVal e As FocusedColumnChangedEventArgs)
        MyBase.OnFocusedColumnChanged(e)
        RaiseEvent NTSFocusedColumnChanged(Me, e)
    End Sub
End Class
