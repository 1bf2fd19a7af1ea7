''' <summary>
''' The start: SytaVan.exe FORMNAME [Name=value ...] opens the named child form through the menu,
''' with the company (Ditta=) and the call parameters (strPar1=..., dPar1=..., bPar1=...) given.
''' </summary>
Public Module AVVIO

    Public Sub Main(ByVal args() As String)
        Application.EnableVisualStyles()
        Dim oApp As New CLE__APP
        If args.Length = 0 Then
            oApp.MsgBoxErr("Uso: SytaVan FORMNAME [Ditta=...] [strPar1=...] [dPar1=...] [bPar1=...]")
            Return
        End If
        Dim oParam As New CLE__CLDP With {.Ditta = oApp.Ditta}
        For Each a As String In args.Skip(1)
            Dim i As Integer = a.IndexOf("="c)
            If i < 0 Then Continue For
            Dim f As Reflection.FieldInfo = GetType(CLE__CLDP).GetField(a.Substring(0, i), Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
            If f Is Nothing Then
                oApp.MsgBoxErr("Parametro sconosciuto: " & a)
                Return
            End If
            Dim v As String = a.Substring(i + 1)
            If f.FieldType Is GetType(Boolean) Then
                f.SetValue(oParam, v = "1" OrElse v.Equals("true", StringComparison.OrdinalIgnoreCase) OrElse v = "-1")
            Else
                f.SetValue(oParam, Convert.ChangeType(If(f.FieldType Is GetType(Decimal), CObj(NTSCDec(v)), v), f.FieldType))
            End If
        Next
        oApp.Ditta = oParam.Ditta
        Try
            oApp.ApriConnessione().Dispose()
        Catch ex As Exception
            oApp.MsgBoxErr("Connessione al database non riuscita: " & ex.Message)
            Return
        End Try
        Dim oMenu As New CLE__MENU(oApp)
        Dim frm As Form = oMenu.RunChild("SytaVan", args(0), "", oParam.Ditta, "", "", oParam, oParam.strParam, True, True)
        If frm IsNot Nothing Then Application.Run(frm)
    End Sub

End Module
