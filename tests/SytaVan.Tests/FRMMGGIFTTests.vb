Public Class FRMMGGIFTTests
    Implements IDisposable

    Private ReadOnly oApp As New TestApp

    Public Sub New()
        oApp.Sql("DELETE FROM articogift; DELETE FROM artico")
        oApp.Sql("INSERT INTO artico (codditt, ar_codart, ar_descr) VALUES ('PROVA', 'GIFT1', 'Gift card')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList() : f.Dispose() : Next
    End Sub

    Private Function Apri() As FRMMGGIFT
        Return oApp.Apri(Of FRMMGGIFT)(New CLE__CLDP With {.strPar2 = "GIFT1"})
    End Function

    <Fact>
    Public Sub Salva_ScriveLaRigaConfermata()
        Dim frm As FRMMGGIFT = Apri()
        frm.edAg_valore.Text = "25"
        frm.ckAg_asaldo.Checked = True
        frm.tlbSalva.PerformClick()
        Dim dt As DataTable = oApp.Sql("SELECT ag_valore, ag_asaldo FROM articogift WHERE ag_codart = 'GIFT1'")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(25D, CDec(dt.Rows(0)!ag_valore))
        Assert.Equal("S", dt.Rows(0)!ag_asaldo)
        Assert.True(oApp.Detto("Confermi il salvataggio?"))
    End Sub
End Class
