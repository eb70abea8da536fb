''' <summary>
''' Serves as the main MDI window: each menu handler opens another form inside it by setting that
''' form's MdiParent to this form and calling Show. The handlers keep no state of their own. The
''' exit item closes this form and frmgiris together, and the load handler and two other handlers
''' are empty.
''' </summary>
Public Class frmplates

    Private Sub frmplates_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub StokGrubuToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ÜyeKayıtToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÜyeKayıtToolStripMenuItem.Click
        ' Setting MdiParent to Me needs this form to be an MDI container, and the class name here
        ' refers to the form's default instance.
        frmtbluye.MdiParent = Me
        frmtbluye.Show()
    End Sub

    Private Sub menustok_Click(sender As Object, e As EventArgs) Handles menustok.Click

    End Sub

    Private Sub ÇıkışToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÇıkışToolStripMenuItem.Click
        ' Closing this form first and then frmgiris means exit leaves neither window open.
        Me.Close()
        frmgiris.Close()
    End Sub

    Private Sub ÜyeTakipToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÜyeTakipToolStripMenuItem.Click
        frmhrkuyetakip.MdiParent = Me
        frmhrkuyetakip.Show()
    End Sub

    Private Sub ÜyeTakipListeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÜyeTakipListeToolStripMenuItem.Click
        frmlstuyetakipliste.MdiParent = Me
        frmlstuyetakipliste.Show()
    End Sub

    Private Sub ÜyeHesapToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÜyeHesapToolStripMenuItem.Click
        frmhrkuyehesap.MdiParent = Me
        frmhrkuyehesap.Show()
    End Sub

    Private Sub ÜyeHesapListeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÜyeHesapListeToolStripMenuItem.Click
        frmlstuyehesapliste.MdiParent = Me
        frmlstuyehesapliste.Show()
    End Sub

    Private Sub KullanıcıToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KullanıcıToolStripMenuItem.Click
        frmtblkullanici.MdiParent = Me
        frmtblkullanici.Show()
    End Sub

    Private Sub AylıkÖdemeRaporuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AylıkÖdemeRaporuToolStripMenuItem.Click
        ' Report forms are opened with the same MDI child pattern as the data forms above.
        rpaylikhesap.MdiParent = Me
        rpaylikhesap.Show()
    End Sub

    Private Sub ToplamAylıkÖdemeRaporuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToplamAylıkÖdemeRaporuToolStripMenuItem.Click
        rpayliktoplam.MdiParent = Me
        rpayliktoplam.Show()

    End Sub
End Class
