<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Person_admin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Person_admin))
        Me.grb = New System.Windows.Forms.GroupBox
        Me.cb_cancelbill = New System.Windows.Forms.CheckBox
        Me.cb_reopen = New System.Windows.Forms.CheckBox
        Me.cb_chuoi = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cb_xem_bill = New System.Windows.Forms.CheckBox
        Me.cb_xem_tc = New System.Windows.Forms.CheckBox
        Me.grv_account = New System.Windows.Forms.DataGridView
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cb_ql_cd = New System.Windows.Forms.CheckBox
        Me.cb_ql_pi = New System.Windows.Forms.CheckBox
        Me.cb_ql_tk = New System.Windows.Forms.CheckBox
        Me.cb_ql_kho = New System.Windows.Forms.CheckBox
        Me.cb_ql_kh = New System.Windows.Forms.CheckBox
        Me.cb_ql_bh = New System.Windows.Forms.CheckBox
        Me.bt_change = New System.Windows.Forms.Button
        Me.cb_admin = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tx_pass = New System.Windows.Forms.TextBox
        Me.txt_taikhoan = New System.Windows.Forms.TextBox
        Me.tx_name = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.bt_dong = New System.Windows.Forms.Button
        Me.lbl_ms_account = New System.Windows.Forms.Label
        Me.bt_create = New System.Windows.Forms.Button
        Me.bt_remove = New System.Windows.Forms.Button
        Me.lbl_thongbao = New System.Windows.Forms.Label
        Me.cb_cancelroom = New System.Windows.Forms.ComboBox
        Me.grb.SuspendLayout()
        CType(Me.grv_account, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grb
        '
        Me.grb.Controls.Add(Me.cb_cancelroom)
        Me.grb.Controls.Add(Me.cb_cancelbill)
        Me.grb.Controls.Add(Me.cb_reopen)
        Me.grb.Controls.Add(Me.cb_chuoi)
        Me.grb.Controls.Add(Me.Label1)
        Me.grb.Controls.Add(Me.cb_xem_bill)
        Me.grb.Controls.Add(Me.cb_xem_tc)
        Me.grb.Controls.Add(Me.grv_account)
        Me.grb.Controls.Add(Me.cb_ql_cd)
        Me.grb.Controls.Add(Me.cb_ql_pi)
        Me.grb.Controls.Add(Me.cb_ql_tk)
        Me.grb.Controls.Add(Me.cb_ql_kho)
        Me.grb.Controls.Add(Me.cb_ql_kh)
        Me.grb.Controls.Add(Me.cb_ql_bh)
        Me.grb.Controls.Add(Me.bt_change)
        Me.grb.Controls.Add(Me.cb_admin)
        Me.grb.Controls.Add(Me.Label5)
        Me.grb.Controls.Add(Me.Label4)
        Me.grb.Controls.Add(Me.tx_pass)
        Me.grb.Controls.Add(Me.txt_taikhoan)
        Me.grb.Controls.Add(Me.tx_name)
        Me.grb.Controls.Add(Me.Label2)
        Me.grb.Controls.Add(Me.Label3)
        Me.grb.Controls.Add(Me.bt_dong)
        Me.grb.Controls.Add(Me.lbl_ms_account)
        Me.grb.Controls.Add(Me.bt_create)
        Me.grb.Controls.Add(Me.bt_remove)
        Me.grb.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb.Location = New System.Drawing.Point(5, 32)
        Me.grb.Name = "grb"
        Me.grb.Size = New System.Drawing.Size(621, 475)
        Me.grb.TabIndex = 7
        Me.grb.TabStop = False
        '
        'cb_cancelbill
        '
        Me.cb_cancelbill.AutoSize = True
        Me.cb_cancelbill.Location = New System.Drawing.Point(380, 221)
        Me.cb_cancelbill.Name = "cb_cancelbill"
        Me.cb_cancelbill.Size = New System.Drawing.Size(141, 21)
        Me.cb_cancelbill.TabIndex = 60
        Me.cb_cancelbill.Text = "Hủy phòng mở lại"
        Me.cb_cancelbill.UseVisualStyleBackColor = True
        Me.cb_cancelbill.Visible = False
        '
        'cb_reopen
        '
        Me.cb_reopen.AutoSize = True
        Me.cb_reopen.Checked = True
        Me.cb_reopen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_reopen.Location = New System.Drawing.Point(325, 358)
        Me.cb_reopen.Name = "cb_reopen"
        Me.cb_reopen.Size = New System.Drawing.Size(110, 21)
        Me.cb_reopen.TabIndex = 59
        Me.cb_reopen.Text = "Mở lại phòng"
        Me.cb_reopen.UseVisualStyleBackColor = True
        '
        'cb_chuoi
        '
        Me.cb_chuoi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_chuoi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_chuoi.FormattingEnabled = True
        Me.cb_chuoi.Location = New System.Drawing.Point(325, 14)
        Me.cb_chuoi.Name = "cb_chuoi"
        Me.cb_chuoi.Size = New System.Drawing.Size(279, 27)
        Me.cb_chuoi.TabIndex = 56
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(322, 191)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 18)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Được phép:"
        '
        'cb_xem_bill
        '
        Me.cb_xem_bill.AutoSize = True
        Me.cb_xem_bill.Location = New System.Drawing.Point(479, 331)
        Me.cb_xem_bill.Name = "cb_xem_bill"
        Me.cb_xem_bill.Size = New System.Drawing.Size(118, 21)
        Me.cb_xem_bill.TabIndex = 39
        Me.cb_xem_bill.Text = "Xem tất cả bill"
        Me.cb_xem_bill.UseVisualStyleBackColor = True
        '
        'cb_xem_tc
        '
        Me.cb_xem_tc.AutoSize = True
        Me.cb_xem_tc.Location = New System.Drawing.Point(325, 331)
        Me.cb_xem_tc.Name = "cb_xem_tc"
        Me.cb_xem_tc.Size = New System.Drawing.Size(104, 21)
        Me.cb_xem_tc.TabIndex = 38
        Me.cb_xem_tc.Text = "Xem thu chi"
        Me.cb_xem_tc.UseVisualStyleBackColor = True
        '
        'grv_account
        '
        Me.grv_account.BackgroundColor = System.Drawing.Color.White
        Me.grv_account.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_account.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column2, Me.Column3, Me.Column13, Me.Column1, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column15, Me.Column16, Me.Column17})
        Me.grv_account.Location = New System.Drawing.Point(7, 14)
        Me.grv_account.Name = "grv_account"
        Me.grv_account.ReadOnly = True
        Me.grv_account.RowHeadersVisible = False
        Me.grv_account.Size = New System.Drawing.Size(309, 453)
        Me.grv_account.TabIndex = 37
        '
        'Column14
        '
        Me.Column14.HeaderText = "Ms"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "taikhoan"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "matkhau"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'Column13
        '
        Me.Column13.HeaderText = "Tên"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Width = 200
        '
        'Column1
        '
        Me.Column1.HeaderText = "Quyền"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 90
        '
        'Column4
        '
        Me.Column4.HeaderText = "Admin"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "QL banhang"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Visible = False
        '
        'Column6
        '
        Me.Column6.HeaderText = "QL khachhang"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        '
        'Column7
        '
        Me.Column7.HeaderText = "QL kho"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Visible = False
        '
        'Column8
        '
        Me.Column8.HeaderText = "QL taikhoan"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Visible = False
        '
        'Column9
        '
        Me.Column9.HeaderText = "QL phieuin"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Visible = False
        '
        'Column10
        '
        Me.Column10.HeaderText = "QL caidat"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Visible = False
        '
        'Column11
        '
        Me.Column11.HeaderText = "Xem thu chi"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Visible = False
        '
        'Column12
        '
        Me.Column12.HeaderText = "Xem bill"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Visible = False
        '
        'Column15
        '
        Me.Column15.HeaderText = "Ms chuỗi"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Visible = False
        '
        'Column16
        '
        Me.Column16.HeaderText = "Reopen"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.Visible = False
        '
        'Column17
        '
        Me.Column17.HeaderText = "Cancelbill"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        Me.Column17.Visible = False
        '
        'cb_ql_cd
        '
        Me.cb_ql_cd.AutoSize = True
        Me.cb_ql_cd.Location = New System.Drawing.Point(479, 304)
        Me.cb_ql_cd.Name = "cb_ql_cd"
        Me.cb_ql_cd.Size = New System.Drawing.Size(93, 21)
        Me.cb_ql_cd.TabIndex = 36
        Me.cb_ql_cd.Text = "QL cài đặt"
        Me.cb_ql_cd.UseVisualStyleBackColor = True
        '
        'cb_ql_pi
        '
        Me.cb_ql_pi.AutoSize = True
        Me.cb_ql_pi.Location = New System.Drawing.Point(325, 304)
        Me.cb_ql_pi.Name = "cb_ql_pi"
        Me.cb_ql_pi.Size = New System.Drawing.Size(100, 21)
        Me.cb_ql_pi.TabIndex = 35
        Me.cb_ql_pi.Text = "QL phiếu in"
        Me.cb_ql_pi.UseVisualStyleBackColor = True
        '
        'cb_ql_tk
        '
        Me.cb_ql_tk.AutoSize = True
        Me.cb_ql_tk.Location = New System.Drawing.Point(479, 277)
        Me.cb_ql_tk.Name = "cb_ql_tk"
        Me.cb_ql_tk.Size = New System.Drawing.Size(108, 21)
        Me.cb_ql_tk.TabIndex = 34
        Me.cb_ql_tk.Text = "QL tài khoản"
        Me.cb_ql_tk.UseVisualStyleBackColor = True
        '
        'cb_ql_kho
        '
        Me.cb_ql_kho.AutoSize = True
        Me.cb_ql_kho.Location = New System.Drawing.Point(325, 277)
        Me.cb_ql_kho.Name = "cb_ql_kho"
        Me.cb_ql_kho.Size = New System.Drawing.Size(109, 21)
        Me.cb_ql_kho.TabIndex = 33
        Me.cb_ql_kho.Text = "QL kho hàng"
        Me.cb_ql_kho.UseVisualStyleBackColor = True
        '
        'cb_ql_kh
        '
        Me.cb_ql_kh.AutoSize = True
        Me.cb_ql_kh.Checked = True
        Me.cb_ql_kh.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_ql_kh.Location = New System.Drawing.Point(479, 250)
        Me.cb_ql_kh.Name = "cb_ql_kh"
        Me.cb_ql_kh.Size = New System.Drawing.Size(125, 21)
        Me.cb_ql_kh.TabIndex = 32
        Me.cb_ql_kh.Text = "QL khách hàng"
        Me.cb_ql_kh.UseVisualStyleBackColor = True
        '
        'cb_ql_bh
        '
        Me.cb_ql_bh.AutoSize = True
        Me.cb_ql_bh.Checked = True
        Me.cb_ql_bh.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_ql_bh.Location = New System.Drawing.Point(325, 250)
        Me.cb_ql_bh.Name = "cb_ql_bh"
        Me.cb_ql_bh.Size = New System.Drawing.Size(104, 21)
        Me.cb_ql_bh.TabIndex = 31
        Me.cb_ql_bh.Text = "QL Karaoke"
        Me.cb_ql_bh.UseVisualStyleBackColor = True
        '
        'bt_change
        '
        Me.bt_change.Location = New System.Drawing.Point(471, 405)
        Me.bt_change.Name = "bt_change"
        Me.bt_change.Size = New System.Drawing.Size(133, 28)
        Me.bt_change.TabIndex = 24
        Me.bt_change.Text = "Thay đổi"
        Me.bt_change.UseVisualStyleBackColor = True
        '
        'cb_admin
        '
        Me.cb_admin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_admin.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_admin.FormattingEnabled = True
        Me.cb_admin.Location = New System.Drawing.Point(405, 152)
        Me.cb_admin.Name = "cb_admin"
        Me.cb_admin.Size = New System.Drawing.Size(199, 26)
        Me.cb_admin.TabIndex = 23
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(322, 156)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 17)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Quyền:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(322, 124)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 17)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Mật khẩu:"
        '
        'tx_pass
        '
        Me.tx_pass.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_pass.Location = New System.Drawing.Point(405, 120)
        Me.tx_pass.Name = "tx_pass"
        Me.tx_pass.Size = New System.Drawing.Size(199, 26)
        Me.tx_pass.TabIndex = 20
        '
        'txt_taikhoan
        '
        Me.txt_taikhoan.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_taikhoan.Location = New System.Drawing.Point(405, 88)
        Me.txt_taikhoan.Name = "txt_taikhoan"
        Me.txt_taikhoan.Size = New System.Drawing.Size(199, 26)
        Me.txt_taikhoan.TabIndex = 19
        '
        'tx_name
        '
        Me.tx_name.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_name.Location = New System.Drawing.Point(405, 55)
        Me.tx_name.Name = "tx_name"
        Me.tx_name.Size = New System.Drawing.Size(199, 26)
        Me.tx_name.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(322, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 17)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Đăng nhập:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(322, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 17)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Tên:"
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(471, 439)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(133, 28)
        Me.bt_dong.TabIndex = 11
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'lbl_ms_account
        '
        Me.lbl_ms_account.AutoSize = True
        Me.lbl_ms_account.Location = New System.Drawing.Point(92, 42)
        Me.lbl_ms_account.Name = "lbl_ms_account"
        Me.lbl_ms_account.Size = New System.Drawing.Size(29, 17)
        Me.lbl_ms_account.TabIndex = 10
        Me.lbl_ms_account.Text = "ms"
        Me.lbl_ms_account.Visible = False
        '
        'bt_create
        '
        Me.bt_create.Location = New System.Drawing.Point(325, 405)
        Me.bt_create.Name = "bt_create"
        Me.bt_create.Size = New System.Drawing.Size(133, 28)
        Me.bt_create.TabIndex = 9
        Me.bt_create.Text = "Tạo mới"
        Me.bt_create.UseVisualStyleBackColor = True
        '
        'bt_remove
        '
        Me.bt_remove.Location = New System.Drawing.Point(325, 439)
        Me.bt_remove.Name = "bt_remove"
        Me.bt_remove.Size = New System.Drawing.Size(133, 28)
        Me.bt_remove.TabIndex = 6
        Me.bt_remove.Text = "Gỡ bỏ"
        Me.bt_remove.UseVisualStyleBackColor = True
        '
        'lbl_thongbao
        '
        Me.lbl_thongbao.AutoSize = True
        Me.lbl_thongbao.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_thongbao.ForeColor = System.Drawing.Color.Red
        Me.lbl_thongbao.Location = New System.Drawing.Point(9, 11)
        Me.lbl_thongbao.Name = "lbl_thongbao"
        Me.lbl_thongbao.Size = New System.Drawing.Size(91, 18)
        Me.lbl_thongbao.TabIndex = 55
        Me.lbl_thongbao.Text = "Thông báo !"
        '
        'cb_cancelroom
        '
        Me.cb_cancelroom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_cancelroom.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_cancelroom.FormattingEnabled = True
        Me.cb_cancelroom.Items.AddRange(New Object() {"Được hủy phòng chưa in bill", "Được hủy phòng", "Không được hủy phòng"})
        Me.cb_cancelroom.Location = New System.Drawing.Point(325, 218)
        Me.cb_cancelroom.Name = "cb_cancelroom"
        Me.cb_cancelroom.Size = New System.Drawing.Size(279, 26)
        Me.cb_cancelroom.TabIndex = 61
        '
        'Person_admin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(633, 511)
        Me.Controls.Add(Me.lbl_thongbao)
        Me.Controls.Add(Me.grb)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Person_admin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tài khoản và phân quyền"
        Me.grb.ResumeLayout(False)
        Me.grb.PerformLayout()
        CType(Me.grv_account, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grb As System.Windows.Forms.GroupBox
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents lbl_ms_account As System.Windows.Forms.Label
    Friend WithEvents bt_create As System.Windows.Forms.Button
    Friend WithEvents bt_remove As System.Windows.Forms.Button
    Friend WithEvents txt_taikhoan As System.Windows.Forms.TextBox
    Friend WithEvents tx_name As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cb_admin As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tx_pass As System.Windows.Forms.TextBox
    Friend WithEvents bt_change As System.Windows.Forms.Button
    Friend WithEvents cb_ql_cd As System.Windows.Forms.CheckBox
    Friend WithEvents cb_ql_pi As System.Windows.Forms.CheckBox
    Friend WithEvents cb_ql_tk As System.Windows.Forms.CheckBox
    Friend WithEvents cb_ql_kho As System.Windows.Forms.CheckBox
    Friend WithEvents cb_ql_kh As System.Windows.Forms.CheckBox
    Friend WithEvents cb_ql_bh As System.Windows.Forms.CheckBox
    Friend WithEvents grv_account As System.Windows.Forms.DataGridView
    Friend WithEvents cb_xem_tc As System.Windows.Forms.CheckBox
    Friend WithEvents cb_xem_bill As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_thongbao As System.Windows.Forms.Label
    Friend WithEvents cb_chuoi As System.Windows.Forms.ComboBox
    Friend WithEvents cb_cancelbill As System.Windows.Forms.CheckBox
    Friend WithEvents cb_reopen As System.Windows.Forms.CheckBox
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cb_cancelroom As System.Windows.Forms.ComboBox
End Class
