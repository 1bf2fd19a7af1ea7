''' <summary>A control bound to a column through its NTSDbField ("table.column").</summary>
Public Interface INTSDbControl
    Property NTSDbField As String
    Sub NTSBind(ByVal dcSource As BindingSource, ByVal strColumn As String)
End Interface
