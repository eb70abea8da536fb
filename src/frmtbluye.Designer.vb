<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmtbluye
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form Tasarımcısı tarafından gerekli
    Private components As System.ComponentModel.IContainer

    'NOT: Prosedür Windows Form Tasarımcısı tarafından gerekli
    'Windows Form Tasarımcısı kullanılarak değiştirilebilir.  
    'Kod düzenleyicisini kullanarak değiştirmeyin.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmtbluye))
        Me.txt_nva_meslek = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbluyari = New System.Windows.Forms.Label()
        Me.txt_nva_telefon = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_nva_adres = New System.Windows.Forms.TextBox()
        Me.txt_nva_email = New System.Windows.Forms.TextBox()
        Me.pnl_tbl_uye = New System.Windows.Forms.Panel()
        Me.txt_mny_kursucret = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btndogtarsec = New System.Windows.Forms.Button()
        Me.msk_dat_dogumtarihi = New System.Windows.Forms.MaskedTextBox()
        Me.msk_dat_odemetarihi = New System.Windows.Forms.MaskedTextBox()
        Me.btnodemetarihsec = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.msk_dat_kayittarihi = New System.Windows.Forms.MaskedTextBox()
        Me.btnkayittarihsec = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_nva_soyad = New System.Windows.Forms.TextBox()
        Me.txt_nva_ad = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnguncelle = New System.Windows.Forms.Button()
        Me.btnara = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtara = New System.Windows.Forms.TextBox()
        Me.btnsil = New System.Windows.Forms.Button()
        Me.btnyeni = New System.Windows.Forms.Button()
        Me.btnkaydet = New System.Windows.Forms.Button()
        Me.txt_int_uye_id = New System.Windows.Forms.Label()
        Me.dgv_tbl_uye = New System.Windows.Forms.DataGridView()
        Me.uye_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.soyad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dogumtarihi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.meslek = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.telefon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.email = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.kayittarihi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.odemetarihi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.kursucret = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.adres = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grbislem = New System.Windows.Forms.GroupBox()
        Me.pnl_tbl_uye.SuspendLayout()
        CType(Me.dgv_tbl_uye, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbislem.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_nva_meslek
        '
        Me.txt_nva_meslek.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_nva_meslek.Location = New System.Drawing.Point(95, 79)
        Me.txt_nva_meslek.Name = "txt_nva_meslek"
        Me.txt_nva_meslek.Size = New System.Drawing.Size(100, 20)
        Me.txt_nva_meslek.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(46, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Mesleği:"
        '
        'lbluyari
        '
        Me.lbluyari.AutoSize = True
        Me.lbluyari.Location = New System.Drawing.Point(151, 423)
        Me.lbluyari.Name = "lbluyari"
        Me.lbluyari.Size = New System.Drawing.Size(0, 13)
        Me.lbluyari.TabIndex = 37
        '
        'txt_nva_telefon
        '
        Me.txt_nva_telefon.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_nva_telefon.Location = New System.Drawing.Point(95, 100)
        Me.txt_nva_telefon.Name = "txt_nva_telefon"
        Me.txt_nva_telefon.Size = New System.Drawing.Size(100, 20)
        Me.txt_nva_telefon.TabIndex = 24
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(19, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Doğum Tarihi:"
        '
        'txt_nva_adres
        '
        Me.txt_nva_adres.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_nva_adres.Location = New System.Drawing.Point(467, 10)
        Me.txt_nva_adres.Multiline = True
        Me.txt_nva_adres.Name = "txt_nva_adres"
        Me.txt_nva_adres.Size = New System.Drawing.Size(233, 57)
        Me.txt_nva_adres.TabIndex = 10
        '
        'txt_nva_email
        '
        Me.txt_nva_email.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_nva_email.Location = New System.Drawing.Point(289, 6)
        Me.txt_nva_email.Name = "txt_nva_email"
        Me.txt_nva_email.Size = New System.Drawing.Size(100, 20)
        Me.txt_nva_email.TabIndex = 9
        '
        'pnl_tbl_uye
        '
        Me.pnl_tbl_uye.BackColor = System.Drawing.Color.AliceBlue
        Me.pnl_tbl_uye.Controls.Add(Me.txt_mny_kursucret)
        Me.pnl_tbl_uye.Controls.Add(Me.Label4)
        Me.pnl_tbl_uye.Controls.Add(Me.btndogtarsec)
        Me.pnl_tbl_uye.Controls.Add(Me.msk_dat_dogumtarihi)
        Me.pnl_tbl_uye.Controls.Add(Me.msk_dat_odemetarihi)
        Me.pnl_tbl_uye.Controls.Add(Me.btnodemetarihsec)
        Me.pnl_tbl_uye.Controls.Add(Me.Label9)
        Me.pnl_tbl_uye.Controls.Add(Me.msk_dat_kayittarihi)
        Me.pnl_tbl_uye.Controls.Add(Me.btnkayittarihsec)
        Me.pnl_tbl_uye.Controls.Add(Me.Label14)
        Me.pnl_tbl_uye.Controls.Add(Me.txt_nva_meslek)
        Me.pnl_tbl_uye.Controls.Add(Me.Label2)
        Me.pnl_tbl_uye.Controls.Add(Me.txt_nva_telefon)
        Me.pnl_tbl_uye.Controls.Add(Me.Label8)
        Me.pnl_tbl_uye.Controls.Add(Me.txt_nva_adres)
        Me.pnl_tbl_uye.Controls.Add(Me.txt_nva_email)
        Me.pnl_tbl_uye.Controls.Add(Me.Label7)
        Me.pnl_tbl_uye.Controls.Add(Me.Label6)
        Me.pnl_tbl_uye.Controls.Add(Me.Label3)
        Me.pnl_tbl_uye.Controls.Add(Me.Label5)
        Me.pnl_tbl_uye.Controls.Add(Me.txt_nva_soyad)
        Me.pnl_tbl_uye.Controls.Add(Me.txt_nva_ad)
        Me.pnl_tbl_uye.Controls.Add(Me.Label1)
        Me.pnl_tbl_uye.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.pnl_tbl_uye.Location = New System.Drawing.Point(13, 11)
        Me.pnl_tbl_uye.Name = "pnl_tbl_uye"
        Me.pnl_tbl_uye.Size = New System.Drawing.Size(932, 189)
        Me.pnl_tbl_uye.TabIndex = 33
        '
        'txt_mny_kursucret
        '
        Me.txt_mny_kursucret.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_mny_kursucret.Location = New System.Drawing.Point(288, 79)
        Me.txt_mny_kursucret.Name = "txt_mny_kursucret"
        Me.txt_mny_kursucret.Size = New System.Drawing.Size(82, 20)
        Me.txt_mny_kursucret.TabIndex = 176
        Me.txt_mny_kursucret.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(223, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 175
        Me.Label4.Text = "Kurs Ücreti:"
        '
        'btndogtarsec
        '
        Me.btndogtarsec.BackgroundImage = CType(resources.GetObject("btndogtarsec.BackgroundImage"), System.Drawing.Image)
        Me.btndogtarsec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btndogtarsec.Image = CType(resources.GetObject("btndogtarsec.Image"), System.Drawing.Image)
        Me.btndogtarsec.Location = New System.Drawing.Point(179, 51)
        Me.btndogtarsec.Name = "btndogtarsec"
        Me.btndogtarsec.Size = New System.Drawing.Size(28, 25)
        Me.btndogtarsec.TabIndex = 174
        Me.btndogtarsec.UseVisualStyleBackColor = True
        '
        'msk_dat_dogumtarihi
        '
        Me.msk_dat_dogumtarihi.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.msk_dat_dogumtarihi.Location = New System.Drawing.Point(95, 55)
        Me.msk_dat_dogumtarihi.Mask = "00/00/0000"
        Me.msk_dat_dogumtarihi.Name = "msk_dat_dogumtarihi"
        Me.msk_dat_dogumtarihi.Size = New System.Drawing.Size(82, 20)
        Me.msk_dat_dogumtarihi.TabIndex = 173
        Me.msk_dat_dogumtarihi.ValidatingType = GetType(Date)
        '
        'msk_dat_odemetarihi
        '
        Me.msk_dat_odemetarihi.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.msk_dat_odemetarihi.Location = New System.Drawing.Point(288, 54)
        Me.msk_dat_odemetarihi.Mask = "00/00/0000"
        Me.msk_dat_odemetarihi.Name = "msk_dat_odemetarihi"
        Me.msk_dat_odemetarihi.Size = New System.Drawing.Size(82, 20)
        Me.msk_dat_odemetarihi.TabIndex = 170
        Me.msk_dat_odemetarihi.ValidatingType = GetType(Date)
        '
        'btnodemetarihsec
        '
        Me.btnodemetarihsec.BackgroundImage = CType(resources.GetObject("btnodemetarihsec.BackgroundImage"), System.Drawing.Image)
        Me.btnodemetarihsec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnodemetarihsec.Image = CType(resources.GetObject("btnodemetarihsec.Image"), System.Drawing.Image)
        Me.btnodemetarihsec.Location = New System.Drawing.Point(372, 51)
        Me.btnodemetarihsec.Name = "btnodemetarihsec"
        Me.btnodemetarihsec.Size = New System.Drawing.Size(28, 25)
        Me.btnodemetarihsec.TabIndex = 172
        Me.btnodemetarihsec.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(214, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 13)
        Me.Label9.TabIndex = 171
        Me.Label9.Text = "Ödeme Tarihi:"
        '
        'msk_dat_kayittarihi
        '
        Me.msk_dat_kayittarihi.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.msk_dat_kayittarihi.Location = New System.Drawing.Point(288, 29)
        Me.msk_dat_kayittarihi.Mask = "00/00/0000"
        Me.msk_dat_kayittarihi.Name = "msk_dat_kayittarihi"
        Me.msk_dat_kayittarihi.Size = New System.Drawing.Size(82, 20)
        Me.msk_dat_kayittarihi.TabIndex = 167
        Me.msk_dat_kayittarihi.ValidatingType = GetType(Date)
        '
        'btnkayittarihsec
        '
        Me.btnkayittarihsec.BackgroundImage = CType(resources.GetObject("btnkayittarihsec.BackgroundImage"), System.Drawing.Image)
        Me.btnkayittarihsec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnkayittarihsec.Image = CType(resources.GetObject("btnkayittarihsec.Image"), System.Drawing.Image)
        Me.btnkayittarihsec.Location = New System.Drawing.Point(372, 26)
        Me.btnkayittarihsec.Name = "btnkayittarihsec"
        Me.btnkayittarihsec.Size = New System.Drawing.Size(28, 25)
        Me.btnkayittarihsec.TabIndex = 169
        Me.btnkayittarihsec.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(223, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(62, 13)
        Me.Label14.TabIndex = 168
        Me.Label14.Text = "Kayıt Tarihi:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(425, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Adres:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(251, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Email:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(45, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Telefon:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(50, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Soyadı:"
        '
        'txt_nva_soyad
        '
        Me.txt_nva_soyad.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_nva_soyad.Location = New System.Drawing.Point(95, 31)
        Me.txt_nva_soyad.Name = "txt_nva_soyad"
        Me.txt_nva_soyad.Size = New System.Drawing.Size(100, 20)
        Me.txt_nva_soyad.TabIndex = 3
        '
        'txt_nva_ad
        '
        Me.txt_nva_ad.AcceptsReturn = True
        Me.txt_nva_ad.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_nva_ad.Location = New System.Drawing.Point(95, 5)
        Me.txt_nva_ad.Multiline = True
        Me.txt_nva_ad.Name = "txt_nva_ad"
        Me.txt_nva_ad.Size = New System.Drawing.Size(100, 20)
        Me.txt_nva_ad.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(67, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Adı:"
        '
        'btnguncelle
        '
        Me.btnguncelle.Image = CType(resources.GetObject("btnguncelle.Image"), System.Drawing.Image)
        Me.btnguncelle.Location = New System.Drawing.Point(78, 11)
        Me.btnguncelle.Name = "btnguncelle"
        Me.btnguncelle.Size = New System.Drawing.Size(30, 30)
        Me.btnguncelle.TabIndex = 130
        Me.btnguncelle.UseVisualStyleBackColor = True
        '
        'btnara
        '
        Me.btnara.Image = CType(resources.GetObject("btnara.Image"), System.Drawing.Image)
        Me.btnara.Location = New System.Drawing.Point(151, 12)
        Me.btnara.Name = "btnara"
        Me.btnara.Size = New System.Drawing.Size(30, 30)
        Me.btnara.TabIndex = 39
        Me.btnara.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label24.Location = New System.Drawing.Point(340, 19)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(74, 13)
        Me.Label24.TabIndex = 129
        Me.Label24.Text = "Arama Degeri:"
        '
        'txtara
        '
        Me.txtara.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtara.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txtara.Location = New System.Drawing.Point(417, 16)
        Me.txtara.Name = "txtara"
        Me.txtara.Size = New System.Drawing.Size(260, 20)
        Me.txtara.TabIndex = 128
        '
        'btnsil
        '
        Me.btnsil.Image = CType(resources.GetObject("btnsil.Image"), System.Drawing.Image)
        Me.btnsil.Location = New System.Drawing.Point(115, 12)
        Me.btnsil.Name = "btnsil"
        Me.btnsil.Size = New System.Drawing.Size(30, 30)
        Me.btnsil.TabIndex = 37
        Me.btnsil.UseVisualStyleBackColor = True
        '
        'btnyeni
        '
        Me.btnyeni.Image = CType(resources.GetObject("btnyeni.Image"), System.Drawing.Image)
        Me.btnyeni.Location = New System.Drawing.Point(7, 12)
        Me.btnyeni.Name = "btnyeni"
        Me.btnyeni.Size = New System.Drawing.Size(30, 30)
        Me.btnyeni.TabIndex = 35
        Me.btnyeni.UseVisualStyleBackColor = True
        '
        'btnkaydet
        '
        Me.btnkaydet.Image = CType(resources.GetObject("btnkaydet.Image"), System.Drawing.Image)
        Me.btnkaydet.Location = New System.Drawing.Point(42, 12)
        Me.btnkaydet.Name = "btnkaydet"
        Me.btnkaydet.Size = New System.Drawing.Size(30, 30)
        Me.btnkaydet.TabIndex = 36
        Me.btnkaydet.UseVisualStyleBackColor = True
        '
        'txt_int_uye_id
        '
        Me.txt_int_uye_id.AutoSize = True
        Me.txt_int_uye_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txt_int_uye_id.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_int_uye_id.Location = New System.Drawing.Point(14, 423)
        Me.txt_int_uye_id.Name = "txt_int_uye_id"
        Me.txt_int_uye_id.Size = New System.Drawing.Size(32, 13)
        Me.txt_int_uye_id.TabIndex = 36
        Me.txt_int_uye_id.Text = "uyeid"
        Me.txt_int_uye_id.Visible = False
        '
        'dgv_tbl_uye
        '
        Me.dgv_tbl_uye.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv_tbl_uye.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgv_tbl_uye.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgv_tbl_uye.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_tbl_uye.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.uye_id, Me.ad, Me.soyad, Me.dogumtarihi, Me.meslek, Me.telefon, Me.email, Me.kayittarihi, Me.odemetarihi, Me.kursucret, Me.adres})
        Me.dgv_tbl_uye.GridColor = System.Drawing.SystemColors.Info
        Me.dgv_tbl_uye.Location = New System.Drawing.Point(12, 259)
        Me.dgv_tbl_uye.Name = "dgv_tbl_uye"
        Me.dgv_tbl_uye.Size = New System.Drawing.Size(933, 144)
        Me.dgv_tbl_uye.TabIndex = 35
        '
        'uye_id
        '
        Me.uye_id.DataPropertyName = "uye_id"
        Me.uye_id.HeaderText = "uye_id"
        Me.uye_id.Name = "uye_id"
        Me.uye_id.Visible = False
        '
        'ad
        '
        Me.ad.DataPropertyName = "ad"
        Me.ad.HeaderText = "Ad"
        Me.ad.Name = "ad"
        '
        'soyad
        '
        Me.soyad.DataPropertyName = "soyad"
        Me.soyad.HeaderText = "Soyad"
        Me.soyad.Name = "soyad"
        '
        'dogumtarihi
        '
        Me.dogumtarihi.DataPropertyName = "dogumtarihi"
        Me.dogumtarihi.HeaderText = "Doğum Tarihi"
        Me.dogumtarihi.Name = "dogumtarihi"
        '
        'meslek
        '
        Me.meslek.DataPropertyName = "meslek"
        Me.meslek.HeaderText = "Meslek"
        Me.meslek.Name = "meslek"
        '
        'telefon
        '
        Me.telefon.DataPropertyName = "telefon"
        Me.telefon.HeaderText = "Telefon"
        Me.telefon.Name = "telefon"
        '
        'email
        '
        Me.email.DataPropertyName = "email"
        Me.email.HeaderText = "Email"
        Me.email.Name = "email"
        '
        'kayittarihi
        '
        Me.kayittarihi.DataPropertyName = "kayittarihi"
        Me.kayittarihi.HeaderText = "Kayıt Tarihi"
        Me.kayittarihi.Name = "kayittarihi"
        '
        'odemetarihi
        '
        Me.odemetarihi.DataPropertyName = "odemetarihi"
        Me.odemetarihi.HeaderText = "Ödeme Tarihi"
        Me.odemetarihi.Name = "odemetarihi"
        '
        'kursucret
        '
        Me.kursucret.DataPropertyName = "kursucret"
        Me.kursucret.HeaderText = "Kurs Ücreti"
        Me.kursucret.Name = "kursucret"
        '
        'adres
        '
        Me.adres.DataPropertyName = "adres"
        Me.adres.HeaderText = "Adres"
        Me.adres.Name = "adres"
        Me.adres.Visible = False
        '
        'grbislem
        '
        Me.grbislem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.grbislem.Controls.Add(Me.btnguncelle)
        Me.grbislem.Controls.Add(Me.btnara)
        Me.grbislem.Controls.Add(Me.Label24)
        Me.grbislem.Controls.Add(Me.txtara)
        Me.grbislem.Controls.Add(Me.btnsil)
        Me.grbislem.Controls.Add(Me.btnyeni)
        Me.grbislem.Controls.Add(Me.btnkaydet)
        Me.grbislem.Location = New System.Drawing.Point(13, 206)
        Me.grbislem.Name = "grbislem"
        Me.grbislem.Size = New System.Drawing.Size(932, 47)
        Me.grbislem.TabIndex = 34
        Me.grbislem.TabStop = False
        '
        'frmtbluye
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(965, 450)
        Me.Controls.Add(Me.lbluyari)
        Me.Controls.Add(Me.pnl_tbl_uye)
        Me.Controls.Add(Me.txt_int_uye_id)
        Me.Controls.Add(Me.dgv_tbl_uye)
        Me.Controls.Add(Me.grbislem)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmtbluye"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Üye Kayıt"
        Me.pnl_tbl_uye.ResumeLayout(False)
        Me.pnl_tbl_uye.PerformLayout()
        CType(Me.dgv_tbl_uye, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbislem.ResumeLayout(False)
        Me.grbislem.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txt_nva_meslek As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents lbluyari As Label
    Friend WithEvents txt_nva_telefon As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txt_nva_adres As TextBox
    Friend WithEvents txt_nva_email As TextBox
    Friend WithEvents pnl_tbl_uye As Panel
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txt_nva_soyad As TextBox
    Friend WithEvents txt_nva_ad As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents btnguncelle As Button
    Friend WithEvents btnara As Button
    Friend WithEvents Label24 As Label
    Friend WithEvents txtara As TextBox
    Friend WithEvents btnsil As Button
    Friend WithEvents btnyeni As Button
    Friend WithEvents btnkaydet As Button
    Friend WithEvents txt_int_uye_id As Label
    Friend WithEvents dgv_tbl_uye As DataGridView
    Friend WithEvents grbislem As GroupBox
    Friend WithEvents msk_dat_odemetarihi As MaskedTextBox
    Friend WithEvents btnodemetarihsec As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents msk_dat_kayittarihi As MaskedTextBox
    Friend WithEvents btnkayittarihsec As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents btndogtarsec As Button
    Friend WithEvents msk_dat_dogumtarihi As MaskedTextBox
    Friend WithEvents txt_mny_kursucret As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents uye_id As DataGridViewTextBoxColumn
    Friend WithEvents ad As DataGridViewTextBoxColumn
    Friend WithEvents soyad As DataGridViewTextBoxColumn
    Friend WithEvents dogumtarihi As DataGridViewTextBoxColumn
    Friend WithEvents meslek As DataGridViewTextBoxColumn
    Friend WithEvents telefon As DataGridViewTextBoxColumn
    Friend WithEvents email As DataGridViewTextBoxColumn
    Friend WithEvents kayittarihi As DataGridViewTextBoxColumn
    Friend WithEvents odemetarihi As DataGridViewTextBoxColumn
    Friend WithEvents kursucret As DataGridViewTextBoxColumn
    Friend WithEvents adres As DataGridViewTextBoxColumn
End Class
