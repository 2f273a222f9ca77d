<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Creat_bill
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Creat_bill))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tx_code_cus = New System.Windows.Forms.TextBox
        Me.cb_kind_gia = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.grv_bill = New System.Windows.Forms.DataGridView
        Me.x1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.x2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.x3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.x4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.x5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.x6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.x7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tx_name = New System.Windows.Forms.TextBox
        Me.lbl_giam = New System.Windows.Forms.Label
        Me.bt_tim_code_cus = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.tx_dia_chi = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tx_sdt = New System.Windows.Forms.TextBox
        Me.tx_code_vip = New System.Windows.Forms.TextBox
        Me.lbl_ms_bill = New System.Windows.Forms.Label
        Me.lbl_ms_custome = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tx_sl_them = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tx_no = New System.Windows.Forms.TextBox
        Me.tx_tra = New System.Windows.Forms.TextBox
        Me.tx_tong = New System.Windows.Forms.TextBox
        Me.bt_print_xuat_kho = New System.Windows.Forms.Button
        Me.bt_remove_bill = New System.Windows.Forms.Button
        Me.bt_change_bill = New System.Windows.Forms.Button
        Me.bt_creat_bill = New System.Windows.Forms.Button
        Me.lbl_ten_hang = New System.Windows.Forms.Label
        Me.bt_remove_mon_bill = New System.Windows.Forms.Button
        Me.bt_giam_sl = New System.Windows.Forms.Button
        Me.bt_them_sl = New System.Windows.Forms.Button
        Me.lbl_row_bill = New System.Windows.Forms.Label
        Me.bt_dong = New System.Windows.Forms.Button
        Me.bt_print_don_hang = New System.Windows.Forms.Button
        Me.grv_hang = New System.Windows.Forms.DataGridView
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lbl_row_hang = New System.Windows.Forms.Label
        Me.bt_tim = New System.Windows.Forms.Button
        Me.lbl_ms_hang = New System.Windows.Forms.Label
        Me.cb_nhom_set = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tx_tim = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.bt_tim_code = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.tx_code = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lbl_pr_machine = New System.Windows.Forms.Label
        Me.lbl_pr_paper = New System.Windows.Forms.Label
        Me.ti_seach_code = New System.Windows.Forms.Timer(Me.components)
        Me.ttip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.grv_bill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grv_hang, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tx_code_cus)
        Me.GroupBox1.Controls.Add(Me.cb_kind_gia)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.grv_bill)
        Me.GroupBox1.Controls.Add(Me.tx_name)
        Me.GroupBox1.Controls.Add(Me.lbl_giam)
        Me.GroupBox1.Controls.Add(Me.bt_tim_code_cus)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.tx_dia_chi)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.tx_sdt)
        Me.GroupBox1.Controls.Add(Me.tx_code_vip)
        Me.GroupBox1.Controls.Add(Me.lbl_ms_bill)
        Me.GroupBox1.Controls.Add(Me.lbl_ms_custome)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, -2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(452, 394)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'tx_code_cus
        '
        Me.tx_code_cus.Location = New System.Drawing.Point(64, 12)
        Me.tx_code_cus.Name = "tx_code_cus"
        Me.tx_code_cus.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tx_code_cus.Size = New System.Drawing.Size(138, 25)
        Me.tx_code_cus.TabIndex = 4
        '
        'cb_kind_gia
        '
        Me.cb_kind_gia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_kind_gia.FormattingEnabled = True
        Me.cb_kind_gia.Items.AddRange(New Object() {"Giá bán lẻ", "Giá bán sỉ"})
        Me.cb_kind_gia.Location = New System.Drawing.Point(296, 14)
        Me.cb_kind_gia.Name = "cb_kind_gia"
        Me.cb_kind_gia.Size = New System.Drawing.Size(138, 25)
        Me.cb_kind_gia.TabIndex = 205
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(213, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 17)
        Me.Label10.TabIndex = 204
        Me.Label10.Text = "Giá bán:"
        '
        'grv_bill
        '
        Me.grv_bill.BackgroundColor = System.Drawing.Color.White
        Me.grv_bill.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_bill.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.x1, Me.x2, Me.x3, Me.x4, Me.x5, Me.x6, Me.x7})
        Me.grv_bill.Location = New System.Drawing.Point(8, 103)
        Me.grv_bill.Name = "grv_bill"
        Me.grv_bill.RowHeadersVisible = False
        Me.grv_bill.Size = New System.Drawing.Size(437, 286)
        Me.grv_bill.TabIndex = 200
        Me.grv_bill.TabStop = False
        '
        'x1
        '
        Me.x1.HeaderText = "ST"
        Me.x1.Name = "x1"
        Me.x1.Width = 30
        '
        'x2
        '
        Me.x2.HeaderText = "Ms_hang"
        Me.x2.Name = "x2"
        Me.x2.Visible = False
        '
        'x3
        '
        Me.x3.HeaderText = "Tên hàng hóa"
        Me.x3.Name = "x3"
        Me.x3.Width = 140
        '
        'x4
        '
        Me.x4.HeaderText = "ĐVT"
        Me.x4.Name = "x4"
        Me.x4.Width = 40
        '
        'x5
        '
        Me.x5.HeaderText = "Giá"
        Me.x5.Name = "x5"
        Me.x5.Width = 80
        '
        'x6
        '
        Me.x6.HeaderText = "SL"
        Me.x6.Name = "x6"
        Me.x6.Width = 40
        '
        'x7
        '
        Me.x7.HeaderText = "T.Tiền"
        Me.x7.Name = "x7"
        Me.x7.Width = 90
        '
        'tx_name
        '
        Me.tx_name.Location = New System.Drawing.Point(64, 43)
        Me.tx_name.Name = "tx_name"
        Me.tx_name.Size = New System.Drawing.Size(138, 25)
        Me.tx_name.TabIndex = 5
        '
        'lbl_giam
        '
        Me.lbl_giam.AutoSize = True
        Me.lbl_giam.Location = New System.Drawing.Point(145, 17)
        Me.lbl_giam.Name = "lbl_giam"
        Me.lbl_giam.Size = New System.Drawing.Size(16, 17)
        Me.lbl_giam.TabIndex = 203
        Me.lbl_giam.Text = "0"
        Me.lbl_giam.Visible = False
        '
        'bt_tim_code_cus
        '
        Me.bt_tim_code_cus.Location = New System.Drawing.Point(91, 20)
        Me.bt_tim_code_cus.Name = "bt_tim_code_cus"
        Me.bt_tim_code_cus.Size = New System.Drawing.Size(47, 10)
        Me.bt_tim_code_cus.TabIndex = 14
        Me.bt_tim_code_cus.Text = "Tìm"
        Me.bt_tim_code_cus.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 17)
        Me.Label9.TabIndex = 202
        Me.Label9.Text = "Mã thẻ:"
        '
        'tx_dia_chi
        '
        Me.tx_dia_chi.Location = New System.Drawing.Point(296, 74)
        Me.tx_dia_chi.Name = "tx_dia_chi"
        Me.tx_dia_chi.Size = New System.Drawing.Size(138, 25)
        Me.tx_dia_chi.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(213, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 17)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Địa chỉ:"
        '
        'tx_sdt
        '
        Me.tx_sdt.Location = New System.Drawing.Point(296, 44)
        Me.tx_sdt.Name = "tx_sdt"
        Me.tx_sdt.Size = New System.Drawing.Size(138, 25)
        Me.tx_sdt.TabIndex = 6
        '
        'tx_code_vip
        '
        Me.tx_code_vip.Location = New System.Drawing.Point(64, 74)
        Me.tx_code_vip.Name = "tx_code_vip"
        Me.tx_code_vip.Size = New System.Drawing.Size(138, 25)
        Me.tx_code_vip.TabIndex = 7
        '
        'lbl_ms_bill
        '
        Me.lbl_ms_bill.AutoSize = True
        Me.lbl_ms_bill.Location = New System.Drawing.Point(122, 48)
        Me.lbl_ms_bill.Name = "lbl_ms_bill"
        Me.lbl_ms_bill.Size = New System.Drawing.Size(16, 17)
        Me.lbl_ms_bill.TabIndex = 31
        Me.lbl_ms_bill.Text = "0"
        Me.lbl_ms_bill.Visible = False
        '
        'lbl_ms_custome
        '
        Me.lbl_ms_custome.AutoSize = True
        Me.lbl_ms_custome.Location = New System.Drawing.Point(145, 47)
        Me.lbl_ms_custome.Name = "lbl_ms_custome"
        Me.lbl_ms_custome.Size = New System.Drawing.Size(16, 17)
        Me.lbl_ms_custome.TabIndex = 30
        Me.lbl_ms_custome.Text = "0"
        Me.lbl_ms_custome.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 77)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 17)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Mã VIP:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(213, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 17)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Điện thoại:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 17)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Tên:"
        '
        'tx_sl_them
        '
        Me.tx_sl_them.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_sl_them.Location = New System.Drawing.Point(17, 42)
        Me.tx_sl_them.Name = "tx_sl_them"
        Me.tx_sl_them.Size = New System.Drawing.Size(91, 25)
        Me.tx_sl_them.TabIndex = 15
        Me.tx_sl_them.Text = "1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(252, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 17)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "Nợ:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(128, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 17)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "Trả:"
        '
        'tx_no
        '
        Me.tx_no.Location = New System.Drawing.Point(285, 73)
        Me.tx_no.Name = "tx_no"
        Me.tx_no.Size = New System.Drawing.Size(85, 25)
        Me.tx_no.TabIndex = 22
        '
        'tx_tra
        '
        Me.tx_tra.Location = New System.Drawing.Point(161, 73)
        Me.tx_tra.Name = "tx_tra"
        Me.tx_tra.Size = New System.Drawing.Size(85, 25)
        Me.tx_tra.TabIndex = 21
        '
        'tx_tong
        '
        Me.tx_tong.Location = New System.Drawing.Point(14, 73)
        Me.tx_tong.Name = "tx_tong"
        Me.tx_tong.Size = New System.Drawing.Size(94, 25)
        Me.tx_tong.TabIndex = 20
        Me.tx_tong.TabStop = False
        '
        'bt_print_xuat_kho
        '
        Me.bt_print_xuat_kho.Enabled = False
        Me.bt_print_xuat_kho.ForeColor = System.Drawing.Color.Green
        Me.bt_print_xuat_kho.Location = New System.Drawing.Point(190, 137)
        Me.bt_print_xuat_kho.Name = "bt_print_xuat_kho"
        Me.bt_print_xuat_kho.Size = New System.Drawing.Size(170, 28)
        Me.bt_print_xuat_kho.TabIndex = 27
        Me.bt_print_xuat_kho.Text = "In phiếu xuất kho"
        Me.bt_print_xuat_kho.UseVisualStyleBackColor = True
        '
        'bt_remove_bill
        '
        Me.bt_remove_bill.Enabled = False
        Me.bt_remove_bill.ForeColor = System.Drawing.Color.Green
        Me.bt_remove_bill.Location = New System.Drawing.Point(102, 104)
        Me.bt_remove_bill.Name = "bt_remove_bill"
        Me.bt_remove_bill.Size = New System.Drawing.Size(82, 62)
        Me.bt_remove_bill.TabIndex = 25
        Me.bt_remove_bill.Text = "Hủy bill"
        Me.bt_remove_bill.UseVisualStyleBackColor = True
        '
        'bt_change_bill
        '
        Me.bt_change_bill.Enabled = False
        Me.bt_change_bill.ForeColor = System.Drawing.Color.Green
        Me.bt_change_bill.Location = New System.Drawing.Point(13, 104)
        Me.bt_change_bill.Name = "bt_change_bill"
        Me.bt_change_bill.Size = New System.Drawing.Size(82, 28)
        Me.bt_change_bill.TabIndex = 47
        Me.bt_change_bill.Text = "Thay đổi bill"
        Me.bt_change_bill.UseVisualStyleBackColor = True
        Me.bt_change_bill.Visible = False
        '
        'bt_creat_bill
        '
        Me.bt_creat_bill.ForeColor = System.Drawing.Color.Green
        Me.bt_creat_bill.Location = New System.Drawing.Point(14, 104)
        Me.bt_creat_bill.Name = "bt_creat_bill"
        Me.bt_creat_bill.Size = New System.Drawing.Size(82, 62)
        Me.bt_creat_bill.TabIndex = 24
        Me.bt_creat_bill.Text = "Tạo bill"
        Me.bt_creat_bill.UseVisualStyleBackColor = True
        '
        'lbl_ten_hang
        '
        Me.lbl_ten_hang.AutoSize = True
        Me.lbl_ten_hang.Location = New System.Drawing.Point(14, 15)
        Me.lbl_ten_hang.Name = "lbl_ten_hang"
        Me.lbl_ten_hang.Size = New System.Drawing.Size(69, 17)
        Me.lbl_ten_hang.TabIndex = 45
        Me.lbl_ten_hang.Text = "Tên hàng"
        '
        'bt_remove_mon_bill
        '
        Me.bt_remove_mon_bill.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_remove_mon_bill.ForeColor = System.Drawing.Color.Black
        Me.bt_remove_mon_bill.Location = New System.Drawing.Point(321, 38)
        Me.bt_remove_mon_bill.Name = "bt_remove_mon_bill"
        Me.bt_remove_mon_bill.Size = New System.Drawing.Size(124, 30)
        Me.bt_remove_mon_bill.TabIndex = 18
        Me.bt_remove_mon_bill.Text = "Bỏ"
        Me.bt_remove_mon_bill.UseVisualStyleBackColor = True
        '
        'bt_giam_sl
        '
        Me.bt_giam_sl.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_giam_sl.ForeColor = System.Drawing.Color.Black
        Me.bt_giam_sl.Location = New System.Drawing.Point(186, 38)
        Me.bt_giam_sl.Name = "bt_giam_sl"
        Me.bt_giam_sl.Size = New System.Drawing.Size(89, 30)
        Me.bt_giam_sl.TabIndex = 17
        Me.bt_giam_sl.Text = "Giảm"
        Me.bt_giam_sl.UseVisualStyleBackColor = True
        Me.bt_giam_sl.Visible = False
        '
        'bt_them_sl
        '
        Me.bt_them_sl.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_them_sl.ForeColor = System.Drawing.Color.Black
        Me.bt_them_sl.Location = New System.Drawing.Point(166, 38)
        Me.bt_them_sl.Name = "bt_them_sl"
        Me.bt_them_sl.Size = New System.Drawing.Size(124, 30)
        Me.bt_them_sl.TabIndex = 16
        Me.bt_them_sl.Text = "Đặt số lượng"
        Me.bt_them_sl.UseVisualStyleBackColor = True
        '
        'lbl_row_bill
        '
        Me.lbl_row_bill.AutoSize = True
        Me.lbl_row_bill.Location = New System.Drawing.Point(197, 45)
        Me.lbl_row_bill.Name = "lbl_row_bill"
        Me.lbl_row_bill.Size = New System.Drawing.Size(29, 17)
        Me.lbl_row_bill.TabIndex = 41
        Me.lbl_row_bill.Text = "ms"
        Me.lbl_row_bill.Visible = False
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(366, 104)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(79, 62)
        Me.bt_dong.TabIndex = 28
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'bt_print_don_hang
        '
        Me.bt_print_don_hang.Enabled = False
        Me.bt_print_don_hang.ForeColor = System.Drawing.Color.Green
        Me.bt_print_don_hang.Location = New System.Drawing.Point(190, 104)
        Me.bt_print_don_hang.Name = "bt_print_don_hang"
        Me.bt_print_don_hang.Size = New System.Drawing.Size(170, 28)
        Me.bt_print_don_hang.TabIndex = 26
        Me.bt_print_don_hang.Text = "In đơn hàng"
        Me.bt_print_don_hang.UseVisualStyleBackColor = True
        '
        'grv_hang
        '
        Me.grv_hang.BackgroundColor = System.Drawing.Color.White
        Me.grv_hang.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_hang.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column13, Me.Column2, Me.Column3, Me.Column6, Me.Column1, Me.Column4, Me.Column5})
        Me.grv_hang.Location = New System.Drawing.Point(9, 112)
        Me.grv_hang.Name = "grv_hang"
        Me.grv_hang.ReadOnly = True
        Me.grv_hang.RowHeadersVisible = False
        Me.grv_hang.Size = New System.Drawing.Size(260, 435)
        Me.grv_hang.TabIndex = 35
        Me.grv_hang.TabStop = False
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
        Me.Column13.HeaderText = "Tên hàng hóa"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Width = 150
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
        'Column6
        '
        Me.Column6.HeaderText = "Giá sỉ"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "S.Lượng"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 90
        '
        'Column4
        '
        Me.Column4.HeaderText = "code_hang"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "code"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Visible = False
        '
        'lbl_row_hang
        '
        Me.lbl_row_hang.AutoSize = True
        Me.lbl_row_hang.Location = New System.Drawing.Point(179, 84)
        Me.lbl_row_hang.Name = "lbl_row_hang"
        Me.lbl_row_hang.Size = New System.Drawing.Size(29, 17)
        Me.lbl_row_hang.TabIndex = 39
        Me.lbl_row_hang.Text = "ms"
        Me.lbl_row_hang.Visible = False
        '
        'bt_tim
        '
        Me.bt_tim.Location = New System.Drawing.Point(222, 78)
        Me.bt_tim.Name = "bt_tim"
        Me.bt_tim.Size = New System.Drawing.Size(47, 28)
        Me.bt_tim.TabIndex = 12
        Me.bt_tim.Text = "Tìm"
        Me.bt_tim.UseVisualStyleBackColor = True
        '
        'lbl_ms_hang
        '
        Me.lbl_ms_hang.AutoSize = True
        Me.lbl_ms_hang.Location = New System.Drawing.Point(127, 84)
        Me.lbl_ms_hang.Name = "lbl_ms_hang"
        Me.lbl_ms_hang.Size = New System.Drawing.Size(29, 17)
        Me.lbl_ms_hang.TabIndex = 36
        Me.lbl_ms_hang.Text = "ms"
        Me.lbl_ms_hang.Visible = False
        '
        'cb_nhom_set
        '
        Me.cb_nhom_set.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_nhom_set.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_nhom_set.FormattingEnabled = True
        Me.cb_nhom_set.Location = New System.Drawing.Point(109, 46)
        Me.cb_nhom_set.Name = "cb_nhom_set"
        Me.cb_nhom_set.Size = New System.Drawing.Size(160, 26)
        Me.cb_nhom_set.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 17)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "Nhóm:"
        '
        'tx_tim
        '
        Me.tx_tim.Location = New System.Drawing.Point(109, 81)
        Me.tx_tim.Name = "tx_tim"
        Me.tx_tim.Size = New System.Drawing.Size(107, 25)
        Me.tx_tim.TabIndex = 11
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cb_nhom_set)
        Me.GroupBox2.Controls.Add(Me.bt_tim_code)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.grv_hang)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.bt_tim)
        Me.GroupBox2.Controls.Add(Me.tx_tim)
        Me.GroupBox2.Controls.Add(Me.lbl_ms_hang)
        Me.GroupBox2.Controls.Add(Me.lbl_row_hang)
        Me.GroupBox2.Controls.Add(Me.tx_code)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(463, -2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(276, 554)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'bt_tim_code
        '
        Me.bt_tim_code.Location = New System.Drawing.Point(130, 53)
        Me.bt_tim_code.Name = "bt_tim_code"
        Me.bt_tim_code.Size = New System.Drawing.Size(47, 10)
        Me.bt_tim_code.TabIndex = 13
        Me.bt_tim_code.Text = "Tìm"
        Me.bt_tim_code.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 17)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Quét mã vạch:"
        '
        'tx_code
        '
        Me.tx_code.Location = New System.Drawing.Point(109, 16)
        Me.tx_code.Name = "tx_code"
        Me.tx_code.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tx_code.Size = New System.Drawing.Size(160, 25)
        Me.tx_code.TabIndex = 9
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.bt_them_sl)
        Me.GroupBox3.Controls.Add(Me.tx_sl_them)
        Me.GroupBox3.Controls.Add(Me.lbl_pr_machine)
        Me.GroupBox3.Controls.Add(Me.lbl_pr_paper)
        Me.GroupBox3.Controls.Add(Me.bt_creat_bill)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.bt_change_bill)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.bt_print_don_hang)
        Me.GroupBox3.Controls.Add(Me.tx_no)
        Me.GroupBox3.Controls.Add(Me.bt_dong)
        Me.GroupBox3.Controls.Add(Me.tx_tra)
        Me.GroupBox3.Controls.Add(Me.lbl_row_bill)
        Me.GroupBox3.Controls.Add(Me.tx_tong)
        Me.GroupBox3.Controls.Add(Me.bt_giam_sl)
        Me.GroupBox3.Controls.Add(Me.bt_remove_mon_bill)
        Me.GroupBox3.Controls.Add(Me.bt_print_xuat_kho)
        Me.GroupBox3.Controls.Add(Me.bt_remove_bill)
        Me.GroupBox3.Controls.Add(Me.lbl_ten_hang)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(5, 398)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(452, 175)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        '
        'lbl_pr_machine
        '
        Me.lbl_pr_machine.AutoSize = True
        Me.lbl_pr_machine.Location = New System.Drawing.Point(115, 44)
        Me.lbl_pr_machine.Name = "lbl_pr_machine"
        Me.lbl_pr_machine.Size = New System.Drawing.Size(29, 17)
        Me.lbl_pr_machine.TabIndex = 58
        Me.lbl_pr_machine.Text = "ms"
        Me.lbl_pr_machine.Visible = False
        '
        'lbl_pr_paper
        '
        Me.lbl_pr_paper.AutoSize = True
        Me.lbl_pr_paper.Location = New System.Drawing.Point(89, 44)
        Me.lbl_pr_paper.Name = "lbl_pr_paper"
        Me.lbl_pr_paper.Size = New System.Drawing.Size(29, 17)
        Me.lbl_pr_paper.TabIndex = 57
        Me.lbl_pr_paper.Text = "ms"
        Me.lbl_pr_paper.Visible = False
        '
        'ti_seach_code
        '
        Me.ti_seach_code.Interval = 800
        '
        'ttip
        '
        Me.ttip.AutomaticDelay = 1
        Me.ttip.AutoPopDelay = 5000
        Me.ttip.InitialDelay = 1
        Me.ttip.ReshowDelay = 0
        '
        'Creat_bill
        '
        Me.AcceptButton = Me.bt_tim_code_cus
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(746, 585)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Creat_bill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tạo đơn hàng"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.grv_bill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grv_hang, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tx_code_vip As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tx_sdt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents tx_name As System.Windows.Forms.TextBox
    Friend WithEvents bt_print_don_hang As System.Windows.Forms.Button
    Friend WithEvents lbl_ms_custome As System.Windows.Forms.Label
    Friend WithEvents lbl_ms_bill As System.Windows.Forms.Label
    Friend WithEvents grv_bill As System.Windows.Forms.DataGridView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cb_nhom_set As System.Windows.Forms.ComboBox
    Friend WithEvents tx_tim As System.Windows.Forms.TextBox
    Friend WithEvents bt_tim As System.Windows.Forms.Button
    Friend WithEvents lbl_ms_hang As System.Windows.Forms.Label
    Friend WithEvents grv_hang As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_row_hang As System.Windows.Forms.Label
    Friend WithEvents tx_sl_them As System.Windows.Forms.TextBox
    Friend WithEvents lbl_row_bill As System.Windows.Forms.Label
    Friend WithEvents bt_remove_mon_bill As System.Windows.Forms.Button
    Friend WithEvents bt_giam_sl As System.Windows.Forms.Button
    Friend WithEvents bt_them_sl As System.Windows.Forms.Button
    Friend WithEvents lbl_ten_hang As System.Windows.Forms.Label
    Friend WithEvents bt_change_bill As System.Windows.Forms.Button
    Friend WithEvents bt_creat_bill As System.Windows.Forms.Button
    Friend WithEvents bt_remove_bill As System.Windows.Forms.Button
    Friend WithEvents bt_print_xuat_kho As System.Windows.Forms.Button
    Friend WithEvents tx_dia_chi As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents x1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents x2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents x3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents x4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents x5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents x6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents x7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tx_tong As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tx_no As System.Windows.Forms.TextBox
    Friend WithEvents tx_tra As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tx_code As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ti_seach_code As System.Windows.Forms.Timer
    Friend WithEvents bt_tim_code As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tx_code_cus As System.Windows.Forms.TextBox
    Friend WithEvents bt_tim_code_cus As System.Windows.Forms.Button
    Friend WithEvents lbl_giam As System.Windows.Forms.Label
    Friend WithEvents lbl_pr_machine As System.Windows.Forms.Label
    Friend WithEvents lbl_pr_paper As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cb_kind_gia As System.Windows.Forms.ComboBox
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ttip As System.Windows.Forms.ToolTip
End Class
