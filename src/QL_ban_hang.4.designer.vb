Partial Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'gr_ds_khach
        '
        Me.gr_ds_khach.Location = New System.Drawing.Point(328, 13)
        Me.gr_ds_khach.Name = "gr_ds_khach"
        Me.gr_ds_khach.ReadOnly = True
        Me.gr_ds_khach.RowHeadersVisible = False
        Me.gr_ds_khach.Size = New System.Drawing.Size(181, 98)
        Me.gr_ds_khach.TabIndex = 22
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.HeaderText = "Ms"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        Me.DataGridViewTextBoxColumn33.Visible = False
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.HeaderText = "Tên khách"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True
        Me.DataGridViewTextBoxColumn35.Width = 250
        '
        'cb_langue
        '
        Me.cb_langue.FormattingEnabled = True
        Me.cb_langue.Items.AddRange(New Object() {"Ngôn ngữ 1", "Ngôn ngữ 2"})
        Me.cb_langue.Location = New System.Drawing.Point(373, 25)
        Me.cb_langue.Name = "cb_langue"
        Me.cb_langue.Size = New System.Drawing.Size(149, 26)
        Me.cb_langue.TabIndex = 24
        Me.cb_langue.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(357, 33)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(132, 34)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'lbl_mon_chon_add
        '
        Me.lbl_mon_chon_add.AutoSize = True
        Me.lbl_mon_chon_add.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mon_chon_add.ForeColor = System.Drawing.Color.Black
        Me.lbl_mon_chon_add.Location = New System.Drawing.Point(369, 27)
        Me.lbl_mon_chon_add.Name = "lbl_mon_chon_add"
        Me.lbl_mon_chon_add.Size = New System.Drawing.Size(95, 19)
        Me.lbl_mon_chon_add.TabIndex = 21
        Me.lbl_mon_chon_add.Text = "Chưa chọn"
        Me.lbl_mon_chon_add.Visible = False
        '
        'bt_add_mon
        '
        Me.bt_add_mon.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_add_mon.Location = New System.Drawing.Point(354, 35)
        Me.bt_add_mon.Name = "bt_add_mon"
        Me.bt_add_mon.Size = New System.Drawing.Size(149, 47)
        Me.bt_add_mon.TabIndex = 2
        Me.bt_add_mon.Text = "Thêm vào bàn"
        Me.bt_add_mon.UseVisualStyleBackColor = True
        Me.bt_add_mon.Visible = False
        '
        'lbl_ms_mon_chon_ban
        '
        Me.lbl_ms_mon_chon_ban.AutoSize = True
        Me.lbl_ms_mon_chon_ban.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ms_mon_chon_ban.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_ms_mon_chon_ban.Location = New System.Drawing.Point(350, 70)
        Me.lbl_ms_mon_chon_ban.Name = "lbl_ms_mon_chon_ban"
        Me.lbl_ms_mon_chon_ban.Size = New System.Drawing.Size(84, 22)
        Me.lbl_ms_mon_chon_ban.TabIndex = 20
        Me.lbl_ms_mon_chon_ban.Text = "ms_ban"
        Me.lbl_ms_mon_chon_ban.Visible = False
        '
        'lbl_banchon2
        '
        Me.lbl_banchon2.AutoSize = True
        Me.lbl_banchon2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_banchon2.ForeColor = System.Drawing.Color.Red
        Me.lbl_banchon2.Location = New System.Drawing.Point(389, 66)
        Me.lbl_banchon2.Name = "lbl_banchon2"
        Me.lbl_banchon2.Size = New System.Drawing.Size(74, 22)
        Me.lbl_banchon2.TabIndex = 19
        Me.lbl_banchon2.Text = "Bàn 01"
        Me.lbl_banchon2.Visible = False
        '
        'lbl_ms_mon_chon
        '
        Me.lbl_ms_mon_chon.AutoSize = True
        Me.lbl_ms_mon_chon.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ms_mon_chon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_ms_mon_chon.Location = New System.Drawing.Point(353, 76)
        Me.lbl_ms_mon_chon.Name = "lbl_ms_mon_chon"
        Me.lbl_ms_mon_chon.Size = New System.Drawing.Size(84, 22)
        Me.lbl_ms_mon_chon.TabIndex = 19
        Me.lbl_ms_mon_chon.Text = "ms_ban"
        Me.lbl_ms_mon_chon.Visible = False
        '
        'lbl_ms_dong_menu_chon
        '
        Me.lbl_ms_dong_menu_chon.AutoSize = True
        Me.lbl_ms_dong_menu_chon.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ms_dong_menu_chon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_ms_dong_menu_chon.Location = New System.Drawing.Point(350, 72)
        Me.lbl_ms_dong_menu_chon.Name = "lbl_ms_dong_menu_chon"
        Me.lbl_ms_dong_menu_chon.Size = New System.Drawing.Size(84, 22)
        Me.lbl_ms_dong_menu_chon.TabIndex = 20
        Me.lbl_ms_dong_menu_chon.Text = "ms_ban"
        Me.lbl_ms_dong_menu_chon.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.AutoScroll = True
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Controls.Add(Me.GroupBox5)
        Me.Panel3.Controls.Add(Me.GroupBox4)
        Me.Panel3.Location = New System.Drawing.Point(8, -13)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(469, 603)
        Me.Panel3.TabIndex = 24
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox1.Controls.Add(Me.lbl_vi_tri_ban_tam2)
        Me.GroupBox1.Controls.Add(Me.lbl_vi_tri_ban_tam)
        Me.GroupBox1.Controls.Add(Me.lbl_vi_tri_ban)
        Me.GroupBox1.Controls.Add(Me.bt_tach_ban)
        Me.GroupBox1.Controls.Add(Me.bt_chuyen_ban)
        Me.GroupBox1.Controls.Add(Me.bt_gop_ban)
        Me.GroupBox1.Controls.Add(Me.lbl_banchon)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.bt_ketthuc)
        Me.GroupBox1.Controls.Add(Me.bt_huyban)
        Me.GroupBox1.Controls.Add(Me.bt_batdau)
        Me.GroupBox1.Controls.Add(Me.lbl_gioketthuc)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lbl_nguoi_quan_ly)
        Me.GroupBox1.Controls.Add(Me.lbl_gio_batdau)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lbl_ms_ban_chon)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(463, 182)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lbl_vi_tri_ban_tam2
        '
        Me.lbl_vi_tri_ban_tam2.AutoSize = True
        Me.lbl_vi_tri_ban_tam2.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_vi_tri_ban_tam2.ForeColor = System.Drawing.Color.Black
        Me.lbl_vi_tri_ban_tam2.Location = New System.Drawing.Point(190, 89)
        Me.lbl_vi_tri_ban_tam2.Name = "lbl_vi_tri_ban_tam2"
        Me.lbl_vi_tri_ban_tam2.Size = New System.Drawing.Size(27, 16)
        Me.lbl_vi_tri_ban_tam2.TabIndex = 21
        Me.lbl_vi_tri_ban_tam2.Text = "vi tri"
        Me.lbl_vi_tri_ban_tam2.Visible = False
        '
        'lbl_vi_tri_ban_tam
        '
        Me.lbl_vi_tri_ban_tam.AutoSize = True
        Me.lbl_vi_tri_ban_tam.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_vi_tri_ban_tam.ForeColor = System.Drawing.Color.Black
        Me.lbl_vi_tri_ban_tam.Location = New System.Drawing.Point(190, 65)
        Me.lbl_vi_tri_ban_tam.Name = "lbl_vi_tri_ban_tam"
        Me.lbl_vi_tri_ban_tam.Size = New System.Drawing.Size(27, 16)
        Me.lbl_vi_tri_ban_tam.TabIndex = 20
        Me.lbl_vi_tri_ban_tam.Text = "vi tri"
        Me.lbl_vi_tri_ban_tam.Visible = False
        '
        'lbl_vi_tri_ban
        '
        Me.lbl_vi_tri_ban.AutoSize = True
        Me.lbl_vi_tri_ban.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_vi_tri_ban.ForeColor = System.Drawing.Color.Black
        Me.lbl_vi_tri_ban.Location = New System.Drawing.Point(190, 55)
        Me.lbl_vi_tri_ban.Name = "lbl_vi_tri_ban"
        Me.lbl_vi_tri_ban.Size = New System.Drawing.Size(27, 16)
        Me.lbl_vi_tri_ban.TabIndex = 19
        Me.lbl_vi_tri_ban.Text = "vi tri"
        Me.lbl_vi_tri_ban.Visible = False
        '
        'bt_tach_ban
        '
        Me.bt_tach_ban.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.bt_tach_ban.ForeColor = System.Drawing.Color.Black
        Me.bt_tach_ban.Location = New System.Drawing.Point(225, 135)
        Me.bt_tach_ban.Name = "bt_tach_ban"
        Me.bt_tach_ban.Size = New System.Drawing.Size(100, 40)
        Me.bt_tach_ban.TabIndex = 17
        Me.bt_tach_ban.Text = "Tách phòng"
        Me.bt_tach_ban.UseVisualStyleBackColor = True
        '
        'bt_chuyen_ban
        '
        Me.bt_chuyen_ban.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.bt_chuyen_ban.ForeColor = System.Drawing.Color.Black
        Me.bt_chuyen_ban.Location = New System.Drawing.Point(9, 135)
        Me.bt_chuyen_ban.Name = "bt_chuyen_ban"
        Me.bt_chuyen_ban.Size = New System.Drawing.Size(110, 38)
        Me.bt_chuyen_ban.TabIndex = 15
        Me.bt_chuyen_ban.Text = "Chuyển phòng"
        Me.bt_chuyen_ban.UseVisualStyleBackColor = True
        '
        'bt_gop_ban
        '
        Me.bt_gop_ban.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.bt_gop_ban.ForeColor = System.Drawing.Color.Black
        Me.bt_gop_ban.Location = New System.Drawing.Point(128, 134)
        Me.bt_gop_ban.Name = "bt_gop_ban"
        Me.bt_gop_ban.Size = New System.Drawing.Size(90, 40)
        Me.bt_gop_ban.TabIndex = 16
        Me.bt_gop_ban.Text = "Gộp phòng"
        Me.bt_gop_ban.UseVisualStyleBackColor = True
        '
        'lbl_banchon
        '
        Me.lbl_banchon.AutoSize = True
        Me.lbl_banchon.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_banchon.ForeColor = System.Drawing.Color.Red
        Me.lbl_banchon.Location = New System.Drawing.Point(85, 49)
        Me.lbl_banchon.Name = "lbl_banchon"
        Me.lbl_banchon.Size = New System.Drawing.Size(98, 22)
        Me.lbl_banchon.TabIndex = 10
        Me.lbl_banchon.Text = "Phòng 01"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(6, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 18)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Vị trí:"
        '
        'bt_ketthuc
        '
        Me.bt_ketthuc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_ketthuc.ForeColor = System.Drawing.Color.Black
        Me.bt_ketthuc.Location = New System.Drawing.Point(344, 76)
        Me.bt_ketthuc.Name = "bt_ketthuc"
        Me.bt_ketthuc.Size = New System.Drawing.Size(113, 40)
        Me.bt_ketthuc.TabIndex = 8
        Me.bt_ketthuc.Text = "Kết thúc"
        Me.bt_ketthuc.UseVisualStyleBackColor = True
        '
        'bt_huyban
        '
        Me.bt_huyban.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_huyban.ForeColor = System.Drawing.Color.Black
        Me.bt_huyban.Location = New System.Drawing.Point(344, 133)
        Me.bt_huyban.Name = "bt_huyban"
        Me.bt_huyban.Size = New System.Drawing.Size(113, 40)
        Me.bt_huyban.TabIndex = 7
        Me.bt_huyban.Text = "Hủy bỏ"
        Me.bt_huyban.UseVisualStyleBackColor = True
        '
        'bt_batdau
        '
        Me.bt_batdau.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_batdau.ForeColor = System.Drawing.Color.Black
        Me.bt_batdau.Location = New System.Drawing.Point(344, 13)
        Me.bt_batdau.Name = "bt_batdau"
        Me.bt_batdau.Size = New System.Drawing.Size(113, 40)
        Me.bt_batdau.TabIndex = 6
        Me.bt_batdau.Text = "Bắt đầu"
        Me.bt_batdau.UseVisualStyleBackColor = True
        '
        'lbl_gioketthuc
        '
        Me.lbl_gioketthuc.AutoSize = True
        Me.lbl_gioketthuc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gioketthuc.ForeColor = System.Drawing.Color.Black
        Me.lbl_gioketthuc.Location = New System.Drawing.Point(85, 107)
        Me.lbl_gioketthuc.Name = "lbl_gioketthuc"
        Me.lbl_gioketthuc.Size = New System.Drawing.Size(89, 19)
        Me.lbl_gioketthuc.TabIndex = 5
        Me.lbl_gioketthuc.Text = "09/09/2016"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(6, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Giờ ra:"
        '
        'lbl_nguoi_quan_ly
        '
        Me.lbl_nguoi_quan_ly.AutoSize = True
        Me.lbl_nguoi_quan_ly.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_nguoi_quan_ly.ForeColor = System.Drawing.Color.Black
        Me.lbl_nguoi_quan_ly.Location = New System.Drawing.Point(85, 15)
        Me.lbl_nguoi_quan_ly.Name = "lbl_nguoi_quan_ly"
        Me.lbl_nguoi_quan_ly.Size = New System.Drawing.Size(139, 22)
        Me.lbl_nguoi_quan_ly.TabIndex = 3
        Me.lbl_nguoi_quan_ly.Text = "Nguyễn Văn A"
        '
        'lbl_gio_batdau
        '
        Me.lbl_gio_batdau.AutoSize = True
        Me.lbl_gio_batdau.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gio_batdau.ForeColor = System.Drawing.Color.Black
        Me.lbl_gio_batdau.Location = New System.Drawing.Point(85, 79)
        Me.lbl_gio_batdau.Name = "lbl_gio_batdau"
        Me.lbl_gio_batdau.Size = New System.Drawing.Size(89, 19)
        Me.lbl_gio_batdau.TabIndex = 2
        Me.lbl_gio_batdau.Text = "09/09/2016"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Nhân viên:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Giờ vào:"
        '
        'lbl_ms_ban_chon
        '
        Me.lbl_ms_ban_chon.AutoSize = True
        Me.lbl_ms_ban_chon.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ms_ban_chon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_ms_ban_chon.Location = New System.Drawing.Point(174, 50)
        Me.lbl_ms_ban_chon.Name = "lbl_ms_ban_chon"
        Me.lbl_ms_ban_chon.Size = New System.Drawing.Size(84, 22)
        Me.lbl_ms_ban_chon.TabIndex = 18
        Me.lbl_ms_ban_chon.Text = "ms_ban"
        Me.lbl_ms_ban_chon.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.gr_menu_goi)
        Me.GroupBox5.Controls.Add(Me.tx_sl_them)
        Me.GroupBox5.Controls.Add(Me.bt_dat_sl)
        Me.GroupBox5.Controls.Add(Me.bt_remove_mon_bill)
        Me.GroupBox5.Controls.Add(Me.bt_giam_sl)
        Me.GroupBox5.Controls.Add(Me.bt_them_sl)
        Me.GroupBox5.Controls.Add(Me.lbl_row_bill)
        Me.GroupBox5.Controls.Add(Me.lbl_ms_mon_bill)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.lbl_mon_change)
        Me.GroupBox5.Controls.Add(Me.grv_dagoi_load)
        Me.GroupBox5.Controls.Add(Me.gr_phong)
        Me.GroupBox5.Controls.Add(Me.gr_kindphong)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(3, 186)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(466, 220)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Danh sách đã gọi"
        '
        'gr_menu_goi
        '
        Me.gr_menu_goi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gr_menu_goi.BackgroundColor = System.Drawing.Color.White
        Me.gr_menu_goi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gr_menu_goi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.Column33, Me.Column34})
        Me.gr_menu_goi.Location = New System.Drawing.Point(9, 25)
        Me.gr_menu_goi.Name = "gr_menu_goi"
        Me.gr_menu_goi.RowHeadersVisible = False
        Me.gr_menu_goi.RowTemplate.Height = 35
        Me.gr_menu_goi.Size = New System.Drawing.Size(454, 121)
        Me.gr_menu_goi.TabIndex = 1
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "TT"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 30
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Ms"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Ms_ban"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "SP dịch vụ"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 140
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "ĐVT"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 50
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Giá"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 80
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "SL"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Width = 35
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "T. Tiền"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.Width = 90
        '
        'Column33
        '
        Me.Column33.HeaderText = "Ms món"
        Me.Column33.Name = "Column33"
        Me.Column33.Visible = False
        '
        'Column34
        '
        Me.Column34.HeaderText = "CT"
        Me.Column34.Name = "Column34"
        Me.Column34.Visible = False
        '
        'tx_sl_them
        '
        Me.tx_sl_them.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tx_sl_them.BackColor = System.Drawing.Color.White
        Me.tx_sl_them.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.tx_sl_them.Location = New System.Drawing.Point(7, 164)
        Me.tx_sl_them.Name = "tx_sl_them"
        Me.tx_sl_them.ReadOnly = True
        Me.tx_sl_them.Size = New System.Drawing.Size(76, 48)
        Me.tx_sl_them.TabIndex = 14
        Me.tx_sl_them.Text = "1"
        '
        'bt_dat_sl
        '
        Me.bt_dat_sl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt_dat_sl.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_dat_sl.ForeColor = System.Drawing.Color.Black
        Me.bt_dat_sl.Location = New System.Drawing.Point(102, 173)
        Me.bt_dat_sl.Name = "bt_dat_sl"
        Me.bt_dat_sl.Size = New System.Drawing.Size(66, 39)
        Me.bt_dat_sl.TabIndex = 22
        Me.bt_dat_sl.Text = "Đặt"
        Me.bt_dat_sl.UseVisualStyleBackColor = True
        '
        'bt_remove_mon_bill
        '
        Me.bt_remove_mon_bill.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt_remove_mon_bill.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_remove_mon_bill.ForeColor = System.Drawing.Color.Black
        Me.bt_remove_mon_bill.Location = New System.Drawing.Point(385, 173)
        Me.bt_remove_mon_bill.Name = "bt_remove_mon_bill"
        Me.bt_remove_mon_bill.Size = New System.Drawing.Size(66, 39)
        Me.bt_remove_mon_bill.TabIndex = 21
        Me.bt_remove_mon_bill.Text = "Bỏ"
        Me.bt_remove_mon_bill.UseVisualStyleBackColor = True
        '
        'bt_giam_sl
        '
        Me.bt_giam_sl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt_giam_sl.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_giam_sl.ForeColor = System.Drawing.Color.Black
        Me.bt_giam_sl.Location = New System.Drawing.Point(294, 173)
        Me.bt_giam_sl.Name = "bt_giam_sl"
        Me.bt_giam_sl.Size = New System.Drawing.Size(66, 39)
        Me.bt_giam_sl.TabIndex = 18
        Me.bt_giam_sl.Text = "Giảm"
        Me.bt_giam_sl.UseVisualStyleBackColor = True
        '
        'bt_them_sl
        '
        Me.bt_them_sl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt_them_sl.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_them_sl.ForeColor = System.Drawing.Color.Black
        Me.bt_them_sl.Location = New System.Drawing.Point(196, 173)
        Me.bt_them_sl.Name = "bt_them_sl"
        Me.bt_them_sl.Size = New System.Drawing.Size(66, 39)
        Me.bt_them_sl.TabIndex = 17
        Me.bt_them_sl.Text = "Thêm"
        Me.bt_them_sl.UseVisualStyleBackColor = True
        '
        'lbl_row_bill
        '
        Me.lbl_row_bill.AutoSize = True
        Me.lbl_row_bill.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_row_bill.ForeColor = System.Drawing.Color.Black
        Me.lbl_row_bill.Location = New System.Drawing.Point(272, 165)
        Me.lbl_row_bill.Name = "lbl_row_bill"
        Me.lbl_row_bill.Size = New System.Drawing.Size(63, 18)
        Me.lbl_row_bill.TabIndex = 20
        Me.lbl_row_bill.Text = "row_bill"
        Me.lbl_row_bill.Visible = False
        '
        'lbl_ms_mon_bill
        '
        Me.lbl_ms_mon_bill.AutoSize = True
        Me.lbl_ms_mon_bill.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ms_mon_bill.ForeColor = System.Drawing.Color.Black
        Me.lbl_ms_mon_bill.Location = New System.Drawing.Point(166, 165)
        Me.lbl_ms_mon_bill.Name = "lbl_ms_mon_bill"
        Me.lbl_ms_mon_bill.Size = New System.Drawing.Size(95, 18)
        Me.lbl_ms_mon_bill.TabIndex = 19
        Me.lbl_ms_mon_bill.Text = "ms_mon_bill"
        Me.lbl_ms_mon_bill.Visible = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(98, 150)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "SP dịch vụ:"
        '
        'lbl_mon_change
        '
        Me.lbl_mon_change.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_mon_change.AutoSize = True
        Me.lbl_mon_change.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.lbl_mon_change.ForeColor = System.Drawing.Color.Black
        Me.lbl_mon_change.Location = New System.Drawing.Point(169, 149)
        Me.lbl_mon_change.Name = "lbl_mon_change"
        Me.lbl_mon_change.Size = New System.Drawing.Size(95, 19)
        Me.lbl_mon_change.TabIndex = 3
        Me.lbl_mon_change.Text = "Chưa chọn"
        '
        'grv_dagoi_load
        '
        Me.grv_dagoi_load.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_dagoi_load.Location = New System.Drawing.Point(94, 58)
        Me.grv_dagoi_load.Name = "grv_dagoi_load"
        Me.grv_dagoi_load.Size = New System.Drawing.Size(85, 30)
        Me.grv_dagoi_load.TabIndex = 0
        Me.grv_dagoi_load.Visible = False
        '
        'gr_phong
        '
        Me.gr_phong.AllowUserToAddRows = False
        Me.gr_phong.AllowUserToDeleteRows = False
        Me.gr_phong.BackgroundColor = System.Drawing.Color.White
        Me.gr_phong.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gr_phong.Location = New System.Drawing.Point(205, 94)
        Me.gr_phong.Name = "gr_phong"
        Me.gr_phong.Size = New System.Drawing.Size(166, 40)
        Me.gr_phong.TabIndex = 40
        Me.gr_phong.Visible = False
        '
        'gr_kindphong
        '
        Me.gr_kindphong.AllowUserToAddRows = False
        Me.gr_kindphong.AllowUserToDeleteRows = False
        Me.gr_kindphong.BackgroundColor = System.Drawing.Color.White
        Me.gr_kindphong.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gr_kindphong.Location = New System.Drawing.Point(19, 94)
        Me.gr_kindphong.Name = "gr_kindphong"
        Me.gr_kindphong.ReadOnly = True
        Me.gr_kindphong.RowHeadersVisible = False
        Me.gr_kindphong.Size = New System.Drawing.Size(164, 40)
        Me.gr_kindphong.TabIndex = 39
        Me.gr_kindphong.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox4.Controls.Add(Me.bt_hattiep)
        Me.GroupBox4.Controls.Add(Me.bt_tong_tien)
        Me.GroupBox4.Controls.Add(Me.tx_tien_thuc_don)
        Me.GroupBox4.Controls.Add(Me.tx_kh_dua)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.tx_thoi_lai)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.tx_tra_truoc)
        Me.GroupBox4.Controls.Add(Me.bt_xuat_phieu_in)
        Me.GroupBox4.Controls.Add(Me.lbl_pr_machine)
        Me.GroupBox4.Controls.Add(Me.lbl_pr_paper)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.tx_tien_gio)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.tx_tong_tien)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.tx_tien_giam)
        Me.GroupBox4.Controls.Add(Me.tx_phu_thu)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(3, 397)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(457, 201)
        Me.GroupBox4.TabIndex = 23
        Me.GroupBox4.TabStop = False
        '
        'bt_hattiep
        '
        Me.bt_hattiep.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_hattiep.ForeColor = System.Drawing.Color.Black
        Me.bt_hattiep.Location = New System.Drawing.Point(6, 153)
        Me.bt_hattiep.Name = "bt_hattiep"
        Me.bt_hattiep.Size = New System.Drawing.Size(128, 45)
        Me.bt_hattiep.TabIndex = 69
        Me.bt_hattiep.Text = "Hát tiếp"
        Me.bt_hattiep.UseVisualStyleBackColor = True
        Me.bt_hattiep.Visible = False
        '
        'bt_tong_tien
        '
        Me.bt_tong_tien.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_tong_tien.ForeColor = System.Drawing.Color.Black
        Me.bt_tong_tien.Location = New System.Drawing.Point(156, 153)
        Me.bt_tong_tien.Name = "bt_tong_tien"
        Me.bt_tong_tien.Size = New System.Drawing.Size(126, 45)
        Me.bt_tong_tien.TabIndex = 23
        Me.bt_tong_tien.Text = "In tạm tính"
        Me.bt_tong_tien.UseVisualStyleBackColor = True
        '
        'tx_tien_thuc_don
        '
        Me.tx_tien_thuc_don.BackColor = System.Drawing.Color.White
        Me.tx_tien_thuc_don.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_tien_thuc_don.Location = New System.Drawing.Point(94, 15)
        Me.tx_tien_thuc_don.Name = "tx_tien_thuc_don"
        Me.tx_tien_thuc_don.ReadOnly = True
        Me.tx_tien_thuc_don.Size = New System.Drawing.Size(111, 26)
        Me.tx_tien_thuc_don.TabIndex = 16
        Me.tx_tien_thuc_don.Text = "0"
        '
        'tx_kh_dua
        '
        Me.tx_kh_dua.BackColor = System.Drawing.Color.White
        Me.tx_kh_dua.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.tx_kh_dua.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tx_kh_dua.Location = New System.Drawing.Point(307, 80)
        Me.tx_kh_dua.Name = "tx_kh_dua"
        Me.tx_kh_dua.ReadOnly = True
        Me.tx_kh_dua.Size = New System.Drawing.Size(102, 35)
        Me.tx_kh_dua.TabIndex = 64
        Me.tx_kh_dua.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(407, 87)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 19)
        Me.Label15.TabIndex = 68
        Me.Label15.Text = "Ngàn"
        '
        'tx_thoi_lai
        '
        Me.tx_thoi_lai.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.tx_thoi_lai.ForeColor = System.Drawing.Color.Blue
        Me.tx_thoi_lai.Location = New System.Drawing.Point(307, 121)
        Me.tx_thoi_lai.Name = "tx_thoi_lai"
        Me.tx_thoi_lai.Size = New System.Drawing.Size(137, 29)
        Me.tx_thoi_lai.TabIndex = 67
        Me.tx_thoi_lai.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(216, 127)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(77, 18)
        Me.Label14.TabIndex = 66
        Me.Label14.Text = "Tiền thừa:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(213, 52)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 18)
        Me.Label13.TabIndex = 65
        Me.Label13.Text = "Thanh toán:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(216, 91)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(89, 18)
        Me.Label12.TabIndex = 63
        Me.Label12.Text = "Khách đưa:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(4, 118)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 18)
        Me.Label11.TabIndex = 62
        Me.Label11.Text = "Trả trước:"
        '
        'tx_tra_truoc
        '
        Me.tx_tra_truoc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_tra_truoc.Location = New System.Drawing.Point(94, 115)
        Me.tx_tra_truoc.Name = "tx_tra_truoc"
        Me.tx_tra_truoc.Size = New System.Drawing.Size(111, 26)
        Me.tx_tra_truoc.TabIndex = 61
        Me.tx_tra_truoc.Text = "0"
        '
        'bt_xuat_phieu_in
        '
        Me.bt_xuat_phieu_in.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_xuat_phieu_in.ForeColor = System.Drawing.Color.Black
        Me.bt_xuat_phieu_in.Location = New System.Drawing.Point(301, 153)
        Me.bt_xuat_phieu_in.Name = "bt_xuat_phieu_in"
        Me.bt_xuat_phieu_in.Size = New System.Drawing.Size(144, 45)
        Me.bt_xuat_phieu_in.TabIndex = 22
        Me.bt_xuat_phieu_in.Text = "Xuất bill"
        Me.bt_xuat_phieu_in.UseVisualStyleBackColor = True
        '
        'lbl_pr_machine
        '
        Me.lbl_pr_machine.AutoSize = True
        Me.lbl_pr_machine.Location = New System.Drawing.Point(82, 145)
        Me.lbl_pr_machine.Name = "lbl_pr_machine"
        Me.lbl_pr_machine.Size = New System.Drawing.Size(26, 20)
        Me.lbl_pr_machine.TabIndex = 60
        Me.lbl_pr_machine.Text = "ms"
        Me.lbl_pr_machine.Visible = False
        '
        'lbl_pr_paper
        '
        Me.lbl_pr_paper.AutoSize = True
        Me.lbl_pr_paper.Location = New System.Drawing.Point(56, 145)
        Me.lbl_pr_paper.Name = "lbl_pr_paper"
        Me.lbl_pr_paper.Size = New System.Drawing.Size(26, 20)
        Me.lbl_pr_paper.TabIndex = 59
        Me.lbl_pr_paper.Text = "ms"
        Me.lbl_pr_paper.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(4, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 18)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Tiền phòng:"
        '
        'tx_tien_gio
        '
        Me.tx_tien_gio.BackColor = System.Drawing.Color.White
        Me.tx_tien_gio.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_tien_gio.Location = New System.Drawing.Point(94, 49)
        Me.tx_tien_gio.Name = "tx_tien_gio"
        Me.tx_tien_gio.ReadOnly = True
        Me.tx_tien_gio.Size = New System.Drawing.Size(111, 26)
        Me.tx_tien_gio.TabIndex = 13
        Me.tx_tien_gio.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(4, 86)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 18)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Phụ thu:"
        '
        'tx_tong_tien
        '
        Me.tx_tong_tien.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.tx_tong_tien.ForeColor = System.Drawing.Color.Red
        Me.tx_tong_tien.Location = New System.Drawing.Point(307, 46)
        Me.tx_tong_tien.Name = "tx_tong_tien"
        Me.tx_tong_tien.Size = New System.Drawing.Size(138, 29)
        Me.tx_tong_tien.TabIndex = 21
        Me.tx_tong_tien.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(4, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 18)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "SP DV:"
        '
        'tx_tien_giam
        '
        Me.tx_tien_giam.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_tien_giam.Location = New System.Drawing.Point(307, 15)
        Me.tx_tien_giam.Name = "tx_tien_giam"
        Me.tx_tien_giam.Size = New System.Drawing.Size(138, 26)
        Me.tx_tien_giam.TabIndex = 19
        Me.tx_tien_giam.Text = "0"
        '
        'tx_phu_thu
        '
        Me.tx_phu_thu.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_phu_thu.Location = New System.Drawing.Point(94, 83)
        Me.tx_phu_thu.Name = "tx_phu_thu"
        Me.tx_phu_thu.Size = New System.Drawing.Size(111, 26)
        Me.tx_phu_thu.TabIndex = 17
        Me.tx_phu_thu.Text = "0"
    End Sub

End Class
