<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmlstuyehesapliste
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmlstuyehesapliste))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btntemizle = New System.Windows.Forms.Button()
        Me.lbluyari = New System.Windows.Forms.Label()
        Me.chkodemedi = New System.Windows.Forms.CheckBox()
        Me.chkodendi = New System.Windows.Forms.CheckBox()
        Me.btnara = New System.Windows.Forms.Button()
        Me.msk_dat_odemetarih2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnsontarihsec = New System.Windows.Forms.Button()
        Me.btnkasatarihsec = New System.Windows.Forms.Button()
        Me.msk_dat_odemetarih1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_nva_soyad = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgv_tbl_uye = New System.Windows.Forms.DataGridView()
        Me.uyehesap_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.uye_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.soyad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.telefon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.odemetarih = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.kursucret = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.yoklamadurum = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cmbay = New System.Windows.Forms.ComboBox()
        Me.cmbyil = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnsil = New System.Windows.Forms.Button()
        CType(Me.dgv_tbl_uye, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btntemizle
        '
        Me.btntemizle.Image = CType(resources.GetObject("btntemizle.Image"), System.Drawing.Image)
        Me.btntemizle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btntemizle.Location = New System.Drawing.Point(914, 1)
        Me.btntemizle.Name = "btntemizle"
        Me.btntemizle.Size = New System.Drawing.Size(67, 30)
        Me.btntemizle.TabIndex = 289
        Me.btntemizle.Text = "Temizle"
        Me.btntemizle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btntemizle.UseVisualStyleBackColor = True
        '
        'lbluyari
        '
        Me.lbluyari.AutoSize = True
        Me.lbluyari.Location = New System.Drawing.Point(32, 683)
        Me.lbluyari.Name = "lbluyari"
        Me.lbluyari.Size = New System.Drawing.Size(0, 13)
        Me.lbluyari.TabIndex = 288
        '
        'chkodemedi
        '
        Me.chkodemedi.AutoSize = True
        Me.chkodemedi.Location = New System.Drawing.Point(788, 11)
        Me.chkodemedi.Name = "chkodemedi"
        Me.chkodemedi.Size = New System.Drawing.Size(88, 17)
        Me.chkodemedi.TabIndex = 287
        Me.chkodemedi.Text = "Ödemeyenler"
        Me.chkodemedi.UseVisualStyleBackColor = True
        '
        'chkodendi
        '
        Me.chkodendi.AutoSize = True
        Me.chkodendi.Location = New System.Drawing.Point(714, 12)
        Me.chkodendi.Name = "chkodendi"
        Me.chkodendi.Size = New System.Drawing.Size(74, 17)
        Me.chkodendi.TabIndex = 286
        Me.chkodendi.Text = "Ödeyenler"
        Me.chkodendi.UseVisualStyleBackColor = True
        '
        'btnara
        '
        Me.btnara.Image = CType(resources.GetObject("btnara.Image"), System.Drawing.Image)
        Me.btnara.Location = New System.Drawing.Point(878, 4)
        Me.btnara.Name = "btnara"
        Me.btnara.Size = New System.Drawing.Size(30, 25)
        Me.btnara.TabIndex = 285
        Me.btnara.UseVisualStyleBackColor = True
        '
        'msk_dat_odemetarih2
        '
        Me.msk_dat_odemetarih2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.msk_dat_odemetarih2.Location = New System.Drawing.Point(357, 7)
        Me.msk_dat_odemetarih2.Mask = "00/00/0000"
        Me.msk_dat_odemetarih2.Name = "msk_dat_odemetarih2"
        Me.msk_dat_odemetarih2.Size = New System.Drawing.Size(69, 20)
        Me.msk_dat_odemetarih2.TabIndex = 282
        Me.msk_dat_odemetarih2.ValidatingType = GetType(Date)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(346, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(10, 13)
        Me.Label7.TabIndex = 284
        Me.Label7.Text = "-"
        '
        'btnsontarihsec
        '
        Me.btnsontarihsec.BackgroundImage = CType(resources.GetObject("btnsontarihsec.BackgroundImage"), System.Drawing.Image)
        Me.btnsontarihsec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnsontarihsec.Image = CType(resources.GetObject("btnsontarihsec.Image"), System.Drawing.Image)
        Me.btnsontarihsec.Location = New System.Drawing.Point(427, 5)
        Me.btnsontarihsec.Name = "btnsontarihsec"
        Me.btnsontarihsec.Size = New System.Drawing.Size(28, 25)
        Me.btnsontarihsec.TabIndex = 283
        Me.btnsontarihsec.UseVisualStyleBackColor = True
        '
        'btnkasatarihsec
        '
        Me.btnkasatarihsec.BackgroundImage = CType(resources.GetObject("btnkasatarihsec.BackgroundImage"), System.Drawing.Image)
        Me.btnkasatarihsec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnkasatarihsec.Image = CType(resources.GetObject("btnkasatarihsec.Image"), System.Drawing.Image)
        Me.btnkasatarihsec.Location = New System.Drawing.Point(317, 5)
        Me.btnkasatarihsec.Name = "btnkasatarihsec"
        Me.btnkasatarihsec.Size = New System.Drawing.Size(28, 25)
        Me.btnkasatarihsec.TabIndex = 281
        Me.btnkasatarihsec.UseVisualStyleBackColor = True
        '
        'msk_dat_odemetarih1
        '
        Me.msk_dat_odemetarih1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.msk_dat_odemetarih1.Location = New System.Drawing.Point(247, 7)
        Me.msk_dat_odemetarih1.Mask = "00/00/0000"
        Me.msk_dat_odemetarih1.Name = "msk_dat_odemetarih1"
        Me.msk_dat_odemetarih1.Size = New System.Drawing.Size(69, 20)
        Me.msk_dat_odemetarih1.TabIndex = 279
        Me.msk_dat_odemetarih1.ValidatingType = GetType(Date)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(169, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 280
        Me.Label2.Text = "Ödeme Tarihi:"
        '
        'txt_nva_soyad
        '
        Me.txt_nva_soyad.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_nva_soyad.Location = New System.Drawing.Point(63, 8)
        Me.txt_nva_soyad.Name = "txt_nva_soyad"
        Me.txt_nva_soyad.Size = New System.Drawing.Size(100, 20)
        Me.txt_nva_soyad.TabIndex = 278
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(7, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 277
        Me.Label1.Text = "Ad Soyad:"
        '
        'dgv_tbl_uye
        '
        Me.dgv_tbl_uye.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv_tbl_uye.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgv_tbl_uye.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgv_tbl_uye.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_tbl_uye.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.uyehesap_id, Me.uye_id, Me.ad, Me.soyad, Me.telefon, Me.odemetarih, Me.kursucret, Me.yoklamadurum})
        Me.dgv_tbl_uye.GridColor = System.Drawing.SystemColors.Info
        Me.dgv_tbl_uye.Location = New System.Drawing.Point(2, 34)
        Me.dgv_tbl_uye.Name = "dgv_tbl_uye"
        Me.dgv_tbl_uye.Size = New System.Drawing.Size(1176, 642)
        Me.dgv_tbl_uye.TabIndex = 276
        '
        'uyehesap_id
        '
        Me.uyehesap_id.DataPropertyName = "uyehesap_id"
        Me.uyehesap_id.HeaderText = "uyehesap_id"
        Me.uyehesap_id.Name = "uyehesap_id"
        Me.uyehesap_id.Visible = False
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
        'telefon
        '
        Me.telefon.DataPropertyName = "telefon"
        Me.telefon.HeaderText = "Telefon"
        Me.telefon.Name = "telefon"
        '
        'odemetarih
        '
        Me.odemetarih.DataPropertyName = "odemetarih"
        DataGridViewCellStyle1.Format = "d"
        Me.odemetarih.DefaultCellStyle = DataGridViewCellStyle1
        Me.odemetarih.HeaderText = "Ödeme Tarihi"
        Me.odemetarih.Name = "odemetarih"
        '
        'kursucret
        '
        Me.kursucret.DataPropertyName = "kursucret"
        Me.kursucret.HeaderText = "Kurs Ücreti"
        Me.kursucret.Name = "kursucret"
        '
        'yoklamadurum
        '
        Me.yoklamadurum.DataPropertyName = "odemedurum"
        Me.yoklamadurum.HeaderText = "Ödendi/Ödenmedi"
        Me.yoklamadurum.Name = "yoklamadurum"
        '
        'cmbay
        '
        Me.cmbay.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbay.FormattingEnabled = True
        Me.cmbay.Location = New System.Drawing.Point(618, 10)
        Me.cmbay.Name = "cmbay"
        Me.cmbay.Size = New System.Drawing.Size(93, 21)
        Me.cmbay.TabIndex = 291
        '
        'cmbyil
        '
        Me.cmbyil.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbyil.FormattingEnabled = True
        Me.cmbyil.Location = New System.Drawing.Point(486, 10)
        Me.cmbyil.Name = "cmbyil"
        Me.cmbyil.Size = New System.Drawing.Size(93, 21)
        Me.cmbyil.TabIndex = 292
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(461, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 293
        Me.Label3.Text = "Yıl:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(593, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 13)
        Me.Label4.TabIndex = 294
        Me.Label4.Text = "Ay:"
        '
        'btnsil
        '
        Me.btnsil.Image = CType(resources.GetObject("btnsil.Image"), System.Drawing.Image)
        Me.btnsil.Location = New System.Drawing.Point(981, 1)
        Me.btnsil.Name = "btnsil"
        Me.btnsil.Size = New System.Drawing.Size(30, 30)
        Me.btnsil.TabIndex = 295
        Me.btnsil.UseVisualStyleBackColor = True
        '
        'frmlstuyehesapliste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1186, 720)
        Me.Controls.Add(Me.btnsil)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbyil)
        Me.Controls.Add(Me.cmbay)
        Me.Controls.Add(Me.btntemizle)
        Me.Controls.Add(Me.lbluyari)
        Me.Controls.Add(Me.chkodemedi)
        Me.Controls.Add(Me.chkodendi)
        Me.Controls.Add(Me.btnara)
        Me.Controls.Add(Me.msk_dat_odemetarih2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnsontarihsec)
        Me.Controls.Add(Me.btnkasatarihsec)
        Me.Controls.Add(Me.msk_dat_odemetarih1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_nva_soyad)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgv_tbl_uye)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmlstuyehesapliste"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Üye Hesap Listesi"
        CType(Me.dgv_tbl_uye, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btntemizle As Button
    Friend WithEvents lbluyari As Label
    Friend WithEvents chkodemedi As CheckBox
    Friend WithEvents chkodendi As CheckBox
    Friend WithEvents btnara As Button
    Friend WithEvents msk_dat_odemetarih2 As MaskedTextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents btnsontarihsec As Button
    Friend WithEvents btnkasatarihsec As Button
    Friend WithEvents msk_dat_odemetarih1 As MaskedTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_nva_soyad As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents dgv_tbl_uye As DataGridView
    Friend WithEvents uyehesap_id As DataGridViewTextBoxColumn
    Friend WithEvents uye_id As DataGridViewTextBoxColumn
    Friend WithEvents ad As DataGridViewTextBoxColumn
    Friend WithEvents soyad As DataGridViewTextBoxColumn
    Friend WithEvents telefon As DataGridViewTextBoxColumn
    Friend WithEvents odemetarih As DataGridViewTextBoxColumn
    Friend WithEvents kursucret As DataGridViewTextBoxColumn
    Friend WithEvents yoklamadurum As DataGridViewCheckBoxColumn
    Friend WithEvents cmbay As ComboBox
    Friend WithEvents cmbyil As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents btnsil As Button
End Class
