''' <summary>Check box whose value is a text: NTSCheckValue when checked, NTSUnCheckValue when not.</summary>
Public Class NTSCheckBox
    Inherits DevExpress.XtraEditors.CheckEdit
    Implements INTSDbControl

    Public Property NTSCheckValue As String = "S"
    Public Property NTSUnCheckValue As String = "N"
    Public Property NTSDbField As String = "" Implements INTSDbControl.NTSDbField
    Public Event NTSValueChanged As EventHandler

    ''' <summary>The text value the check box stands for; its bound field is set here too.</summary>
    Public ReadOnly Property NTSText As NTSCheckBox
        Get
            Return Me
        End Get
    End Property

    Public Property NTSValue As String
        Get
            Return If(Checked, NTSCheckValue, NTSUnCheckValue)
        End Get
        Set(value As String)
            Checked = (value = NTSCheckValue)
        End Set
    End Property

    Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
        MyBase.OnCheckedChanged(e)
        RaiseEvent NTSValueChanged(Me, e)
    End Sub

    Public Sub NTSSetParam(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal strCheck As String, ByVal strUnCheck As String)
        NTSCheckValue = strCheck
        NTSUnCheckValue = strUnCheck
    End Sub

    Public Sub NTSBind(ByVal dcSource As BindingSource, ByVal strColumn As String) Implements INTSDbControl.NTSBind
        DataBindings.Add("NTSValue", dcSource, strColumn, False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub
End Class
