<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rpaylikhesap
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpaylikhesap))
        Me.dgv_tbl_uye = New System.Windows.Forms.DataGridView()
        Me.uye_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Soyad = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbyil = New System.Windows.Forms.ComboBox()
        Me.txt_nva_soyad = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.dgv_tbl_uye, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv_tbl_uye
        '
        Me.dgv_tbl_uye.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv_tbl_uye.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgv_tbl_uye.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgv_tbl_uye.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_tbl_uye.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.uye_id, Me.ad, Me.Soyad})
        Me.dgv_tbl_uye.GridColor = System.Drawing.SystemColors.Info
        Me.dgv_tbl_uye.Location = New System.Drawing.Point(12, 27)
        Me.dgv_tbl_uye.Name = "dgv_tbl_uye"
        Me.dgv_tbl_uye.Size = New System.Drawing.Size(1049, 374)
        Me.dgv_tbl_uye.TabIndex = 277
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
        'Soyad
        '
        Me.Soyad.DataPropertyName = "Soyad"
        Me.Soyad.HeaderText = "Soyad"
        Me.Soyad.Name = "Soyad"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 295
        Me.Label3.Text = "Yıl:"
        '
        'cmbyil
        '
        Me.cmbyil.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbyil.FormattingEnabled = True
        Me.cmbyil.Items.AddRange(New Object() {"2025", "2026", "2027", "2028", "2029"})
        Me.cmbyil.Location = New System.Drawing.Point(37, 4)
        Me.cmbyil.Name = "cmbyil"
        Me.cmbyil.Size = New System.Drawing.Size(93, 21)
        Me.cmbyil.TabIndex = 294
        '
        'txt_nva_soyad
        '
        Me.txt_nva_soyad.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_nva_soyad.Location = New System.Drawing.Point(207, 3)
        Me.txt_nva_soyad.Name = "txt_nva_soyad"
        Me.txt_nva_soyad.Size = New System.Drawing.Size(100, 20)
        Me.txt_nva_soyad.TabIndex = 297
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(151, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 296
        Me.Label1.Text = "Ad Soyad:"
        '
        'rpaylikhesap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1105, 450)
        Me.Controls.Add(Me.txt_nva_soyad)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbyil)
        Me.Controls.Add(Me.dgv_tbl_uye)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "rpaylikhesap"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aylık Ödeme Durum Listesi"
        CType(Me.dgv_tbl_uye, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgv_tbl_uye As DataGridView
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbyil As ComboBox
    Friend WithEvents txt_nva_soyad As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents uye_id As DataGridViewTextBoxColumn
    Friend WithEvents ad As DataGridViewTextBoxColumn
    Friend WithEvents Soyad As DataGridViewTextBoxColumn
End Class
