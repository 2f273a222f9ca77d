<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Nhap_kho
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Nhap_kho))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tx_sl_them = New System.Windows.Forms.TextBox
        Me.bt_print_xuat_kho = New System.Windows.Forms.Button
        Me.bt_remove_bill = New System.Windows.Forms.Button
        Me.bt_creat_bill = New System.Windows.Forms.Button
        Me.bt_remove_mon_bill = New System.Windows.Forms.Button
        Me.bt_giam_sl = New System.Windows.Forms.Button
        Me.bt_them_sl = New System.Windows.Forms.Button
        Me.lbl_row_bill = New System.Windows.Forms.Label
        Me.lbl_ms_bill = New System.Windows.Forms.Label
        Me.lbl_ms_custome = New System.Windows.Forms.Label
        Me.bt_dong = New System.Windows.Forms.Button
        Me.grv_bill = New System.Windows.Forms.DataGridView
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bt_change_bill = New System.Windows.Forms.Button
        Me.lbl_ten_hang = New System.Windows.Forms.Label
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
        Me.bt_search_code = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.tx_code = New System.Windows.Forms.TextBox
        Me.bt_dat_sl = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.grv_bill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grv_hang, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.bt_remove_mon_bill)
        Me.GroupBox1.Controls.Add(Me.bt_dat_sl)
        Me.GroupBox1.Controls.Add(Me.tx_sl_them)
        Me.GroupBox1.Controls.Add(Me.bt_print_xuat_kho)
        Me.GroupBox1.Controls.Add(Me.bt_remove_bill)
        Me.GroupBox1.Controls.Add(Me.bt_creat_bill)
        Me.GroupBox1.Controls.Add(Me.bt_giam_sl)
        Me.GroupBox1.Controls.Add(Me.bt_them_sl)
        Me.GroupBox1.Controls.Add(Me.lbl_row_bill)
        Me.GroupBox1.Controls.Add(Me.lbl_ms_bill)
        Me.GroupBox1.Controls.Add(Me.lbl_ms_custome)
        Me.GroupBox1.Controls.Add(Me.bt_dong)
        Me.GroupBox1.Controls.Add(Me.grv_bill)
        Me.GroupBox1.Controls.Add(Me.bt_change_bill)
        Me.GroupBox1.Controls.Add(Me.lbl_ten_hang)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, -6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(452, 383)
        Me.GroupBox1.TabIndex = 51
        Me.GroupBox1.TabStop = False
        '
        'tx_sl_them
        '
        Me.tx_sl_them.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_sl_them.Location = New System.Drawing.Point(8, 313)
        Me.tx_sl_them.Name = "tx_sl_them"
        Me.tx_sl_them.Size = New System.Drawing.Size(124, 25)
        Me.tx_sl_them.TabIndex = 10
        Me.tx_sl_them.Text = "1"
        '
        'bt_print_xuat_kho
        '
        Me.bt_print_xuat_kho.Enabled = False
        Me.bt_print_xuat_kho.ForeColor = System.Drawing.Color.Green
        Me.bt_print_xuat_kho.Location = New System.Drawing.Point(184, 349)
        Me.bt_print_xuat_kho.Name = "bt_print_xuat_kho"
        Me.bt_print_xuat_kho.Size = New System.Drawing.Size(170, 28)
        Me.bt_print_xuat_kho.TabIndex = 16
        Me.bt_print_xuat_kho.Text = "In phiếu nhập kho"
        Me.bt_print_xuat_kho.UseVisualStyleBackColor = True
        '
        'bt_remove_bill
        '
        Me.bt_remove_bill.Enabled = False
        Me.bt_remove_bill.ForeColor = System.Drawing.Color.Green
        Me.bt_remove_bill.Location = New System.Drawing.Point(96, 349)
        Me.bt_remove_bill.Name = "bt_remove_bill"
        Me.bt_remove_bill.Size = New System.Drawing.Size(82, 28)
        Me.bt_remove_bill.TabIndex = 15
        Me.bt_remove_bill.Text = "Hủy"
        Me.bt_remove_bill.UseVisualStyleBackColor = True
        '
        'bt_creat_bill
        '
        Me.bt_creat_bill.ForeColor = System.Drawing.Color.Green
        Me.bt_creat_bill.Location = New System.Drawing.Point(8, 349)
        Me.bt_creat_bill.Name = "bt_creat_bill"
        Me.bt_creat_bill.Size = New System.Drawing.Size(82, 28)
        Me.bt_creat_bill.TabIndex = 14
        Me.bt_creat_bill.Text = "Nhập kho"
        Me.bt_creat_bill.UseVisualStyleBackColor = True
        '
        'bt_remove_mon_bill
        '
        Me.bt_remove_mon_bill.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_remove_mon_bill.ForeColor = System.Drawing.Color.Black
        Me.bt_remove_mon_bill.Location = New System.Drawing.Point(318, 308)
        Me.bt_remove_mon_bill.Name = "bt_remove_mon_bill"
        Me.bt_remove_mon_bill.Size = New System.Drawing.Size(124, 30)
        Me.bt_remove_mon_bill.TabIndex = 13
        Me.bt_remove_mon_bill.Text = "Bỏ"
        Me.bt_remove_mon_bill.UseVisualStyleBackColor = True
        '
        'bt_giam_sl
        '
        Me.bt_giam_sl.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_giam_sl.ForeColor = System.Drawing.Color.Black
        Me.bt_giam_sl.Location = New System.Drawing.Point(360, 309)
        Me.bt_giam_sl.Name = "bt_giam_sl"
        Me.bt_giam_sl.Size = New System.Drawing.Size(66, 30)
        Me.bt_giam_sl.TabIndex = 12
        Me.bt_giam_sl.Text = "Giảm"
        Me.bt_giam_sl.UseVisualStyleBackColor = True
        Me.bt_giam_sl.Visible = False
        '
        'bt_them_sl
        '
        Me.bt_them_sl.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_them_sl.ForeColor = System.Drawing.Color.Black
        Me.bt_them_sl.Location = New System.Drawing.Point(339, 309)
        Me.bt_them_sl.Name = "bt_them_sl"
        Me.bt_them_sl.Size = New System.Drawing.Size(66, 30)
        Me.bt_them_sl.TabIndex = 11
        Me.bt_them_sl.Text = "Thêm"
        Me.bt_them_sl.UseVisualStyleBackColor = True
        Me.bt_them_sl.Visible = False
        '
        'lbl_row_bill
        '
        Me.lbl_row_bill.AutoSize = True
        Me.lbl_row_bill.Location = New System.Drawing.Point(200, 321)
        Me.lbl_row_bill.Name = "lbl_row_bill"
        Me.lbl_row_bill.Size = New System.Drawing.Size(29, 17)
        Me.lbl_row_bill.TabIndex = 41
        Me.lbl_row_bill.Text = "ms"
        Me.lbl_row_bill.Visible = False
        '
        'lbl_ms_bill
        '
        Me.lbl_ms_bill.AutoSize = True
        Me.lbl_ms_bill.Location = New System.Drawing.Point(112, 48)
        Me.lbl_ms_bill.Name = "lbl_ms_bill"
        Me.lbl_ms_bill.Size = New System.Drawing.Size(16, 17)
        Me.lbl_ms_bill.TabIndex = 31
        Me.lbl_ms_bill.Text = "0"
        Me.lbl_ms_bill.Visible = False
        '
        'lbl_ms_custome
        '
        Me.lbl_ms_custome.AutoSize = True
        Me.lbl_ms_custome.Location = New System.Drawing.Point(60, 48)
        Me.lbl_ms_custome.Name = "lbl_ms_custome"
        Me.lbl_ms_custome.Size = New System.Drawing.Size(16, 17)
        Me.lbl_ms_custome.TabIndex = 30
        Me.lbl_ms_custome.Text = "0"
        Me.lbl_ms_custome.Visible = False
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(360, 349)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(82, 28)
        Me.bt_dong.TabIndex = 17
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'grv_bill
        '
        Me.grv_bill.BackgroundColor = System.Drawing.Color.White
        Me.grv_bill.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_bill.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.Column15, Me.Column8, Me.Column9, Me.Column10, Me.Column16, Me.Column11, Me.Column12})
        Me.grv_bill.Location = New System.Drawing.Point(8, 16)
        Me.grv_bill.Name = "grv_bill"
        Me.grv_bill.ReadOnly = True
        Me.grv_bill.RowHeadersVisible = False
        Me.grv_bill.Size = New System.Drawing.Size(437, 251)
        Me.grv_bill.TabIndex = 32
        Me.grv_bill.TabStop = False
        '
        'Column7
        '
        Me.Column7.HeaderText = "ST"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 30
        '
        'Column15
        '
        Me.Column15.HeaderText = "Ms_hang"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Visible = False
        '
        'Column8
        '
        Me.Column8.HeaderText = "Tên hàng hóa"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 140
        '
        'Column9
        '
        Me.Column9.HeaderText = "ĐVT"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 40
        '
        'Column10
        '
        Me.Column10.HeaderText = "Giá"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 80
        '
        'Column16
        '
        Me.Column16.HeaderText = "Giá sỉ"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.Width = 80
        '
        'Column11
        '
        Me.Column11.HeaderText = "SL"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Width = 40
        '
        'Column12
        '
        Me.Column12.HeaderText = "T.Tiền"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Width = 90
        '
        'bt_change_bill
        '
        Me.bt_change_bill.Enabled = False
        Me.bt_change_bill.ForeColor = System.Drawing.Color.Green
        Me.bt_change_bill.Location = New System.Drawing.Point(9, 349)
        Me.bt_change_bill.Name = "bt_change_bill"
        Me.bt_change_bill.Size = New System.Drawing.Size(82, 28)
        Me.bt_change_bill.TabIndex = 47
        Me.bt_change_bill.Text = "Thay đổi bill"
        Me.bt_change_bill.UseVisualStyleBackColor = True
        Me.bt_change_bill.Visible = False
        '
        'lbl_ten_hang
        '
        Me.lbl_ten_hang.AutoSize = True
        Me.lbl_ten_hang.Location = New System.Drawing.Point(5, 282)
        Me.lbl_ten_hang.Name = "lbl_ten_hang"
        Me.lbl_ten_hang.Size = New System.Drawing.Size(69, 17)
        Me.lbl_ten_hang.TabIndex = 45
        Me.lbl_ten_hang.Text = "Tên hàng"
        '
        'grv_hang
        '
        Me.grv_hang.BackgroundColor = System.Drawing.Color.White
        Me.grv_hang.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_hang.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column13, Me.Column2, Me.Column3, Me.Column6, Me.Column1, Me.Column4, Me.Column5})
        Me.grv_hang.Location = New System.Drawing.Point(9, 110)
        Me.grv_hang.Name = "grv_hang"
        Me.grv_hang.ReadOnly = True
        Me.grv_hang.RowHeadersVisible = False
        Me.grv_hang.Size = New System.Drawing.Size(260, 222)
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
        Me.lbl_row_hang.Location = New System.Drawing.Point(169, 87)
        Me.lbl_row_hang.Name = "lbl_row_hang"
        Me.lbl_row_hang.Size = New System.Drawing.Size(29, 17)
        Me.lbl_row_hang.TabIndex = 39
        Me.lbl_row_hang.Text = "ms"
        Me.lbl_row_hang.Visible = False
        '
        'bt_tim
        '
        Me.bt_tim.Location = New System.Drawing.Point(222, 76)
        Me.bt_tim.Name = "bt_tim"
        Me.bt_tim.Size = New System.Drawing.Size(47, 28)
        Me.bt_tim.TabIndex = 4
        Me.bt_tim.Text = "Tìm"
        Me.bt_tim.UseVisualStyleBackColor = True
        '
        'lbl_ms_hang
        '
        Me.lbl_ms_hang.AutoSize = True
        Me.lbl_ms_hang.Location = New System.Drawing.Point(141, 87)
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
        Me.cb_nhom_set.Location = New System.Drawing.Point(116, 44)
        Me.cb_nhom_set.Name = "cb_nhom_set"
        Me.cb_nhom_set.Size = New System.Drawing.Size(153, 26)
        Me.cb_nhom_set.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 17)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "Nhóm:"
        '
        'tx_tim
        '
        Me.tx_tim.Location = New System.Drawing.Point(116, 79)
        Me.tx_tim.Name = "tx_tim"
        Me.tx_tim.Size = New System.Drawing.Size(104, 25)
        Me.tx_tim.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cb_nhom_set)
        Me.GroupBox2.Controls.Add(Me.bt_search_code)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.grv_hang)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.bt_tim)
        Me.GroupBox2.Controls.Add(Me.tx_tim)
        Me.GroupBox2.Controls.Add(Me.lbl_ms_hang)
        Me.GroupBox2.Controls.Add(Me.lbl_row_hang)
        Me.GroupBox2.Controls.Add(Me.tx_code)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(461, -6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(282, 383)
        Me.GroupBox2.TabIndex = 50
        Me.GroupBox2.TabStop = False
        '
        'bt_search_code
        '
        Me.bt_search_code.Location = New System.Drawing.Point(144, 55)
        Me.bt_search_code.Name = "bt_search_code"
        Me.bt_search_code.Size = New System.Drawing.Size(28, 10)
        Me.bt_search_code.TabIndex = 41
        Me.bt_search_code.Text = "bt_search"
        Me.bt_search_code.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 17)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Quét mã vạch:"
        '
        'tx_code
        '
        Me.tx_code.Location = New System.Drawing.Point(116, 13)
        Me.tx_code.Name = "tx_code"
        Me.tx_code.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tx_code.Size = New System.Drawing.Size(153, 25)
        Me.tx_code.TabIndex = 1
        '
        'bt_dat_sl
        '
        Me.bt_dat_sl.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_dat_sl.ForeColor = System.Drawing.Color.Black
        Me.bt_dat_sl.Location = New System.Drawing.Point(163, 309)
        Me.bt_dat_sl.Name = "bt_dat_sl"
        Me.bt_dat_sl.Size = New System.Drawing.Size(124, 30)
        Me.bt_dat_sl.TabIndex = 48
        Me.bt_dat_sl.Text = "Đặt số lượng"
        Me.bt_dat_sl.UseVisualStyleBackColor = True
        '
        'Nhap_kho
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(747, 378)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Nhap_kho"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nhập kho"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.grv_bill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grv_hang, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents bt_print_xuat_kho As System.Windows.Forms.Button
    Friend WithEvents grv_hang As System.Windows.Forms.DataGridView
    Friend WithEvents bt_remove_bill As System.Windows.Forms.Button
    Friend WithEvents bt_change_bill As System.Windows.Forms.Button
    Friend WithEvents bt_creat_bill As System.Windows.Forms.Button
    Friend WithEvents lbl_ten_hang As System.Windows.Forms.Label
    Friend WithEvents bt_remove_mon_bill As System.Windows.Forms.Button
    Friend WithEvents bt_giam_sl As System.Windows.Forms.Button
    Friend WithEvents bt_them_sl As System.Windows.Forms.Button
    Friend WithEvents lbl_row_bill As System.Windows.Forms.Label
    Friend WithEvents lbl_row_hang As System.Windows.Forms.Label
    Friend WithEvents bt_tim As System.Windows.Forms.Button
    Friend WithEvents lbl_ms_hang As System.Windows.Forms.Label
    Friend WithEvents cb_nhom_set As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl_ms_bill As System.Windows.Forms.Label
    Friend WithEvents lbl_ms_custome As System.Windows.Forms.Label
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents tx_tim As System.Windows.Forms.TextBox
    Friend WithEvents tx_sl_them As System.Windows.Forms.TextBox
    Friend WithEvents grv_bill As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tx_code As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt_search_code As System.Windows.Forms.Button
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bt_dat_sl As System.Windows.Forms.Button
End Class
