''' <summary>Base of the NTS text boxes: the bound field, the old value and the zoom flag.</summary>
Public Class NTSTextBox
    Inherits DevExpress.XtraEditors.TextEdit
    Implements INTSDbControl

    Public Property NTSDbField As String = "" Implements INTSDbControl.NTSDbField
    Public Property NTSOldValue As String = ""
    Public Property NTSForzaVisZoom As Boolean
    Public Property NTSFormat As String = ""

    Public Sub NTSBind(ByVal dcSource As BindingSource, ByVal strColumn As String) Implements INTSDbControl.NTSBind
        Dim b As Binding = DataBindings.Add("Text", dcSource, strColumn, True, DataSourceUpdateMode.OnValidation, "", NTSFormat)
        AddHandler b.Parse, Sub(s, e) e.Value = Leggi(b, e)
    End Sub

    ''' <summary>
    ''' What the field shows, read back in the current culture (numbers with their group separators):
    ''' an emptied field is null, and text that can't be read is given up for the last value.
    ''' </summary>
    Private Function Leggi(ByVal b As Binding, ByVal e As ConvertEventArgs) As Object
        Dim strTesto As String = NTSCStr(e.Value).Trim
        If strTesto = "" Then Return DBNull.Value
        Try
            If e.DesiredType Is GetType(String) Then Return e.Value
            If e.DesiredType Is GetType(DateTime) Then Return DateTime.Parse(strTesto)
            Return Convert.ChangeType(Decimal.Parse(strTesto, Globalization.NumberStyles.Number), e.DesiredType)
        Catch ex As Exception
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf b.ReadValue))
            Return CType(b.BindingManagerBase.Current, DataRowView)(b.BindingMemberInfo.BindingField)
        End Try
    End Function
End Class
