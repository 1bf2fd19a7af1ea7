''' <summary>
''' Checks AVVIO.Avvia, which takes a program name followed by key=value arguments and returns the
''' opened form, or Nothing with a message when the program is unknown, an argument is not
''' recognised or the database cannot be reached. All tests share one TestApp, and Dispose closes
''' whatever forms they left open.
''' </summary>
Public Class AVVIOTests
    Implements IDisposable

    Private ReadOnly oApp As New TestApp

    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms is copied to a list first because disposing a form removes it from the
        ' collection being looped over.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList() : f.Dispose() : Next
    End Sub

    <Fact>
    Public Sub Avvia_ApreLaSchedaConDittaEParametri()
        oApp.Sql("DELETE FROM artprox; DELETE FROM artico")
        oApp.Sql("INSERT INTO artico (codditt, ar_codart) VALUES ('DITTA2', 'ART9')")
        Dim frm As FRMMGHLAT = CType(AVVIO.Avvia(oApp, {"FRMMGHLAT", "Ditta=DITTA2", "strPar2=ART9", "dPar2=3"}), FRMMGHLAT)
        Assert.True(frm.Visible)
        Assert.Equal("DITTA2", frm.DittaCorrente)
        Assert.Equal("ART9", frm.oCleArmd.strHlatCodart)
        Assert.Equal(3D, frm.oCleArmd.dHlatFase)
    End Sub

    <Fact>
    Public Sub Avvia_SchedaSconosciutaOParametroErrato_Messaggio()
        Assert.Null(AVVIO.Avvia(oApp, {"FRMMGXXXX", "Ditta=PROVA"}))
        Assert.True(oApp.Detto("Il programma FRMMGXXXX non è presente."))
        Assert.Null(AVVIO.Avvia(oApp, {"FRMMGGIFT", "strPar9=X"}))
        Assert.True(oApp.Detto("Parametro sconosciuto: strPar9=X"))
    End Sub

    <Fact>
    Public Sub Avvia_DatabaseIrraggiungibile_Messaggio()
        oApp.ConnectionString = "Host=localhost;Port=1;Database=sytavan;Username=sytavan;Password=sytavan;Timeout=2"
        Assert.Null(AVVIO.Avvia(oApp, {"FRMMGGIFT", "Ditta=PROVA", "strPar2=ART1"}))
        Assert.True(oApp.Detto("Connessione al database non riuscita"))
    End Sub
End Class
