<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rpayliktoplam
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rpayliktoplam))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbyil = New System.Windows.Forms.ComboBox()
        Me.dgv_tbl_uye = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbltoplamodenen = New System.Windows.Forms.Label()
        CType(Me.dgv_tbl_uye, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 300
        Me.Label3.Text = "Yıl:"
        '
        'cmbyil
        '
        Me.cmbyil.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbyil.FormattingEnabled = True
        Me.cmbyil.Items.AddRange(New Object() {"2025", "2026", "2027", "2028", "2029"})
        Me.cmbyil.Location = New System.Drawing.Point(37, 13)
        Me.cmbyil.Name = "cmbyil"
        Me.cmbyil.Size = New System.Drawing.Size(93, 21)
        Me.cmbyil.TabIndex = 299
        '
        'dgv_tbl_uye
        '
        Me.dgv_tbl_uye.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv_tbl_uye.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgv_tbl_uye.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgv_tbl_uye.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_tbl_uye.GridColor = System.Drawing.SystemColors.Info
        Me.dgv_tbl_uye.Location = New System.Drawing.Point(12, 40)
        Me.dgv_tbl_uye.Name = "dgv_tbl_uye"
        Me.dgv_tbl_uye.Size = New System.Drawing.Size(1049, 374)
        Me.dgv_tbl_uye.TabIndex = 298
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(840, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 301
        Me.Label1.Text = "Toplam Ödenen:"
        '
        'lbltoplamodenen
        '
        Me.lbltoplamodenen.AutoSize = True
        Me.lbltoplamodenen.Location = New System.Drawing.Point(927, 13)
        Me.lbltoplamodenen.Name = "lbltoplamodenen"
        Me.lbltoplamodenen.Size = New System.Drawing.Size(13, 13)
        Me.lbltoplamodenen.TabIndex = 302
        Me.lbltoplamodenen.Text = "0"
        '
        'rpayliktoplam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(1065, 450)
        Me.Controls.Add(Me.lbltoplamodenen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbyil)
        Me.Controls.Add(Me.dgv_tbl_uye)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "rpayliktoplam"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aylık Toplam Ödenen Listesi"
        CType(Me.dgv_tbl_uye, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbyil As ComboBox
    Friend WithEvents dgv_tbl_uye As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents lbltoplamodenen As Label
End Class
