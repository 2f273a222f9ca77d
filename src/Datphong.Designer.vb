<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Datphong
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Datphong))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cb_phong_tim = New System.Windows.Forms.ComboBox()
        Me.cb_status_phong = New System.Windows.Forms.ComboBox()
        Me.bt_nhanphong = New System.Windows.Forms.Button()
        Me.gr_dat = New System.Windows.Forms.DataGridView()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_ms_dat = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tx_tra_truoc = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.pi_2 = New System.Windows.Forms.DateTimePicker()
        Me.pi_1 = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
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
        Me.tx_name = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gr_dat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cb_phong_tim)
        Me.GroupBox1.Controls.Add(Me.cb_status_phong)
        Me.GroupBox1.Controls.Add(Me.bt_nhanphong)
        Me.GroupBox1.Controls.Add(Me.gr_dat)
        Me.GroupBox1.Controls.Add(Me.lbl_ms_dat)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.tx_tra_truoc)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.pi_2)
        Me.GroupBox1.Controls.Add(Me.pi_1)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label4)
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
        Me.GroupBox1.Controls.Add(Me.tx_name)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1035, 566)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'cb_phong_tim
        '
        Me.cb_phong_tim.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_phong_tim.FormattingEnabled = True
        Me.cb_phong_tim.Items.AddRange(New Object() {"Tất cả phòng", "Phòng 01", "Phòng 02", "Phòng 03", "Phòng 04", "Phòng 05", "Phòng 06", "Phòng 07", "Phòng 08", "Phòng 09", "Phòng 10", "Phòng 11", "Phòng 12", "Phòng 13", "Phòng 14", "Phòng 15", "Phòng 16", "Phòng 17", "Phòng 18", "Phòng 19", "Phòng 20", "Phòng 21", "Phòng 22", "Phòng 23", "Phòng 24", "Phòng 25", "Phòng 26", "Phòng 27", "Phòng 28", "Phòng 29", "Phòng 30", "Phòng 31", "Phòng 32", "Phòng 33", "Phòng 34", "Phòng 35", "Phòng 36", "Phòng 37", "Phòng 38", "Phòng 39", "Phòng 40", "Phòng 41", "Phòng 42", "Phòng 43", "Phòng 44", "Phòng 45", "Phòng 46", "Phòng 47", "Phòng 48", "Phòng 49", "Phòng 50", "Phòng 51", "Phòng 52", "Phòng 53", "Phòng 54", "Phòng 55", "Phòng 56", "Phòng 57", "Phòng 58", "Phòng 59", "Phòng 60"})
        Me.cb_phong_tim.Location = New System.Drawing.Point(716, 16)
        Me.cb_phong_tim.Name = "cb_phong_tim"
        Me.cb_phong_tim.Size = New System.Drawing.Size(155, 25)
        Me.cb_phong_tim.TabIndex = 132
        '
        'cb_status_phong
        '
        Me.cb_status_phong.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_status_phong.FormattingEnabled = True
        Me.cb_status_phong.Items.AddRange(New Object() {"Chưa nhận phòng", "Đã nhận phòng"})
        Me.cb_status_phong.Location = New System.Drawing.Point(521, 16)
        Me.cb_status_phong.Name = "cb_status_phong"
        Me.cb_status_phong.Size = New System.Drawing.Size(181, 25)
        Me.cb_status_phong.TabIndex = 131
        '
        'bt_nhanphong
        '
        Me.bt_nhanphong.Enabled = False
        Me.bt_nhanphong.ForeColor = System.Drawing.Color.Green
        Me.bt_nhanphong.Location = New System.Drawing.Point(88, 526)
        Me.bt_nhanphong.Name = "bt_nhanphong"
        Me.bt_nhanphong.Size = New System.Drawing.Size(194, 28)
        Me.bt_nhanphong.TabIndex = 130
        Me.bt_nhanphong.Text = "Nhận phòng"
        Me.bt_nhanphong.UseVisualStyleBackColor = True
        '
        'gr_dat
        '
        Me.gr_dat.BackgroundColor = System.Drawing.Color.White
        Me.gr_dat.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gr_dat.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column11, Me.Column5, Me.Column1, Me.Column4, Me.Column7, Me.Column8, Me.Column9, Me.Column10})
        Me.gr_dat.Location = New System.Drawing.Point(307, 50)
        Me.gr_dat.Name = "gr_dat"
        Me.gr_dat.ReadOnly = True
        Me.gr_dat.RowHeadersVisible = False
        Me.gr_dat.Size = New System.Drawing.Size(722, 504)
        Me.gr_dat.TabIndex = 37
        Me.gr_dat.TabStop = False
        '
        'Column14
        '
        Me.Column14.HeaderText = "Ms"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Visible = False
        '
        'Column11
        '
        Me.Column11.HeaderText = "mskh"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "Tên"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 160
        '
        'Column1
        '
        Me.Column1.HeaderText = "DT"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.HeaderText = "vitrip"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        '
        'Column7
        '
        Me.Column7.HeaderText = "Phòng"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'Column8
        '
        Me.Column8.HeaderText = "Trả trước"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        '
        'Column9
        '
        Me.Column9.HeaderText = "Bắt đầu"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 120
        '
        'Column10
        '
        Me.Column10.HeaderText = "Kết thúc"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 120
        '
        'lbl_ms_dat
        '
        Me.lbl_ms_dat.AutoSize = True
        Me.lbl_ms_dat.Location = New System.Drawing.Point(417, 117)
        Me.lbl_ms_dat.Name = "lbl_ms_dat"
        Me.lbl_ms_dat.Size = New System.Drawing.Size(29, 17)
        Me.lbl_ms_dat.TabIndex = 129
        Me.lbl_ms_dat.Text = "ms"
        Me.lbl_ms_dat.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(244, 430)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 17)
        Me.Label15.TabIndex = 128
        Me.Label15.Text = "VNĐ"
        '
        'tx_tra_truoc
        '
        Me.tx_tra_truoc.Location = New System.Drawing.Point(88, 427)
        Me.tx_tra_truoc.Name = "tx_tra_truoc"
        Me.tx_tra_truoc.Size = New System.Drawing.Size(150, 25)
        Me.tx_tra_truoc.TabIndex = 127
        Me.tx_tra_truoc.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 432)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 17)
        Me.Label14.TabIndex = 126
        Me.Label14.Text = "Trả trước:"
        '
        'pi_2
        '
        Me.pi_2.CustomFormat = ""
        Me.pi_2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.pi_2.Location = New System.Drawing.Point(88, 396)
        Me.pi_2.Name = "pi_2"
        Me.pi_2.Size = New System.Drawing.Size(194, 25)
        Me.pi_2.TabIndex = 125
        '
        'pi_1
        '
        Me.pi_1.CustomFormat = ""
        Me.pi_1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.pi_1.Location = New System.Drawing.Point(88, 365)
        Me.pi_1.Name = "pi_1"
        Me.pi_1.Size = New System.Drawing.Size(194, 25)
        Me.pi_1.TabIndex = 124
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 402)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 17)
        Me.Label13.TabIndex = 123
        Me.Label13.Text = "Đến ngày:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 371)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 17)
        Me.Label4.TabIndex = 122
        Me.Label4.Text = "Từ ngày:"
        '
        'cb_phong
        '
        Me.cb_phong.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_phong.FormattingEnabled = True
        Me.cb_phong.Items.AddRange(New Object() {"Phòng 01", "Phòng 02", "Phòng 03", "Phòng 04", "Phòng 05", "Phòng 06", "Phòng 07", "Phòng 08", "Phòng 09", "Phòng 10", "Phòng 11", "Phòng 12", "Phòng 13", "Phòng 14", "Phòng 15", "Phòng 16", "Phòng 17", "Phòng 18", "Phòng 19", "Phòng 20", "Phòng 21", "Phòng 22", "Phòng 23", "Phòng 24", "Phòng 25", "Phòng 26", "Phòng 27", "Phòng 28", "Phòng 29", "Phòng 30", "Phòng 31", "Phòng 32", "Phòng 33", "Phòng 34", "Phòng 35", "Phòng 36", "Phòng 37", "Phòng 38", "Phòng 39", "Phòng 40", "Phòng 41", "Phòng 42", "Phòng 43", "Phòng 44", "Phòng 45", "Phòng 46", "Phòng 47", "Phòng 48", "Phòng 49", "Phòng 50", "Phòng 51", "Phòng 52", "Phòng 53", "Phòng 54", "Phòng 55", "Phòng 56", "Phòng 57", "Phòng 58", "Phòng 59", "Phòng 60"})
        Me.cb_phong.Location = New System.Drawing.Point(88, 334)
        Me.cb_phong.Name = "cb_phong"
        Me.cb_phong.Size = New System.Drawing.Size(194, 25)
        Me.cb_phong.TabIndex = 121
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 337)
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
        Me.tx_tuoi.ReadOnly = True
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
        Me.tx_namsinh.ReadOnly = True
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
        Me.cb_gioitinh.Enabled = False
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
        Me.tx_cmnd.ReadOnly = True
        Me.tx_cmnd.Size = New System.Drawing.Size(194, 25)
        Me.tx_cmnd.TabIndex = 2
        '
        'tx_search
        '
        Me.tx_search.Location = New System.Drawing.Point(375, 16)
        Me.tx_search.Name = "tx_search"
        Me.tx_search.Size = New System.Drawing.Size(140, 25)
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
        Me.bt_tim.Location = New System.Drawing.Point(880, 13)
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
        Me.bt_remove.Location = New System.Drawing.Point(88, 492)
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
        Me.bt_change.Location = New System.Drawing.Point(188, 458)
        Me.bt_change.Name = "bt_change"
        Me.bt_change.Size = New System.Drawing.Size(94, 28)
        Me.bt_change.TabIndex = 13
        Me.bt_change.Text = "Thay đổi"
        Me.bt_change.UseVisualStyleBackColor = True
        '
        'lbl_ms_cus
        '
        Me.lbl_ms_cus.AutoSize = True
        Me.lbl_ms_cus.Location = New System.Drawing.Point(347, 117)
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
        Me.bt_tao_don_hang.ForeColor = System.Drawing.Color.Green
        Me.bt_tao_don_hang.Location = New System.Drawing.Point(88, 458)
        Me.bt_tao_don_hang.Name = "bt_tao_don_hang"
        Me.bt_tao_don_hang.Size = New System.Drawing.Size(94, 28)
        Me.bt_tao_don_hang.TabIndex = 15
        Me.bt_tao_don_hang.Text = "Đặt phòng"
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
        Me.tx_diachi.ReadOnly = True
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
        Me.tx_sdt.ReadOnly = True
        Me.tx_sdt.Size = New System.Drawing.Size(194, 25)
        Me.tx_sdt.TabIndex = 6
        '
        'tx_email
        '
        Me.tx_email.Location = New System.Drawing.Point(88, 266)
        Me.tx_email.Name = "tx_email"
        Me.tx_email.ReadOnly = True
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
        Me.bt_dong.Location = New System.Drawing.Point(188, 492)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(94, 28)
        Me.bt_dong.TabIndex = 16
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'tx_name
        '
        Me.tx_name.Location = New System.Drawing.Point(88, 47)
        Me.tx_name.Name = "tx_name"
        Me.tx_name.ReadOnly = True
        Me.tx_name.Size = New System.Drawing.Size(194, 25)
        Me.tx_name.TabIndex = 1
        '
        'Datphong
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(1050, 582)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Datphong"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Đặt phòng/dịch vụ"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.gr_dat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_phong As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cb_chuoi As System.Windows.Forms.ComboBox
    Friend WithEvents tx_tuoi As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tx_namsinh As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cb_gioitinh As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tx_cmnd As System.Windows.Forms.TextBox
    Friend WithEvents tx_search As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents bt_tim As System.Windows.Forms.Button
    Friend WithEvents bt_remove As System.Windows.Forms.Button
    Friend WithEvents bt_change As System.Windows.Forms.Button
    Friend WithEvents lbl_ms_cus As System.Windows.Forms.Label
    Friend WithEvents gr_dat As System.Windows.Forms.DataGridView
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
    Friend WithEvents tx_name As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents pi_1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents pi_2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tx_tra_truoc As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_ms_dat As System.Windows.Forms.Label
    Friend WithEvents bt_nhanphong As System.Windows.Forms.Button
    Friend WithEvents cb_status_phong As System.Windows.Forms.ComboBox
    Friend WithEvents cb_phong_tim As System.Windows.Forms.ComboBox
End Class
