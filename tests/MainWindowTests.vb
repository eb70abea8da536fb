Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Reflection

Public Class MainWindowTests

    <Fact>
    Sub StartOpensTheMdiMainWindowWithItsMenusAndCikisClosesIt()
        ' OnCreateMainForm is non-public on MyApplication, so it is invoked by reflection; the
        ' form it creates is then read from the protected MainForm property of
        ' WindowsFormsApplicationBase.
        Ui.Run(Sub()
                   Dim app As New Global.Plates.My.MyApplication
                   Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
                   GetType(Global.Plates.My.MyApplication).GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
                   Dim main As Global.Plates.frmplates = GetType(WindowsFormsApplicationBase).GetProperty("MainForm", flags).GetValue(app)
                   ' The main form must be the My.Forms default instance, since Ui.Menu and the
                   ' other tests reach the window through that same instance.
                   Assert.Same(Global.Plates.My.MyProject.Forms.frmplates, main)
                   main.Show()
                   Assert.True(main.IsMdiContainer)

                   ' Only Available drop-down items count, so hidden entries drop out. The
                   ' expected order is each top-level menu's items in turn.
                   Dim items = main.MenuStrip1.Items.Cast(Of ToolStripMenuItem).
                       SelectMany(Function(m) m.DropDownItems.Cast(Of ToolStripItem)).
                       Where(Function(i) i.Available).Select(Function(i) i.Text)
                   Assert.Equal({"Üye Kayıt", "Çıkış", "Üye Takip", "Üye Takip Liste", "Üye Ödeme", "Üye Ödeme Liste",
                                 "Aylık Ödeme Raporu", "Toplam Aylık Ödeme Raporu"}, items)

                   ' Clicking this item must close the main form, which shows up as it being
                   ' disposed.
                   main.ÇıkışToolStripMenuItem.PerformClick()
                   Assert.True(main.IsDisposed)
               End Sub)
    End Sub
End Class
