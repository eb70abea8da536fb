<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmlstuyetakipliste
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmlstuyetakipliste))
        Me.dgv_tbl_uye = New System.Windows.Forms.DataGridView()
        Me.uyetakip_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.uye_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.soyad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.telefon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.kayittarihi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gelistarihi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.yoklamadurum = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.txt_nva_soyad = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.msk_dat_gelistarihi2 = New System.Windows.Forms.MaskedTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnsontarihsec = New System.Windows.Forms.Button()
        Me.btnkasatarihsec = New System.Windows.Forms.Button()
        Me.msk_dat_gelistarihi1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnara = New System.Windows.Forms.Button()
        Me.chkgeldi = New System.Windows.Forms.CheckBox()
        Me.chkgelmedi = New System.Windows.Forms.CheckBox()
        Me.lbluyari = New System.Windows.Forms.Label()
        Me.btntemizle = New System.Windows.Forms.Button()
        Me.btnsil = New System.Windows.Forms.Button()
        CType(Me.dgv_tbl_uye, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv_tbl_uye
        '
        Me.dgv_tbl_uye.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv_tbl_uye.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgv_tbl_uye.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgv_tbl_uye.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_tbl_uye.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.uyetakip_id, Me.uye_id, Me.ad, Me.soyad, Me.telefon, Me.kayittarihi, Me.gelistarihi, Me.yoklamadurum})
        Me.dgv_tbl_uye.GridColor = System.Drawing.SystemColors.Info
        Me.dgv_tbl_uye.Location = New System.Drawing.Point(12, 46)
        Me.dgv_tbl_uye.Name = "dgv_tbl_uye"
        Me.dgv_tbl_uye.Size = New System.Drawing.Size(949, 642)
        Me.dgv_tbl_uye.TabIndex = 36
        '
        'uyetakip_id
        '
        Me.uyetakip_id.DataPropertyName = "uyetakip_id"
        Me.uyetakip_id.HeaderText = "uyetakip_id"
        Me.uyetakip_id.Name = "uyetakip_id"
        Me.uyetakip_id.Visible = False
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
        'kayittarihi
        '
        Me.kayittarihi.DataPropertyName = "kayittarihi"
        Me.kayittarihi.HeaderText = "Kayıt Tarihi"
        Me.kayittarihi.Name = "kayittarihi"
        Me.kayittarihi.Visible = False
        '
        'gelistarihi
        '
        Me.gelistarihi.DataPropertyName = "gelistarihi"
        DataGridViewCellStyle7.Format = "d"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.gelistarihi.DefaultCellStyle = DataGridViewCellStyle7
        Me.gelistarihi.HeaderText = "Geliş Tarihi"
        Me.gelistarihi.Name = "gelistarihi"
        '
        'yoklamadurum
        '
        Me.yoklamadurum.DataPropertyName = "yoklamadurum"
        Me.yoklamadurum.HeaderText = "Geldi/Gelmedi"
        Me.yoklamadurum.Name = "yoklamadurum"
        '
        'txt_nva_soyad
        '
        Me.txt_nva_soyad.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_nva_soyad.Location = New System.Drawing.Point(73, 20)
        Me.txt_nva_soyad.Name = "txt_nva_soyad"
        Me.txt_nva_soyad.Size = New System.Drawing.Size(100, 20)
        Me.txt_nva_soyad.TabIndex = 39
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(17, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Ad Soyad:"
        '
        'msk_dat_gelistarihi2
        '
        Me.msk_dat_gelistarihi2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.msk_dat_gelistarihi2.Location = New System.Drawing.Point(367, 19)
        Me.msk_dat_gelistarihi2.Mask = "00/00/0000"
        Me.msk_dat_gelistarihi2.Name = "msk_dat_gelistarihi2"
        Me.msk_dat_gelistarihi2.Size = New System.Drawing.Size(69, 20)
        Me.msk_dat_gelistarihi2.TabIndex = 237
        Me.msk_dat_gelistarihi2.ValidatingType = GetType(Date)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(356, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(10, 13)
        Me.Label7.TabIndex = 239
        Me.Label7.Text = "-"
        '
        'btnsontarihsec
        '
        Me.btnsontarihsec.BackgroundImage = CType(resources.GetObject("btnsontarihsec.BackgroundImage"), System.Drawing.Image)
        Me.btnsontarihsec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnsontarihsec.Image = CType(resources.GetObject("btnsontarihsec.Image"), System.Drawing.Image)
        Me.btnsontarihsec.Location = New System.Drawing.Point(437, 17)
        Me.btnsontarihsec.Name = "btnsontarihsec"
        Me.btnsontarihsec.Size = New System.Drawing.Size(28, 25)
        Me.btnsontarihsec.TabIndex = 238
        Me.btnsontarihsec.UseVisualStyleBackColor = True
        '
        'btnkasatarihsec
        '
        Me.btnkasatarihsec.BackgroundImage = CType(resources.GetObject("btnkasatarihsec.BackgroundImage"), System.Drawing.Image)
        Me.btnkasatarihsec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnkasatarihsec.Image = CType(resources.GetObject("btnkasatarihsec.Image"), System.Drawing.Image)
        Me.btnkasatarihsec.Location = New System.Drawing.Point(327, 17)
        Me.btnkasatarihsec.Name = "btnkasatarihsec"
        Me.btnkasatarihsec.Size = New System.Drawing.Size(28, 25)
        Me.btnkasatarihsec.TabIndex = 236
        Me.btnkasatarihsec.UseVisualStyleBackColor = True
        '
        'msk_dat_gelistarihi1
        '
        Me.msk_dat_gelistarihi1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.msk_dat_gelistarihi1.Location = New System.Drawing.Point(257, 19)
        Me.msk_dat_gelistarihi1.Mask = "00/00/0000"
        Me.msk_dat_gelistarihi1.Name = "msk_dat_gelistarihi1"
        Me.msk_dat_gelistarihi1.Size = New System.Drawing.Size(69, 20)
        Me.msk_dat_gelistarihi1.TabIndex = 234
        Me.msk_dat_gelistarihi1.ValidatingType = GetType(Date)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(191, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 235
        Me.Label2.Text = "Geliş Tarihi:"
        '
        'btnara
        '
        Me.btnara.Image = CType(resources.GetObject("btnara.Image"), System.Drawing.Image)
        Me.btnara.Location = New System.Drawing.Point(626, 15)
        Me.btnara.Name = "btnara"
        Me.btnara.Size = New System.Drawing.Size(30, 25)
        Me.btnara.TabIndex = 271
        Me.btnara.UseVisualStyleBackColor = True
        '
        'chkgeldi
        '
        Me.chkgeldi.AutoSize = True
        Me.chkgeldi.Location = New System.Drawing.Point(469, 22)
        Me.chkgeldi.Name = "chkgeldi"
        Me.chkgeldi.Size = New System.Drawing.Size(65, 17)
        Me.chkgeldi.TabIndex = 272
        Me.chkgeldi.Text = "Gelenler"
        Me.chkgeldi.UseVisualStyleBackColor = True
        '
        'chkgelmedi
        '
        Me.chkgelmedi.AutoSize = True
        Me.chkgelmedi.Location = New System.Drawing.Point(536, 22)
        Me.chkgelmedi.Name = "chkgelmedi"
        Me.chkgelmedi.Size = New System.Drawing.Size(84, 17)
        Me.chkgelmedi.TabIndex = 273
        Me.chkgelmedi.Text = "Gelmeyenler"
        Me.chkgelmedi.UseVisualStyleBackColor = True
        '
        'lbluyari
        '
        Me.lbluyari.AutoSize = True
        Me.lbluyari.Location = New System.Drawing.Point(42, 695)
        Me.lbluyari.Name = "lbluyari"
        Me.lbluyari.Size = New System.Drawing.Size(0, 13)
        Me.lbluyari.TabIndex = 274
        '
        'btntemizle
        '
        Me.btntemizle.Image = CType(resources.GetObject("btntemizle.Image"), System.Drawing.Image)
        Me.btntemizle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btntemizle.Location = New System.Drawing.Point(662, 12)
        Me.btntemizle.Name = "btntemizle"
        Me.btntemizle.Size = New System.Drawing.Size(67, 30)
        Me.btntemizle.TabIndex = 275
        Me.btntemizle.Text = "Temizle"
        Me.btntemizle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btntemizle.UseVisualStyleBackColor = True
        '
        'btnsil
        '
        Me.btnsil.Image = CType(resources.GetObject("btnsil.Image"), System.Drawing.Image)
        Me.btnsil.Location = New System.Drawing.Point(735, 13)
        Me.btnsil.Name = "btnsil"
        Me.btnsil.Size = New System.Drawing.Size(30, 30)
        Me.btnsil.TabIndex = 296
        Me.btnsil.UseVisualStyleBackColor = True
        '
        'frmlstuyetakipliste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(973, 728)
        Me.Controls.Add(Me.btnsil)
        Me.Controls.Add(Me.btntemizle)
        Me.Controls.Add(Me.lbluyari)
        Me.Controls.Add(Me.chkgelmedi)
        Me.Controls.Add(Me.chkgeldi)
        Me.Controls.Add(Me.btnara)
        Me.Controls.Add(Me.msk_dat_gelistarihi2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnsontarihsec)
        Me.Controls.Add(Me.btnkasatarihsec)
        Me.Controls.Add(Me.msk_dat_gelistarihi1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_nva_soyad)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgv_tbl_uye)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmlstuyetakipliste"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Üye Takip Liste"
        CType(Me.dgv_tbl_uye, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgv_tbl_uye As DataGridView
    Friend WithEvents txt_nva_soyad As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents msk_dat_gelistarihi2 As MaskedTextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents btnsontarihsec As Button
    Friend WithEvents btnkasatarihsec As Button
    Friend WithEvents msk_dat_gelistarihi1 As MaskedTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents btnara As Button
    Friend WithEvents chkgeldi As CheckBox
    Friend WithEvents chkgelmedi As CheckBox
    Friend WithEvents lbluyari As Label
    Friend WithEvents btntemizle As Button
    Friend WithEvents uyetakip_id As DataGridViewTextBoxColumn
    Friend WithEvents uye_id As DataGridViewTextBoxColumn
    Friend WithEvents ad As DataGridViewTextBoxColumn
    Friend WithEvents soyad As DataGridViewTextBoxColumn
    Friend WithEvents telefon As DataGridViewTextBoxColumn
    Friend WithEvents kayittarihi As DataGridViewTextBoxColumn
    Friend WithEvents gelistarihi As DataGridViewTextBoxColumn
    Friend WithEvents yoklamadurum As DataGridViewCheckBoxColumn
    Friend WithEvents btnsil As Button
End Class
