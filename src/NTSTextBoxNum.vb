''' <summary>Numeric text box: format, length and range.</summary>
Public Class NTSTextBoxNum
    Inherits NTSTextBox

    Public dMin As Decimal
    Public dMax As Decimal

    Public Sub NTSSetParam(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal strFormat As String, Optional ByVal nLen As Integer = 15, Optional ByVal dMinimo As Decimal = Decimal.MinValue, Optional ByVal dMassimo As Decimal = Decimal.MaxValue)
        ' Read by NTSBind, so this must run before binding for the format to apply.
        NTSFormat = strFormat
        ' Four characters beyond nLen: with the default 15, up to 19 can be typed.
        MaxLength = nLen + 4
        dMin = dMinimo
        dMax = dMassimo
        TextAlign = HorizontalAlignment.Right
    End Sub
End Class
