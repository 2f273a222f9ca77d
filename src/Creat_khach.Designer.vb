<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Creat_khach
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Creat_khach))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gr_khach = New System.Windows.Forms.DataGridView()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cb_phong = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cb_chuoi = New System.Windows.Forms.ComboBox()
        Me.tx_tuoi = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tx_namsinh = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cb_gioitinh = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tx_cmnd = New System.Windows.Forms.TextBox()
        Me.bt_lammoi = New System.Windows.Forms.Button()
        Me.tx_search = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.bt_tim = New System.Windows.Forms.Button()
        Me.bt_remove = New System.Windows.Forms.Button()
        Me.bt_change = New System.Windows.Forms.Button()
        Me.lbl_ms_cus = New System.Windows.Forms.Label()
        Me.cb_code_vip = New System.Windows.Forms.ComboBox()
        Me.bt_tao_don_hang = New System.Windows.Forms.Button()
        Me.tx_ms_custome = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tx_diachi = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tx_sdt = New System.Windows.Forms.TextBox()
        Me.tx_email = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bt_dong = New System.Windows.Forms.Button()
        Me.bt_add = New System.Windows.Forms.Button()
        Me.tx_name = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gr_khach, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gr_khach)
        Me.GroupBox1.Controls.Add(Me.cb_phong)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cb_chuoi)
        Me.GroupBox1.Controls.Add(Me.tx_tuoi)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.tx_namsinh)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.cb_gioitinh)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.tx_cmnd)
        Me.GroupBox1.Controls.Add(Me.bt_lammoi)
        Me.GroupBox1.Controls.Add(Me.tx_search)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.bt_tim)
        Me.GroupBox1.Controls.Add(Me.bt_remove)
        Me.GroupBox1.Controls.Add(Me.bt_change)
        Me.GroupBox1.Controls.Add(Me.lbl_ms_cus)
        Me.GroupBox1.Controls.Add(Me.cb_code_vip)
        Me.GroupBox1.Controls.Add(Me.bt_tao_don_hang)
        Me.GroupBox1.Controls.Add(Me.tx_ms_custome)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.tx_diachi)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.tx_sdt)
        Me.GroupBox1.Controls.Add(Me.tx_email)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.bt_dong)
        Me.GroupBox1.Controls.Add(Me.bt_add)
        Me.GroupBox1.Controls.Add(Me.tx_name)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(706, 492)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'gr_khach
        '
        Me.gr_khach.BackgroundColor = System.Drawing.Color.White
        Me.gr_khach.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gr_khach.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column5, Me.Column1, Me.Column4, Me.Column7, Me.Column8, Me.Column6, Me.Column3, Me.Column2, Me.Column9, Me.Column10})
        Me.gr_khach.Location = New System.Drawing.Point(307, 47)
        Me.gr_khach.Name = "gr_khach"
        Me.gr_khach.ReadOnly = True
        Me.gr_khach.RowHeadersVisible = False
        Me.gr_khach.Size = New System.Drawing.Size(384, 436)
        Me.gr_khach.TabIndex = 37
        Me.gr_khach.TabStop = False
        '
        'Column14
        '
        Me.Column14.HeaderText = "Ms"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "Tên"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 200
        '
        'Column1
        '
        Me.Column1.HeaderText = "CMND"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = "GT"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        '
        'Column7
        '
        Me.Column7.HeaderText = "Nam sinh"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Visible = False
        '
        'Column8
        '
        Me.Column8.HeaderText = "Tuoi"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Visible = False
        '
        'Column6
        '
        Me.Column6.HeaderText = "Đt"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 160
        '
        'Column3
        '
        Me.Column3.HeaderText = "Địa chỉ"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "Email"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column9
        '
        Me.Column9.HeaderText = "VIP"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Visible = False
        '
        'Column10
        '
        Me.Column10.HeaderText = "ms phong"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Visible = False
        '
        'cb_phong
        '
        Me.cb_phong.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_phong.FormattingEnabled = True
        Me.cb_phong.Location = New System.Drawing.Point(88, 328)
        Me.cb_phong.Name = "cb_phong"
        Me.cb_phong.Size = New System.Drawing.Size(194, 25)
        Me.cb_phong.TabIndex = 121
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 331)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 17)
        Me.Label3.TabIndex = 120
        Me.Label3.Text = "Phòng:"
        '
        'cb_chuoi
        '
        Me.cb_chuoi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_chuoi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_chuoi.FormattingEnabled = True
        Me.cb_chuoi.Location = New System.Drawing.Point(8, 15)
        Me.cb_chuoi.Name = "cb_chuoi"
        Me.cb_chuoi.Size = New System.Drawing.Size(274, 27)
        Me.cb_chuoi.TabIndex = 119
        '
        'tx_tuoi
        '
        Me.tx_tuoi.Location = New System.Drawing.Point(88, 172)
        Me.tx_tuoi.Name = "tx_tuoi"
        Me.tx_tuoi.Size = New System.Drawing.Size(194, 25)
        Me.tx_tuoi.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(5, 175)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 17)
        Me.Label12.TabIndex = 116
        Me.Label12.Text = "Tuổi:"
        '
        'tx_namsinh
        '
        Me.tx_namsinh.Location = New System.Drawing.Point(88, 140)
        Me.tx_namsinh.Name = "tx_namsinh"
        Me.tx_namsinh.Size = New System.Drawing.Size(194, 25)
        Me.tx_namsinh.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 143)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 17)
        Me.Label11.TabIndex = 115
        Me.Label11.Text = "Năm sinh:"
        '
        'cb_gioitinh
        '
        Me.cb_gioitinh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_gioitinh.FormattingEnabled = True
        Me.cb_gioitinh.Items.AddRange(New Object() {"Nam", "Nữ", "Khác"})
        Me.cb_gioitinh.Location = New System.Drawing.Point(88, 109)
        Me.cb_gioitinh.Name = "cb_gioitinh"
        Me.cb_gioitinh.Size = New System.Drawing.Size(194, 25)
        Me.cb_gioitinh.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 17)
        Me.Label10.TabIndex = 113
        Me.Label10.Text = "Giới tính:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 81)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 17)
        Me.Label9.TabIndex = 112
        Me.Label9.Text = "CMND:"
        '
        'tx_cmnd
        '
        Me.tx_cmnd.Location = New System.Drawing.Point(88, 78)
        Me.tx_cmnd.Name = "tx_cmnd"
        Me.tx_cmnd.Size = New System.Drawing.Size(194, 25)
        Me.tx_cmnd.TabIndex = 2
        '
        'bt_lammoi
        '
        Me.bt_lammoi.ForeColor = System.Drawing.Color.Green
        Me.bt_lammoi.Location = New System.Drawing.Point(188, 359)
        Me.bt_lammoi.Name = "bt_lammoi"
        Me.bt_lammoi.Size = New System.Drawing.Size(94, 28)
        Me.bt_lammoi.TabIndex = 12
        Me.bt_lammoi.Text = "Làm mới"
        Me.bt_lammoi.UseVisualStyleBackColor = True
        '
        'tx_search
        '
        Me.tx_search.Location = New System.Drawing.Point(375, 16)
        Me.tx_search.Name = "tx_search"
        Me.tx_search.Size = New System.Drawing.Size(161, 25)
        Me.tx_search.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 17)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = "Tên:"
        '
        'bt_tim
        '
        Me.bt_tim.ForeColor = System.Drawing.Color.Green
        Me.bt_tim.Location = New System.Drawing.Point(542, 13)
        Me.bt_tim.Name = "bt_tim"
        Me.bt_tim.Size = New System.Drawing.Size(149, 28)
        Me.bt_tim.TabIndex = 14
        Me.bt_tim.Text = "Tìm"
        Me.bt_tim.UseVisualStyleBackColor = True
        '
        'bt_remove
        '
        Me.bt_remove.Enabled = False
        Me.bt_remove.ForeColor = System.Drawing.Color.Green
        Me.bt_remove.Location = New System.Drawing.Point(188, 393)
        Me.bt_remove.Name = "bt_remove"
        Me.bt_remove.Size = New System.Drawing.Size(94, 28)
        Me.bt_remove.TabIndex = 14
        Me.bt_remove.Text = "Gỡ bỏ"
        Me.bt_remove.UseVisualStyleBackColor = True
        '
        'bt_change
        '
        Me.bt_change.Enabled = False
        Me.bt_change.ForeColor = System.Drawing.Color.Green
        Me.bt_change.Location = New System.Drawing.Point(88, 393)
        Me.bt_change.Name = "bt_change"
        Me.bt_change.Size = New System.Drawing.Size(94, 28)
        Me.bt_change.TabIndex = 13
        Me.bt_change.Text = "Thay đổi"
        Me.bt_change.UseVisualStyleBackColor = True
        '
        'lbl_ms_cus
        '
        Me.lbl_ms_cus.AutoSize = True
        Me.lbl_ms_cus.Location = New System.Drawing.Point(347, 76)
        Me.lbl_ms_cus.Name = "lbl_ms_cus"
        Me.lbl_ms_cus.Size = New System.Drawing.Size(29, 17)
        Me.lbl_ms_cus.TabIndex = 43
        Me.lbl_ms_cus.Text = "ms"
        Me.lbl_ms_cus.Visible = False
        '
        'cb_code_vip
        '
        Me.cb_code_vip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_code_vip.FormattingEnabled = True
        Me.cb_code_vip.Location = New System.Drawing.Point(88, 297)
        Me.cb_code_vip.Name = "cb_code_vip"
        Me.cb_code_vip.Size = New System.Drawing.Size(194, 25)
        Me.cb_code_vip.TabIndex = 9
        '
        'bt_tao_don_hang
        '
        Me.bt_tao_don_hang.Enabled = False
        Me.bt_tao_don_hang.ForeColor = System.Drawing.Color.Green
        Me.bt_tao_don_hang.Location = New System.Drawing.Point(88, 427)
        Me.bt_tao_don_hang.Name = "bt_tao_don_hang"
        Me.bt_tao_don_hang.Size = New System.Drawing.Size(194, 28)
        Me.bt_tao_don_hang.TabIndex = 15
        Me.bt_tao_don_hang.Text = "Quản lý đặt phòng"
        Me.bt_tao_don_hang.UseVisualStyleBackColor = True
        '
        'tx_ms_custome
        '
        Me.tx_ms_custome.Location = New System.Drawing.Point(16, 362)
        Me.tx_ms_custome.Name = "tx_ms_custome"
        Me.tx_ms_custome.Size = New System.Drawing.Size(26, 25)
        Me.tx_ms_custome.TabIndex = 30
        Me.tx_ms_custome.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 305)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 17)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Mã VIP:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 238)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 17)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Địa chỉ:"
        '
        'tx_diachi
        '
        Me.tx_diachi.Location = New System.Drawing.Point(88, 235)
        Me.tx_diachi.Name = "tx_diachi"
        Me.tx_diachi.Size = New System.Drawing.Size(194, 25)
        Me.tx_diachi.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 207)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 17)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Điện thoại:"
        '
        'tx_sdt
        '
        Me.tx_sdt.Location = New System.Drawing.Point(88, 204)
        Me.tx_sdt.Name = "tx_sdt"
        Me.tx_sdt.Size = New System.Drawing.Size(194, 25)
        Me.tx_sdt.TabIndex = 6
        '
        'tx_email
        '
        Me.tx_email.Location = New System.Drawing.Point(88, 266)
        Me.tx_email.Name = "tx_email"
        Me.tx_email.Size = New System.Drawing.Size(194, 25)
        Me.tx_email.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 269)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 17)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Email:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(304, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 17)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Từ khóa:"
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(88, 458)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(194, 28)
        Me.bt_dong.TabIndex = 16
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'bt_add
        '
        Me.bt_add.ForeColor = System.Drawing.Color.Green
        Me.bt_add.Location = New System.Drawing.Point(88, 359)
        Me.bt_add.Name = "bt_add"
        Me.bt_add.Size = New System.Drawing.Size(94, 28)
        Me.bt_add.TabIndex = 11
        Me.bt_add.Text = "Thêm mới"
        Me.bt_add.UseVisualStyleBackColor = True
        '
        'tx_name
        '
        Me.tx_name.Location = New System.Drawing.Point(88, 47)
        Me.tx_name.Name = "tx_name"
        Me.tx_name.Size = New System.Drawing.Size(194, 25)
        Me.tx_name.TabIndex = 1
        '
        'Creat_khach
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(724, 507)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Creat_khach"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thông tin khách hàng"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.gr_khach, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents bt_lammoi As System.Windows.Forms.Button
    Friend WithEvents tx_search As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents bt_tim As System.Windows.Forms.Button
    Friend WithEvents bt_remove As System.Windows.Forms.Button
    Friend WithEvents bt_change As System.Windows.Forms.Button
    Friend WithEvents lbl_ms_cus As System.Windows.Forms.Label
    Friend WithEvents gr_khach As System.Windows.Forms.DataGridView
    Friend WithEvents cb_code_vip As System.Windows.Forms.ComboBox
    Friend WithEvents bt_tao_don_hang As System.Windows.Forms.Button
    Friend WithEvents tx_ms_custome As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tx_diachi As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tx_sdt As System.Windows.Forms.TextBox
    Friend WithEvents tx_email As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents bt_add As System.Windows.Forms.Button
    Friend WithEvents tx_name As System.Windows.Forms.TextBox
    Friend WithEvents cb_gioitinh As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tx_cmnd As System.Windows.Forms.TextBox
    Friend WithEvents tx_tuoi As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tx_namsinh As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cb_chuoi As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cb_phong As System.Windows.Forms.ComboBox
End Class
