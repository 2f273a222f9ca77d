<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Phong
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Phong))
        Me.grb = New System.Windows.Forms.GroupBox
        Me.cb_kindtt2 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tx_creat_name_default = New System.Windows.Forms.TextBox
        Me.cb_kindtt = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cb_phong_so2 = New System.Windows.Forms.ComboBox
        Me.bt_change2 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.cb_kindp2 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cb_phong1 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tx_phong = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_phong = New System.Windows.Forms.Label
        Me.cb_kindp = New System.Windows.Forms.ComboBox
        Me.bt_change = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.gr_phong = New System.Windows.Forms.DataGridView
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cb_chuoi = New System.Windows.Forms.ComboBox
        Me.bt_dong = New System.Windows.Forms.Button
        Me.lbl_ms_p = New System.Windows.Forms.Label
        Me.bt_create = New System.Windows.Forms.Button
        Me.bt_remove = New System.Windows.Forms.Button
        Me.grb.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gr_phong, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grb
        '
        Me.grb.Controls.Add(Me.cb_kindtt2)
        Me.grb.Controls.Add(Me.Label7)
        Me.grb.Controls.Add(Me.tx_creat_name_default)
        Me.grb.Controls.Add(Me.cb_kindtt)
        Me.grb.Controls.Add(Me.Label6)
        Me.grb.Controls.Add(Me.Label8)
        Me.grb.Controls.Add(Me.GroupBox2)
        Me.grb.Controls.Add(Me.GroupBox1)
        Me.grb.Controls.Add(Me.gr_phong)
        Me.grb.Controls.Add(Me.cb_chuoi)
        Me.grb.Controls.Add(Me.bt_dong)
        Me.grb.Controls.Add(Me.lbl_ms_p)
        Me.grb.Controls.Add(Me.bt_create)
        Me.grb.Controls.Add(Me.bt_remove)
        Me.grb.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb.Location = New System.Drawing.Point(12, 12)
        Me.grb.Name = "grb"
        Me.grb.Size = New System.Drawing.Size(864, 397)
        Me.grb.TabIndex = 9
        Me.grb.TabStop = False
        '
        'cb_kindtt2
        '
        Me.cb_kindtt2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_kindtt2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_kindtt2.FormattingEnabled = True
        Me.cb_kindtt2.Items.AddRange(New Object() {"Theo ngày", "Theo giờ"})
        Me.cb_kindtt2.Location = New System.Drawing.Point(501, 478)
        Me.cb_kindtt2.Name = "cb_kindtt2"
        Me.cb_kindtt2.Size = New System.Drawing.Size(264, 27)
        Me.cb_kindtt2.TabIndex = 70
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(412, 482)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 17)
        Me.Label7.TabIndex = 69
        Me.Label7.Text = "Thanh toán:"
        '
        'tx_creat_name_default
        '
        Me.tx_creat_name_default.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_creat_name_default.Location = New System.Drawing.Point(163, 363)
        Me.tx_creat_name_default.Name = "tx_creat_name_default"
        Me.tx_creat_name_default.Size = New System.Drawing.Size(120, 25)
        Me.tx_creat_name_default.TabIndex = 68
        Me.tx_creat_name_default.Text = "Phòng"
        '
        'cb_kindtt
        '
        Me.cb_kindtt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_kindtt.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_kindtt.FormattingEnabled = True
        Me.cb_kindtt.Items.AddRange(New Object() {"Theo ngày", "Theo giờ"})
        Me.cb_kindtt.Location = New System.Drawing.Point(95, 478)
        Me.cb_kindtt.Name = "cb_kindtt"
        Me.cb_kindtt.Size = New System.Drawing.Size(264, 27)
        Me.cb_kindtt.TabIndex = 64
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 482)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 17)
        Me.Label6.TabIndex = 63
        Me.Label6.Text = "Thanh toán:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 366)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(136, 17)
        Me.Label8.TabIndex = 67
        Me.Label8.Text = "Tên dãy (Phòng,...):"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cb_phong_so2)
        Me.GroupBox2.Controls.Add(Me.bt_change2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cb_kindp2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cb_phong1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(492, 169)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(365, 172)
        Me.GroupBox2.TabIndex = 64
        Me.GroupBox2.TabStop = False
        '
        'cb_phong_so2
        '
        Me.cb_phong_so2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_phong_so2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_phong_so2.FormattingEnabled = True
        Me.cb_phong_so2.Location = New System.Drawing.Point(95, 55)
        Me.cb_phong_so2.Name = "cb_phong_so2"
        Me.cb_phong_so2.Size = New System.Drawing.Size(264, 27)
        Me.cb_phong_so2.TabIndex = 68
        '
        'bt_change2
        '
        Me.bt_change2.Location = New System.Drawing.Point(95, 134)
        Me.bt_change2.Name = "bt_change2"
        Me.bt_change2.Size = New System.Drawing.Size(264, 28)
        Me.bt_change2.TabIndex = 63
        Me.bt_change2.Text = "Thay đổi"
        Me.bt_change2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 17)
        Me.Label4.TabIndex = 67
        Me.Label4.Text = "Loại phòng:"
        '
        'cb_kindp2
        '
        Me.cb_kindp2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_kindp2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_kindp2.FormattingEnabled = True
        Me.cb_kindp2.Location = New System.Drawing.Point(95, 94)
        Me.cb_kindp2.Name = "cb_kindp2"
        Me.cb_kindp2.Size = New System.Drawing.Size(264, 27)
        Me.cb_kindp2.TabIndex = 66
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 17)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "Đến phòng:"
        '
        'cb_phong1
        '
        Me.cb_phong1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_phong1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_phong1.FormattingEnabled = True
        Me.cb_phong1.Location = New System.Drawing.Point(95, 17)
        Me.cb_phong1.Name = "cb_phong1"
        Me.cb_phong1.Size = New System.Drawing.Size(264, 27)
        Me.cb_phong1.TabIndex = 63
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 17)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Từ phòng :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tx_phong)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lbl_phong)
        Me.GroupBox1.Controls.Add(Me.cb_kindp)
        Me.GroupBox1.Controls.Add(Me.bt_change)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(492, 47)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(365, 117)
        Me.GroupBox1.TabIndex = 63
        Me.GroupBox1.TabStop = False
        '
        'tx_phong
        '
        Me.tx_phong.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_phong.Location = New System.Drawing.Point(184, 18)
        Me.tx_phong.Name = "tx_phong"
        Me.tx_phong.Size = New System.Drawing.Size(175, 25)
        Me.tx_phong.TabIndex = 65
        Me.tx_phong.Text = "Chưa chọn"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 17)
        Me.Label1.TabIndex = 61
        Me.Label1.Text = "Phòng:"
        '
        'lbl_phong
        '
        Me.lbl_phong.AutoSize = True
        Me.lbl_phong.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_phong.Location = New System.Drawing.Point(92, 20)
        Me.lbl_phong.Name = "lbl_phong"
        Me.lbl_phong.Size = New System.Drawing.Size(86, 18)
        Me.lbl_phong.TabIndex = 62
        Me.lbl_phong.Text = "Chưa chọn"
        '
        'cb_kindp
        '
        Me.cb_kindp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_kindp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_kindp.FormattingEnabled = True
        Me.cb_kindp.Location = New System.Drawing.Point(95, 48)
        Me.cb_kindp.Name = "cb_kindp"
        Me.cb_kindp.Size = New System.Drawing.Size(264, 27)
        Me.cb_kindp.TabIndex = 60
        '
        'bt_change
        '
        Me.bt_change.Location = New System.Drawing.Point(95, 81)
        Me.bt_change.Name = "bt_change"
        Me.bt_change.Size = New System.Drawing.Size(264, 28)
        Me.bt_change.TabIndex = 24
        Me.bt_change.Text = "Thay đổi"
        Me.bt_change.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 17)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Loại phòng:"
        '
        'gr_phong
        '
        Me.gr_phong.BackgroundColor = System.Drawing.Color.White
        Me.gr_phong.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gr_phong.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column13, Me.Column1, Me.Column2, Me.Column3, Me.Column16, Me.Column5, Me.Column4})
        Me.gr_phong.Location = New System.Drawing.Point(7, 14)
        Me.gr_phong.Name = "gr_phong"
        Me.gr_phong.ReadOnly = True
        Me.gr_phong.RowHeadersVisible = False
        Me.gr_phong.Size = New System.Drawing.Size(479, 327)
        Me.gr_phong.TabIndex = 37
        '
        'Column14
        '
        Me.Column14.HeaderText = "Ms"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Visible = False
        '
        'Column13
        '
        Me.Column13.HeaderText = "Phòng"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Width = 130
        '
        'Column1
        '
        Me.Column1.HeaderText = "Loại phòng"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 210
        '
        'Column2
        '
        Me.Column2.HeaderText = "kinhp"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "Ms company"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'Column16
        '
        Me.Column16.HeaderText = "Ms chuỗi"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "kindtt"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Visible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = "Thanh toán"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        Me.Column4.Width = 110
        '
        'cb_chuoi
        '
        Me.cb_chuoi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_chuoi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_chuoi.FormattingEnabled = True
        Me.cb_chuoi.Location = New System.Drawing.Point(492, 14)
        Me.cb_chuoi.Name = "cb_chuoi"
        Me.cb_chuoi.Size = New System.Drawing.Size(365, 27)
        Me.cb_chuoi.TabIndex = 56
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(587, 360)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(264, 28)
        Me.bt_dong.TabIndex = 11
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'lbl_ms_p
        '
        Me.lbl_ms_p.AutoSize = True
        Me.lbl_ms_p.Location = New System.Drawing.Point(92, 42)
        Me.lbl_ms_p.Name = "lbl_ms_p"
        Me.lbl_ms_p.Size = New System.Drawing.Size(29, 17)
        Me.lbl_ms_p.TabIndex = 10
        Me.lbl_ms_p.Text = "ms"
        Me.lbl_ms_p.Visible = False
        '
        'bt_create
        '
        Me.bt_create.Enabled = False
        Me.bt_create.Location = New System.Drawing.Point(289, 360)
        Me.bt_create.Name = "bt_create"
        Me.bt_create.Size = New System.Drawing.Size(115, 28)
        Me.bt_create.TabIndex = 9
        Me.bt_create.Text = "Tạo dãy phòng"
        Me.bt_create.UseVisualStyleBackColor = True
        '
        'bt_remove
        '
        Me.bt_remove.Location = New System.Drawing.Point(410, 360)
        Me.bt_remove.Name = "bt_remove"
        Me.bt_remove.Size = New System.Drawing.Size(76, 28)
        Me.bt_remove.TabIndex = 6
        Me.bt_remove.Text = "Gỡ bỏ"
        Me.bt_remove.UseVisualStyleBackColor = True
        '
        'Phong
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(881, 414)
        Me.Controls.Add(Me.grb)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Phong"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Khai báo phòng"
        Me.grb.ResumeLayout(False)
        Me.grb.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.gr_phong, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grb As System.Windows.Forms.GroupBox
    Friend WithEvents gr_phong As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cb_chuoi As System.Windows.Forms.ComboBox
    Friend WithEvents bt_change As System.Windows.Forms.Button
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents lbl_ms_p As System.Windows.Forms.Label
    Friend WithEvents bt_create As System.Windows.Forms.Button
    Friend WithEvents bt_remove As System.Windows.Forms.Button
    Friend WithEvents cb_kindp As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_phong As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cb_kindp2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cb_phong1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents bt_change2 As System.Windows.Forms.Button
    Friend WithEvents cb_phong_so2 As System.Windows.Forms.ComboBox
    Friend WithEvents cb_kindtt As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cb_kindtt2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tx_phong As System.Windows.Forms.TextBox
    Friend WithEvents tx_creat_name_default As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
