<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmhrkuyehesap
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmhrkuyehesap))
        Me.btnfisliste = New System.Windows.Forms.Button()
        Me.lbluyari = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtara = New System.Windows.Forms.TextBox()
        Me.dgv_tbl_uye = New System.Windows.Forms.DataGridView()
        Me.uye_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.soyad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kursucret = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.odemedurum = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.dgv_tbl_uye, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnfisliste
        '
        Me.btnfisliste.Image = CType(resources.GetObject("btnfisliste.Image"), System.Drawing.Image)
        Me.btnfisliste.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnfisliste.Location = New System.Drawing.Point(374, 2)
        Me.btnfisliste.Name = "btnfisliste"
        Me.btnfisliste.Size = New System.Drawing.Size(110, 26)
        Me.btnfisliste.TabIndex = 151
        Me.btnfisliste.Text = "&Üye Takip Liste"
        Me.btnfisliste.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnfisliste.UseVisualStyleBackColor = True
        '
        'lbluyari
        '
        Me.lbluyari.AutoSize = True
        Me.lbluyari.Location = New System.Drawing.Point(6, 821)
        Me.lbluyari.Name = "lbluyari"
        Me.lbluyari.Size = New System.Drawing.Size(0, 13)
        Me.lbluyari.TabIndex = 150
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label24.Location = New System.Drawing.Point(16, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(74, 13)
        Me.Label24.TabIndex = 149
        Me.Label24.Text = "Arama Degeri:"
        '
        'txtara
        '
        Me.txtara.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtara.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.txtara.Location = New System.Drawing.Point(93, 6)
        Me.txtara.Name = "txtara"
        Me.txtara.Size = New System.Drawing.Size(258, 20)
        Me.txtara.TabIndex = 148
        '
        'dgv_tbl_uye
        '
        Me.dgv_tbl_uye.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv_tbl_uye.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgv_tbl_uye.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgv_tbl_uye.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_tbl_uye.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.uye_id, Me.ad, Me.soyad, Me.Kursucret, Me.odemedurum})
        Me.dgv_tbl_uye.GridColor = System.Drawing.SystemColors.Info
        Me.dgv_tbl_uye.Location = New System.Drawing.Point(3, 34)
        Me.dgv_tbl_uye.Name = "dgv_tbl_uye"
        Me.dgv_tbl_uye.Size = New System.Drawing.Size(978, 772)
        Me.dgv_tbl_uye.TabIndex = 147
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
        'Kursucret
        '
        Me.Kursucret.DataPropertyName = "Kursucret"
        Me.Kursucret.HeaderText = "Kurs Ücreti"
        Me.Kursucret.Name = "Kursucret"
        '
        'odemedurum
        '
        Me.odemedurum.DataPropertyName = "odemedurum"
        Me.odemedurum.HeaderText = "Ödendi/Ödenmedi"
        Me.odemedurum.Name = "odemedurum"
        Me.odemedurum.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.odemedurum.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'frmhrkuyehesap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(988, 853)
        Me.Controls.Add(Me.btnfisliste)
        Me.Controls.Add(Me.lbluyari)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtara)
        Me.Controls.Add(Me.dgv_tbl_uye)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmhrkuyehesap"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Üye Hesap İşlemleri"
        CType(Me.dgv_tbl_uye, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnfisliste As Button
    Friend WithEvents lbluyari As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents txtara As TextBox
    Friend WithEvents dgv_tbl_uye As DataGridView
    Friend WithEvents uye_id As DataGridViewTextBoxColumn
    Friend WithEvents ad As DataGridViewTextBoxColumn
    Friend WithEvents soyad As DataGridViewTextBoxColumn
    Friend WithEvents Kursucret As DataGridViewTextBoxColumn
    Friend WithEvents odemedurum As DataGridViewCheckBoxColumn
End Class
