''' <summary>A grid column: caption, format, length, range, list of values, zoom table, required.</summary>
Public Class NTSGridColumn
    Inherits DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Backing value for Enabled, read by CanFocus and CanEdit, so one False makes the column both
    ''' unfocusable and read-only.
    ''' </summary>
    Private _enabled As Boolean = True

    Public Property NTSRepositoryComboBox As Object
    Public Property NTSRepositoryItemCheck As Object
    Public Property NTSRepositoryItemMemo As Object
    Public Property NTSRepositoryItemText As Object
    Public Property NTSForzaVisZoom As Boolean
    ''' <summary>The code table the standard zoom lists for this column (0: none).</summary>
    Public Property NTSTabe As Integer
    Public Property NTSRichiesto As Boolean
    ''' <summary>
    ''' Inclusive range NTSGridView.ValoreAmmesso checks typed numbers against: with 0 and 100, 150
    ''' is refused with a message, while text that isn't a number passes.
    ''' </summary>
    Public dMin As Decimal = Decimal.MinValue
    Public dMax As Decimal = Decimal.MaxValue

    Public Property Enabled As Boolean
        Get
            Return _enabled
        End Get
        Set(value As Boolean)
            _enabled = value
            ' Refreshing makes the view re-read CanFocus and CanEdit at once; a column not yet
            ' added to a view has no View.
            If View IsNot Nothing Then View.RefreshColumns()
        End Set
    End Property

    ''' <summary>A column that is not enabled takes no focus: neither typing nor a zoom reaches it.</summary>
    Public Overrides ReadOnly Property CanFocus As Boolean
        Get
            Return _enabled
        End Get
    End Property

    Public Overrides ReadOnly Property CanEdit As Boolean
        Get
            ' Editable only if enabled, allowed by the base, and not in an NTSGridView whose
            ' NTSAllowUpdate is off; NTSCallStandardZoom skips columns failing this.
            Return _enabled AndAlso MyBase.CanEdit AndAlso Not (TypeOf View Is NTSGridView AndAlso Not CType(View, NTSGridView).NTSAllowUpdate)
        End Get
    End Property

    Public Sub NTSSetParamSTR(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal nLen As Integer, ByVal bVuoto As Boolean)
        Caption = strCaption
        MaxLength = nLen
    End Sub

    Public Sub NTSSetParamNUM(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal strFormat As String, ByVal nLen As Integer, Optional ByVal dMinimo As Decimal = Decimal.MinValue, Optional ByVal dMassimo As Decimal = Decimal.MaxValue)
        DisplayFormat = strFormat
        ' Omitted bounds keep the whole Decimal range, so no number is refused.
        dMin = dMinimo
        dMax = dMassimo
        Caption = strCaption
    End Sub

    Public Sub NTSSetParamDATA(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal bVuoto As Boolean)
        DisplayFormat = "d"
        Caption = strCaption
    End Sub

    Public Sub NTSSetParamCMB(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal dttValori As DataTable, ByVal strDisplay As String, ByVal strValue As String)
        ComboSource = dttValori
        ComboDisplayMember = strDisplay
        ComboValueMember = strValue
        Caption = strCaption
    End Sub

    Public Sub NTSSetParamNUMTabe(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal nTabe As Integer)
        ' A nonzero table lets NTSCallStandardZoom list its codes, e.g. 200 the tabmaga ones;
        ' format "0" shows the code as a whole number.
        NTSTabe = nTabe
        DisplayFormat = "0"
        Caption = strCaption
    End Sub

    Public Sub NTSSetParamSTRTabe(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal nTabe As Integer, ByVal bVuoto As Boolean)
        NTSTabe = nTabe
        Caption = strCaption
    End Sub

    ''' <summary>The column may not be left empty when its row is saved.</summary>
    Public Sub NTSSetRichiesto()
        ' NTSSalvaRigaCorrente then cancels the save when this column's value trims to blank, if
        ' the row's table has the column.
        NTSRichiesto = True
    End Sub
End Class
