''' <summary>
''' The start: SytaVan.exe FORMNAME [Name=value ...] opens the named child form through the menu,
''' with the company (Ditta=) and the call parameters (strPar1=..., dPar1=..., bPar1=...) given.
''' </summary>
Public Module AVVIO

    Public Sub Main(ByVal args() As String)
        Application.EnableVisualStyles()
        Dim frm As Form = Avvia(New CLE__APP, args)
        If frm IsNot Nothing AndAlso Not frm.IsDisposed Then Application.Run(frm)
    End Sub

    ''' <summary>Opens the form the command line names; Nothing, after a message, when it can't.</summary>
    Public Function Avvia(ByVal oApp As CLE__APP, ByVal args() As String) As Form
        If args.Length = 0 Then
            oApp.MsgBoxErr("Uso: SytaVan FORMNAME [Ditta=...] [strPar1=...] [dPar1=...] [bPar1=...]")
            Return Nothing
        End If
        Dim oParam As New CLE__CLDP With {.Ditta = oApp.Ditta}
        For Each a As String In args.Skip(1)
            Dim i As Integer = a.IndexOf("="c)
            Dim f As Reflection.FieldInfo = If(i < 0, Nothing, GetType(CLE__CLDP).GetField(a.Substring(0, i), Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase))
            If f Is Nothing Then
                oApp.MsgBoxErr("Parametro sconosciuto: " & a)
                Return Nothing
            End If
            Dim v As String = a.Substring(i + 1)
            If f.FieldType Is GetType(Boolean) Then
                f.SetValue(oParam, v = "1" OrElse v = "-1" OrElse v.Equals("true", StringComparison.OrdinalIgnoreCase))
            ElseIf f.FieldType Is GetType(Decimal) Then
                f.SetValue(oParam, NTSCDec(v))
            Else
                f.SetValue(oParam, v)
            End If
        Next
        oApp.Ditta = oParam.Ditta
        Try
            oApp.ApriConnessione().Dispose()
        Catch ex As Exception
            oApp.MsgBoxErr("Connessione al database non riuscita: " & ex.Message)
            Return Nothing
        End Try
        Return New CLE__MENU(oApp).RunChild("SytaVan", args(0), "", oParam.Ditta, "", "", oParam, oParam.strParam, True, True)
    End Function

End Module
