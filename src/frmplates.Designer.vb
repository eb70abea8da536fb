<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmplates
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmplates))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.menustok = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜyeKayıtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÇıkışToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.menucari = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜyeTakipToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜyeTakipListeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.menufatura = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜyeHesapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜyeHesapListeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AylıkÖdemeRaporuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSabitler = New System.Windows.Forms.ToolStripMenuItem()
        Me.KullanıcıToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToplamAylıkÖdemeRaporuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menustok, Me.menucari, Me.menufatura, Me.menuSabitler})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1480, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'menustok
        '
        Me.menustok.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÜyeKayıtToolStripMenuItem, Me.ÇıkışToolStripMenuItem})
        Me.menustok.Name = "menustok"
        Me.menustok.Size = New System.Drawing.Size(39, 20)
        Me.menustok.Text = "Üye"
        '
        'ÜyeKayıtToolStripMenuItem
        '
        Me.ÜyeKayıtToolStripMenuItem.Image = CType(resources.GetObject("ÜyeKayıtToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ÜyeKayıtToolStripMenuItem.Name = "ÜyeKayıtToolStripMenuItem"
        Me.ÜyeKayıtToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.ÜyeKayıtToolStripMenuItem.Text = "Üye Kayıt"
        '
        'ÇıkışToolStripMenuItem
        '
        Me.ÇıkışToolStripMenuItem.Image = CType(resources.GetObject("ÇıkışToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ÇıkışToolStripMenuItem.Name = "ÇıkışToolStripMenuItem"
        Me.ÇıkışToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.ÇıkışToolStripMenuItem.Text = "Çıkış"
        '
        'menucari
        '
        Me.menucari.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÜyeTakipToolStripMenuItem, Me.ÜyeTakipListeToolStripMenuItem})
        Me.menucari.Name = "menucari"
        Me.menucari.Size = New System.Drawing.Size(69, 20)
        Me.menucari.Text = "Üye Takip"
        '
        'ÜyeTakipToolStripMenuItem
        '
        Me.ÜyeTakipToolStripMenuItem.Image = CType(resources.GetObject("ÜyeTakipToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ÜyeTakipToolStripMenuItem.Name = "ÜyeTakipToolStripMenuItem"
        Me.ÜyeTakipToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ÜyeTakipToolStripMenuItem.Text = "Üye Takip"
        '
        'ÜyeTakipListeToolStripMenuItem
        '
        Me.ÜyeTakipListeToolStripMenuItem.Image = CType(resources.GetObject("ÜyeTakipListeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ÜyeTakipListeToolStripMenuItem.Name = "ÜyeTakipListeToolStripMenuItem"
        Me.ÜyeTakipListeToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ÜyeTakipListeToolStripMenuItem.Text = "Üye Takip Liste"
        '
        'menufatura
        '
        Me.menufatura.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÜyeHesapToolStripMenuItem, Me.ÜyeHesapListeToolStripMenuItem, Me.AylıkÖdemeRaporuToolStripMenuItem, Me.ToplamAylıkÖdemeRaporuToolStripMenuItem})
        Me.menufatura.Name = "menufatura"
        Me.menufatura.Size = New System.Drawing.Size(81, 20)
        Me.menufatura.Text = "Üye Ödeme"
        '
        'ÜyeHesapToolStripMenuItem
        '
        Me.ÜyeHesapToolStripMenuItem.Image = CType(resources.GetObject("ÜyeHesapToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ÜyeHesapToolStripMenuItem.Name = "ÜyeHesapToolStripMenuItem"
        Me.ÜyeHesapToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ÜyeHesapToolStripMenuItem.Text = "Üye Ödeme"
        '
        'ÜyeHesapListeToolStripMenuItem
        '
        Me.ÜyeHesapListeToolStripMenuItem.Image = CType(resources.GetObject("ÜyeHesapListeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ÜyeHesapListeToolStripMenuItem.Name = "ÜyeHesapListeToolStripMenuItem"
        Me.ÜyeHesapListeToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ÜyeHesapListeToolStripMenuItem.Text = "Üye Ödeme Liste"
        '
        'AylıkÖdemeRaporuToolStripMenuItem
        '
        Me.AylıkÖdemeRaporuToolStripMenuItem.Image = CType(resources.GetObject("AylıkÖdemeRaporuToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AylıkÖdemeRaporuToolStripMenuItem.Name = "AylıkÖdemeRaporuToolStripMenuItem"
        Me.AylıkÖdemeRaporuToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.AylıkÖdemeRaporuToolStripMenuItem.Text = "Aylık Ödeme Raporu"
        '
        'menuSabitler
        '
        Me.menuSabitler.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KullanıcıToolStripMenuItem})
        Me.menuSabitler.Name = "menuSabitler"
        Me.menuSabitler.Size = New System.Drawing.Size(64, 20)
        Me.menuSabitler.Text = "Tanımlar"
        '
        'KullanıcıToolStripMenuItem
        '
        Me.KullanıcıToolStripMenuItem.Image = CType(resources.GetObject("KullanıcıToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KullanıcıToolStripMenuItem.Name = "KullanıcıToolStripMenuItem"
        Me.KullanıcıToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.KullanıcıToolStripMenuItem.Text = "Kullanıcı"
        Me.KullanıcıToolStripMenuItem.Visible = False
        '
        'ToplamAylıkÖdemeRaporuToolStripMenuItem
        '
        Me.ToplamAylıkÖdemeRaporuToolStripMenuItem.Image = CType(resources.GetObject("ToplamAylıkÖdemeRaporuToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ToplamAylıkÖdemeRaporuToolStripMenuItem.Name = "ToplamAylıkÖdemeRaporuToolStripMenuItem"
        Me.ToplamAylıkÖdemeRaporuToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ToplamAylıkÖdemeRaporuToolStripMenuItem.Text = "Toplam Aylık Ödeme Raporu"
        '
        'frmplates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1480, 836)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "frmplates"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reformer Plates Programı"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents menustok As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÇıkışToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menucari As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menufatura As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuSabitler As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KullanıcıToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÜyeKayıtToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÜyeTakipToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÜyeHesapToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÜyeTakipListeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÜyeHesapListeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AylıkÖdemeRaporuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToplamAylıkÖdemeRaporuToolStripMenuItem As ToolStripMenuItem
End Class
