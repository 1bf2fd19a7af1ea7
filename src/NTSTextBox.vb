''' <summary>Base of the NTS text boxes: the bound field, the old value and the zoom flag.</summary>
Public Class NTSTextBox
    Inherits DevExpress.XtraEditors.TextEdit
    Implements INTSDbControl

    Public Property NTSDbField As String = "" Implements INTSDbControl.NTSDbField
    Public Property NTSOldValue As String = ""
    Public Property NTSForzaVisZoom As Boolean
    Public Property NTSFormat As String = ""

    Public Sub NTSBind(ByVal dcSource As BindingSource, ByVal strColumn As String) Implements INTSDbControl.NTSBind
        DataBindings.Add("Text", dcSource, strColumn, True, DataSourceUpdateMode.OnValidation, "", NTSFormat)
    End Sub
End Class
