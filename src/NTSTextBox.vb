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
        ' Mono does not turn an emptied field into a null (a date would become 01/01/0001).
        AddHandler b.Parse, Sub(s, e) If TypeOf e.Value Is String AndAlso CStr(e.Value).Trim = "" Then e.Value = DBNull.Value
    End Sub
End Class
