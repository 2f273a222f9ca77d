<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tao_hang_moi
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tao_hang_moi))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.gr_ct = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_row_nl_ct = New System.Windows.Forms.Label()
        Me.gr_nguyenlieu = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_row_nl = New System.Windows.Forms.Label()
        Me.lbl_ms_nl_ct = New System.Windows.Forms.Label()
        Me.lbl_ms_nl = New System.Windows.Forms.Label()
        Me.grv_hang = New System.Windows.Forms.DataGridView()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bt_remove_ct = New System.Windows.Forms.Button()
        Me.bt_change_ct = New System.Windows.Forms.Button()
        Me.bt_add_ct = New System.Windows.Forms.Button()
        Me.tx_slnl = New System.Windows.Forms.TextBox()
        Me.lbl_nl = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tx_gia_mv = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cb_ct = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.bt_add = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt_nhap_lai = New System.Windows.Forms.Button()
        Me.tx_code = New System.Windows.Forms.TextBox()
        Me.cb_nhom_set = New System.Windows.Forms.ComboBox()
        Me.pb_logo = New System.Windows.Forms.PictureBox()
        Me.bt_up_ima = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tx_giasi = New System.Windows.Forms.TextBox()
        Me.bt_import_excel = New System.Windows.Forms.Button()
        Me.bt_remove = New System.Windows.Forms.Button()
        Me.bt_change = New System.Windows.Forms.Button()
        Me.lbl_ms_hang = New System.Windows.Forms.Label()
        Me.tx_select = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tx_code_hang = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tx_soluong = New System.Windows.Forms.TextBox()
        Me.tx_gia = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tx_dvt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bt_dong = New System.Windows.Forms.Button()
        Me.ttip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.gr_ct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gr_nguyenlieu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grv_hang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gr_ct)
        Me.GroupBox1.Controls.Add(Me.lbl_row_nl_ct)
        Me.GroupBox1.Controls.Add(Me.gr_nguyenlieu)
        Me.GroupBox1.Controls.Add(Me.lbl_row_nl)
        Me.GroupBox1.Controls.Add(Me.lbl_ms_nl_ct)
        Me.GroupBox1.Controls.Add(Me.lbl_ms_nl)
        Me.GroupBox1.Controls.Add(Me.grv_hang)
        Me.GroupBox1.Controls.Add(Me.bt_remove_ct)
        Me.GroupBox1.Controls.Add(Me.bt_change_ct)
        Me.GroupBox1.Controls.Add(Me.bt_add_ct)
        Me.GroupBox1.Controls.Add(Me.tx_slnl)
        Me.GroupBox1.Controls.Add(Me.lbl_nl)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.tx_gia_mv)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.cb_ct)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.bt_add)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.bt_nhap_lai)
        Me.GroupBox1.Controls.Add(Me.tx_code)
        Me.GroupBox1.Controls.Add(Me.cb_nhom_set)
        Me.GroupBox1.Controls.Add(Me.pb_logo)
        Me.GroupBox1.Controls.Add(Me.bt_up_ima)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.tx_giasi)
        Me.GroupBox1.Controls.Add(Me.bt_import_excel)
        Me.GroupBox1.Controls.Add(Me.bt_remove)
        Me.GroupBox1.Controls.Add(Me.bt_change)
        Me.GroupBox1.Controls.Add(Me.lbl_ms_hang)
        Me.GroupBox1.Controls.Add(Me.tx_select)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.tx_code_hang)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.tx_soluong)
        Me.GroupBox1.Controls.Add(Me.tx_gia)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.tx_dvt)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.bt_dong)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(884, 476)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        '
        'gr_ct
        '
        Me.gr_ct.BackgroundColor = System.Drawing.Color.White
        Me.gr_ct.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gr_ct.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.Column9, Me.Column12})
        Me.gr_ct.Location = New System.Drawing.Point(574, 39)
        Me.gr_ct.Name = "gr_ct"
        Me.gr_ct.ReadOnly = True
        Me.gr_ct.RowHeadersVisible = False
        Me.gr_ct.Size = New System.Drawing.Size(304, 141)
        Me.gr_ct.TabIndex = 53
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Ms"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Nguyên liệu"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 180
        '
        'Column9
        '
        Me.Column9.HeaderText = "Số lượng"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        '
        'Column12
        '
        Me.Column12.HeaderText = "Ms_nl"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Visible = False
        '
        'lbl_row_nl_ct
        '
        Me.lbl_row_nl_ct.AutoSize = True
        Me.lbl_row_nl_ct.Location = New System.Drawing.Point(658, 100)
        Me.lbl_row_nl_ct.Name = "lbl_row_nl_ct"
        Me.lbl_row_nl_ct.Size = New System.Drawing.Size(29, 17)
        Me.lbl_row_nl_ct.TabIndex = 44
        Me.lbl_row_nl_ct.Text = "ms"
        Me.lbl_row_nl_ct.Visible = False
        '
        'gr_nguyenlieu
        '
        Me.gr_nguyenlieu.BackgroundColor = System.Drawing.Color.White
        Me.gr_nguyenlieu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gr_nguyenlieu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.gr_nguyenlieu.Location = New System.Drawing.Point(574, 269)
        Me.gr_nguyenlieu.Name = "gr_nguyenlieu"
        Me.gr_nguyenlieu.ReadOnly = True
        Me.gr_nguyenlieu.RowHeadersVisible = False
        Me.gr_nguyenlieu.Size = New System.Drawing.Size(304, 199)
        Me.gr_nguyenlieu.TabIndex = 55
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Ms"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Nguyên liệu"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 180
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "ĐVT"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'lbl_row_nl
        '
        Me.lbl_row_nl.AutoSize = True
        Me.lbl_row_nl.Location = New System.Drawing.Point(638, 326)
        Me.lbl_row_nl.Name = "lbl_row_nl"
        Me.lbl_row_nl.Size = New System.Drawing.Size(29, 17)
        Me.lbl_row_nl.TabIndex = 64
        Me.lbl_row_nl.Text = "ms"
        Me.lbl_row_nl.Visible = False
        '
        'lbl_ms_nl_ct
        '
        Me.lbl_ms_nl_ct.AutoSize = True
        Me.lbl_ms_nl_ct.Location = New System.Drawing.Point(623, 100)
        Me.lbl_ms_nl_ct.Name = "lbl_ms_nl_ct"
        Me.lbl_ms_nl_ct.Size = New System.Drawing.Size(29, 17)
        Me.lbl_ms_nl_ct.TabIndex = 43
        Me.lbl_ms_nl_ct.Text = "ms"
        Me.lbl_ms_nl_ct.Visible = False
        '
        'lbl_ms_nl
        '
        Me.lbl_ms_nl.AutoSize = True
        Me.lbl_ms_nl.Location = New System.Drawing.Point(603, 326)
        Me.lbl_ms_nl.Name = "lbl_ms_nl"
        Me.lbl_ms_nl.Size = New System.Drawing.Size(29, 17)
        Me.lbl_ms_nl.TabIndex = 43
        Me.lbl_ms_nl.Text = "ms"
        Me.lbl_ms_nl.Visible = False
        '
        'grv_hang
        '
        Me.grv_hang.BackgroundColor = System.Drawing.Color.White
        Me.grv_hang.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_hang.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column13, Me.Column4, Me.Column5, Me.Column6, Me.Column2, Me.Column3, Me.Column7, Me.Column1, Me.Column8, Me.Column10, Me.Column11})
        Me.grv_hang.Location = New System.Drawing.Point(305, 16)
        Me.grv_hang.Name = "grv_hang"
        Me.grv_hang.ReadOnly = True
        Me.grv_hang.RowHeadersVisible = False
        Me.grv_hang.Size = New System.Drawing.Size(260, 416)
        Me.grv_hang.TabIndex = 36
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
        Me.Column13.HeaderText = "SP dịch vụ"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Width = 150
        '
        'Column4
        '
        Me.Column4.HeaderText = "Ảnh"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "Mã hàng"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Visible = False
        '
        'Column6
        '
        Me.Column6.HeaderText = "Mã vạch"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "ĐVT"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "Giá"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'Column7
        '
        Me.Column7.HeaderText = "Giá KM"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "S.Lượng"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 90
        '
        'Column8
        '
        Me.Column8.HeaderText = "Nhóm"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Visible = False
        '
        'Column10
        '
        Me.Column10.HeaderText = "Giá mua vào"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Visible = False
        '
        'Column11
        '
        Me.Column11.HeaderText = "Công thức"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Visible = False
        '
        'bt_remove_ct
        '
        Me.bt_remove_ct.ForeColor = System.Drawing.Color.Green
        Me.bt_remove_ct.Location = New System.Drawing.Point(817, 207)
        Me.bt_remove_ct.Name = "bt_remove_ct"
        Me.bt_remove_ct.Size = New System.Drawing.Size(61, 28)
        Me.bt_remove_ct.TabIndex = 63
        Me.bt_remove_ct.Text = "Bỏ"
        Me.bt_remove_ct.UseVisualStyleBackColor = True
        '
        'bt_change_ct
        '
        Me.bt_change_ct.ForeColor = System.Drawing.Color.Green
        Me.bt_change_ct.Location = New System.Drawing.Point(750, 207)
        Me.bt_change_ct.Name = "bt_change_ct"
        Me.bt_change_ct.Size = New System.Drawing.Size(61, 28)
        Me.bt_change_ct.TabIndex = 62
        Me.bt_change_ct.Text = "Đổi"
        Me.bt_change_ct.UseVisualStyleBackColor = True
        '
        'bt_add_ct
        '
        Me.bt_add_ct.ForeColor = System.Drawing.Color.Green
        Me.bt_add_ct.Location = New System.Drawing.Point(683, 207)
        Me.bt_add_ct.Name = "bt_add_ct"
        Me.bt_add_ct.Size = New System.Drawing.Size(61, 28)
        Me.bt_add_ct.TabIndex = 61
        Me.bt_add_ct.Text = "Thêm"
        Me.bt_add_ct.UseVisualStyleBackColor = True
        '
        'tx_slnl
        '
        Me.tx_slnl.Location = New System.Drawing.Point(574, 209)
        Me.tx_slnl.Name = "tx_slnl"
        Me.tx_slnl.Size = New System.Drawing.Size(58, 25)
        Me.tx_slnl.TabIndex = 60
        '
        'lbl_nl
        '
        Me.lbl_nl.AutoSize = True
        Me.lbl_nl.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_nl.Location = New System.Drawing.Point(571, 186)
        Me.lbl_nl.Name = "lbl_nl"
        Me.lbl_nl.Size = New System.Drawing.Size(131, 18)
        Me.lbl_nl.TabIndex = 59
        Me.lbl_nl.Text = "Nguyên liệu chọn"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(245, 348)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(38, 17)
        Me.Label14.TabIndex = 58
        Me.Label14.Text = "VNĐ"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(5, 348)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 17)
        Me.Label15.TabIndex = 57
        Me.Label15.Text = "Mua vào:"
        '
        'tx_gia_mv
        '
        Me.tx_gia_mv.Location = New System.Drawing.Point(88, 345)
        Me.tx_gia_mv.Name = "tx_gia_mv"
        Me.tx_gia_mv.Size = New System.Drawing.Size(151, 25)
        Me.tx_gia_mv.TabIndex = 9
        Me.tx_gia_mv.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(571, 247)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(151, 17)
        Me.Label13.TabIndex = 54
        Me.Label13.Text = "Nguyên liệu trong kho:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(571, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(185, 17)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "Công thức nguyên liệu vào:"
        '
        'cb_ct
        '
        Me.cb_ct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_ct.FormattingEnabled = True
        Me.cb_ct.Items.AddRange(New Object() {"Không công thức nguyên liệu vào", "Có công thức nguyên liệu vào"})
        Me.cb_ct.Location = New System.Drawing.Point(8, 248)
        Me.cb_ct.Name = "cb_ct"
        Me.cb_ct.Size = New System.Drawing.Size(288, 25)
        Me.cb_ct.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(245, 317)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 17)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "VNĐ"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(245, 286)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 17)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "VNĐ"
        '
        'bt_add
        '
        Me.bt_add.ForeColor = System.Drawing.Color.Green
        Me.bt_add.Location = New System.Drawing.Point(90, 440)
        Me.bt_add.Name = "bt_add"
        Me.bt_add.Size = New System.Drawing.Size(92, 28)
        Me.bt_add.TabIndex = 13
        Me.bt_add.Text = "Thêm mới"
        Me.bt_add.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 410)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 17)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Mã vạch:"
        '
        'bt_nhap_lai
        '
        Me.bt_nhap_lai.ForeColor = System.Drawing.Color.Green
        Me.bt_nhap_lai.Location = New System.Drawing.Point(8, 440)
        Me.bt_nhap_lai.Name = "bt_nhap_lai"
        Me.bt_nhap_lai.Size = New System.Drawing.Size(79, 28)
        Me.bt_nhap_lai.TabIndex = 44
        Me.bt_nhap_lai.Text = "Nhập lại"
        Me.bt_nhap_lai.UseVisualStyleBackColor = True
        '
        'tx_code
        '
        Me.tx_code.Location = New System.Drawing.Point(88, 407)
        Me.tx_code.Name = "tx_code"
        Me.tx_code.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tx_code.Size = New System.Drawing.Size(208, 25)
        Me.tx_code.TabIndex = 11
        '
        'cb_nhom_set
        '
        Me.cb_nhom_set.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_nhom_set.FormattingEnabled = True
        Me.cb_nhom_set.Location = New System.Drawing.Point(90, 16)
        Me.cb_nhom_set.Name = "cb_nhom_set"
        Me.cb_nhom_set.Size = New System.Drawing.Size(206, 25)
        Me.cb_nhom_set.TabIndex = 1
        '
        'pb_logo
        '
        Me.pb_logo.Location = New System.Drawing.Point(183, 76)
        Me.pb_logo.Name = "pb_logo"
        Me.pb_logo.Size = New System.Drawing.Size(113, 104)
        Me.pb_logo.TabIndex = 48
        Me.pb_logo.TabStop = False
        '
        'bt_up_ima
        '
        Me.bt_up_ima.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_up_ima.Location = New System.Drawing.Point(88, 76)
        Me.bt_up_ima.Name = "bt_up_ima"
        Me.bt_up_ima.Size = New System.Drawing.Size(89, 27)
        Me.bt_up_ima.TabIndex = 3
        Me.bt_up_ima.Text = "Chọn ảnh"
        Me.bt_up_ima.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 317)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 17)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Giá KM:"
        '
        'tx_giasi
        '
        Me.tx_giasi.Location = New System.Drawing.Point(88, 314)
        Me.tx_giasi.Name = "tx_giasi"
        Me.tx_giasi.Size = New System.Drawing.Size(151, 25)
        Me.tx_giasi.TabIndex = 8
        Me.tx_giasi.Text = "0"
        '
        'bt_import_excel
        '
        Me.bt_import_excel.ForeColor = System.Drawing.Color.Green
        Me.bt_import_excel.Location = New System.Drawing.Point(377, 440)
        Me.bt_import_excel.Name = "bt_import_excel"
        Me.bt_import_excel.Size = New System.Drawing.Size(92, 28)
        Me.bt_import_excel.TabIndex = 18
        Me.bt_import_excel.Text = "Từ Excel"
        Me.bt_import_excel.UseVisualStyleBackColor = True
        '
        'bt_remove
        '
        Me.bt_remove.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_remove.Location = New System.Drawing.Point(280, 440)
        Me.bt_remove.Name = "bt_remove"
        Me.bt_remove.Size = New System.Drawing.Size(92, 28)
        Me.bt_remove.TabIndex = 16
        Me.bt_remove.Text = "Gỡ bỏ"
        Me.bt_remove.UseVisualStyleBackColor = True
        '
        'bt_change
        '
        Me.bt_change.ForeColor = System.Drawing.Color.Green
        Me.bt_change.Location = New System.Drawing.Point(185, 440)
        Me.bt_change.Name = "bt_change"
        Me.bt_change.Size = New System.Drawing.Size(92, 28)
        Me.bt_change.TabIndex = 14
        Me.bt_change.Text = "Thay đổi"
        Me.bt_change.UseVisualStyleBackColor = True
        '
        'lbl_ms_hang
        '
        Me.lbl_ms_hang.AutoSize = True
        Me.lbl_ms_hang.Location = New System.Drawing.Point(347, 45)
        Me.lbl_ms_hang.Name = "lbl_ms_hang"
        Me.lbl_ms_hang.Size = New System.Drawing.Size(29, 17)
        Me.lbl_ms_hang.TabIndex = 42
        Me.lbl_ms_hang.Text = "ms"
        Me.lbl_ms_hang.Visible = False
        '
        'tx_select
        '
        Me.tx_select.Location = New System.Drawing.Point(90, 47)
        Me.tx_select.Name = "tx_select"
        Me.tx_select.Size = New System.Drawing.Size(206, 25)
        Me.tx_select.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(1, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 17)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Thuộc nhóm:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 189)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 17)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Mã hàng:"
        '
        'tx_code_hang
        '
        Me.tx_code_hang.Location = New System.Drawing.Point(88, 186)
        Me.tx_code_hang.Name = "tx_code_hang"
        Me.tx_code_hang.Size = New System.Drawing.Size(208, 25)
        Me.tx_code_hang.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 379)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 17)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Số lượng:"
        '
        'tx_soluong
        '
        Me.tx_soluong.Location = New System.Drawing.Point(88, 376)
        Me.tx_soluong.Name = "tx_soluong"
        Me.tx_soluong.Size = New System.Drawing.Size(208, 25)
        Me.tx_soluong.TabIndex = 10
        Me.tx_soluong.Text = "10000"
        '
        'tx_gia
        '
        Me.tx_gia.Location = New System.Drawing.Point(88, 283)
        Me.tx_gia.Name = "tx_gia"
        Me.tx_gia.Size = New System.Drawing.Size(151, 25)
        Me.tx_gia.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 286)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 17)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Giá:"
        '
        'tx_dvt
        '
        Me.tx_dvt.Location = New System.Drawing.Point(88, 217)
        Me.tx_dvt.Name = "tx_dvt"
        Me.tx_dvt.Size = New System.Drawing.Size(208, 25)
        Me.tx_dvt.TabIndex = 5
        Me.tx_dvt.Text = "Chai"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 220)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 17)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Đơn vị tính:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 17)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Ảnh:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 17)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Tên hàng:"
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(473, 440)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(92, 28)
        Me.bt_dong.TabIndex = 20
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'ttip
        '
        Me.ttip.AutomaticDelay = 1
        Me.ttip.AutoPopDelay = 5000
        Me.ttip.InitialDelay = 1
        Me.ttip.ReshowDelay = 0
        '
        'Tao_hang_moi
        '
        Me.AcceptButton = Me.bt_add
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(898, 483)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Tao_hang_moi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Quản lý menu SP dịch vụ"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.gr_ct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gr_nguyenlieu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grv_hang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tx_gia As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tx_dvt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents tx_select As System.Windows.Forms.TextBox
    Friend WithEvents bt_add As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tx_code As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tx_soluong As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tx_code_hang As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cb_nhom_set As System.Windows.Forms.ComboBox
    Friend WithEvents grv_hang As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_ms_hang As System.Windows.Forms.Label
    Friend WithEvents bt_change As System.Windows.Forms.Button
    Friend WithEvents bt_remove As System.Windows.Forms.Button
    Friend WithEvents bt_import_excel As System.Windows.Forms.Button
    Friend WithEvents bt_nhap_lai As System.Windows.Forms.Button
    Friend WithEvents tx_giasi As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents bt_up_ima As System.Windows.Forms.Button
    Friend WithEvents pb_logo As System.Windows.Forms.PictureBox
    Friend WithEvents ttip As System.Windows.Forms.ToolTip
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cb_ct As System.Windows.Forms.ComboBox
    Friend WithEvents gr_ct As System.Windows.Forms.DataGridView
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents gr_nguyenlieu As System.Windows.Forms.DataGridView
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tx_gia_mv As System.Windows.Forms.TextBox
    Friend WithEvents lbl_nl As System.Windows.Forms.Label
    Friend WithEvents bt_remove_ct As System.Windows.Forms.Button
    Friend WithEvents bt_change_ct As System.Windows.Forms.Button
    Friend WithEvents bt_add_ct As System.Windows.Forms.Button
    Friend WithEvents tx_slnl As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_ms_nl_ct As System.Windows.Forms.Label
    Friend WithEvents lbl_ms_nl As System.Windows.Forms.Label
    Friend WithEvents lbl_row_nl As System.Windows.Forms.Label
    Friend WithEvents lbl_row_nl_ct As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
