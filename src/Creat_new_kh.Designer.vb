<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Creat_new_kh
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Creat_new_kh))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.bt_lammoi = New System.Windows.Forms.Button()
        Me.tx_ms_code = New System.Windows.Forms.TextBox()
        Me.tx_search = New System.Windows.Forms.TextBox()
        Me.tx_code_search = New System.Windows.Forms.TextBox()
        Me.bt_search_code = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.bt_tim = New System.Windows.Forms.Button()
        Me.bt_remove = New System.Windows.Forms.Button()
        Me.bt_change = New System.Windows.Forms.Button()
        Me.lbl_ms_cus = New System.Windows.Forms.Label()
        Me.grv_hang = New System.Windows.Forms.DataGridView()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bt_dong = New System.Windows.Forms.Button()
        Me.bt_add = New System.Windows.Forms.Button()
        Me.tx_name = New System.Windows.Forms.TextBox()
        Me.ttip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.grv_hang, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.bt_lammoi)
        Me.GroupBox1.Controls.Add(Me.tx_ms_code)
        Me.GroupBox1.Controls.Add(Me.tx_search)
        Me.GroupBox1.Controls.Add(Me.tx_code_search)
        Me.GroupBox1.Controls.Add(Me.bt_search_code)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.bt_tim)
        Me.GroupBox1.Controls.Add(Me.bt_remove)
        Me.GroupBox1.Controls.Add(Me.bt_change)
        Me.GroupBox1.Controls.Add(Me.lbl_ms_cus)
        Me.GroupBox1.Controls.Add(Me.grv_hang)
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
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.bt_dong)
        Me.GroupBox1.Controls.Add(Me.bt_add)
        Me.GroupBox1.Controls.Add(Me.tx_name)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, -5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(568, 307)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'bt_lammoi
        '
        Me.bt_lammoi.ForeColor = System.Drawing.Color.Green
        Me.bt_lammoi.Location = New System.Drawing.Point(88, 202)
        Me.bt_lammoi.Name = "bt_lammoi"
        Me.bt_lammoi.Size = New System.Drawing.Size(94, 28)
        Me.bt_lammoi.TabIndex = 7
        Me.bt_lammoi.Text = "Làm mới"
        Me.bt_lammoi.UseVisualStyleBackColor = True
        '
        'tx_ms_code
        '
        Me.tx_ms_code.Location = New System.Drawing.Point(88, 171)
        Me.tx_ms_code.Name = "tx_ms_code"
        Me.tx_ms_code.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tx_ms_code.Size = New System.Drawing.Size(194, 25)
        Me.tx_ms_code.TabIndex = 6
        '
        'tx_search
        '
        Me.tx_search.Location = New System.Drawing.Point(370, 47)
        Me.tx_search.Name = "tx_search"
        Me.tx_search.Size = New System.Drawing.Size(130, 25)
        Me.tx_search.TabIndex = 13
        '
        'tx_code_search
        '
        Me.tx_code_search.Location = New System.Drawing.Point(370, 16)
        Me.tx_code_search.Name = "tx_code_search"
        Me.tx_code_search.Size = New System.Drawing.Size(130, 25)
        Me.tx_code_search.TabIndex = 12
        '
        'bt_search_code
        '
        Me.bt_search_code.ForeColor = System.Drawing.Color.Green
        Me.bt_search_code.Location = New System.Drawing.Point(409, 24)
        Me.bt_search_code.Name = "bt_search_code"
        Me.bt_search_code.Size = New System.Drawing.Size(37, 10)
        Me.bt_search_code.TabIndex = 52
        Me.bt_search_code.Text = "Tìm"
        Me.bt_search_code.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 17)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = "Tên:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(299, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 17)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "Mã thẻ:"
        '
        'bt_tim
        '
        Me.bt_tim.ForeColor = System.Drawing.Color.Green
        Me.bt_tim.Location = New System.Drawing.Point(504, 44)
        Me.bt_tim.Name = "bt_tim"
        Me.bt_tim.Size = New System.Drawing.Size(58, 28)
        Me.bt_tim.TabIndex = 14
        Me.bt_tim.Text = "Tìm"
        Me.bt_tim.UseVisualStyleBackColor = True
        '
        'bt_remove
        '
        Me.bt_remove.Enabled = False
        Me.bt_remove.ForeColor = System.Drawing.Color.Green
        Me.bt_remove.Location = New System.Drawing.Point(188, 236)
        Me.bt_remove.Name = "bt_remove"
        Me.bt_remove.Size = New System.Drawing.Size(94, 28)
        Me.bt_remove.TabIndex = 10
        Me.bt_remove.Text = "Gỡ bỏ"
        Me.bt_remove.UseVisualStyleBackColor = True
        '
        'bt_change
        '
        Me.bt_change.Enabled = False
        Me.bt_change.ForeColor = System.Drawing.Color.Green
        Me.bt_change.Location = New System.Drawing.Point(88, 236)
        Me.bt_change.Name = "bt_change"
        Me.bt_change.Size = New System.Drawing.Size(94, 28)
        Me.bt_change.TabIndex = 9
        Me.bt_change.Text = "Thay đổi"
        Me.bt_change.UseVisualStyleBackColor = True
        '
        'lbl_ms_cus
        '
        Me.lbl_ms_cus.AutoSize = True
        Me.lbl_ms_cus.Location = New System.Drawing.Point(342, 107)
        Me.lbl_ms_cus.Name = "lbl_ms_cus"
        Me.lbl_ms_cus.Size = New System.Drawing.Size(29, 17)
        Me.lbl_ms_cus.TabIndex = 43
        Me.lbl_ms_cus.Text = "ms"
        Me.lbl_ms_cus.Visible = False
        '
        'grv_hang
        '
        Me.grv_hang.BackgroundColor = System.Drawing.Color.White
        Me.grv_hang.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_hang.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column13, Me.Column4, Me.Column5, Me.Column6, Me.Column2, Me.Column3})
        Me.grv_hang.Location = New System.Drawing.Point(302, 78)
        Me.grv_hang.Name = "grv_hang"
        Me.grv_hang.ReadOnly = True
        Me.grv_hang.RowHeadersVisible = False
        Me.grv_hang.Size = New System.Drawing.Size(260, 220)
        Me.grv_hang.TabIndex = 37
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
        Me.Column13.HeaderText = "Mã thẻ"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Visible = False
        Me.Column13.Width = 150
        '
        'Column4
        '
        Me.Column4.HeaderText = "Mã VIP"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "Tên"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 140
        '
        'Column6
        '
        Me.Column6.HeaderText = "Đt"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "Email"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "Địa chỉ"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'cb_code_vip
        '
        Me.cb_code_vip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_code_vip.FormattingEnabled = True
        Me.cb_code_vip.Location = New System.Drawing.Point(88, 47)
        Me.cb_code_vip.Name = "cb_code_vip"
        Me.cb_code_vip.Size = New System.Drawing.Size(194, 25)
        Me.cb_code_vip.TabIndex = 2
        '
        'bt_tao_don_hang
        '
        Me.bt_tao_don_hang.Enabled = False
        Me.bt_tao_don_hang.ForeColor = System.Drawing.Color.Green
        Me.bt_tao_don_hang.Location = New System.Drawing.Point(8, 270)
        Me.bt_tao_don_hang.Name = "bt_tao_don_hang"
        Me.bt_tao_don_hang.Size = New System.Drawing.Size(174, 28)
        Me.bt_tao_don_hang.TabIndex = 110
        Me.bt_tao_don_hang.Text = "Tạo đơn hàng"
        Me.bt_tao_don_hang.UseVisualStyleBackColor = True
        '
        'tx_ms_custome
        '
        Me.tx_ms_custome.Location = New System.Drawing.Point(56, 202)
        Me.tx_ms_custome.Name = "tx_ms_custome"
        Me.tx_ms_custome.Size = New System.Drawing.Size(26, 25)
        Me.tx_ms_custome.TabIndex = 30
        Me.tx_ms_custome.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 17)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Mã VIP:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 143)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 17)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Địa chỉ:"
        '
        'tx_diachi
        '
        Me.tx_diachi.Location = New System.Drawing.Point(88, 140)
        Me.tx_diachi.Name = "tx_diachi"
        Me.tx_diachi.Size = New System.Drawing.Size(194, 25)
        Me.tx_diachi.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 17)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Điện thoại:"
        '
        'tx_sdt
        '
        Me.tx_sdt.Location = New System.Drawing.Point(88, 78)
        Me.tx_sdt.Name = "tx_sdt"
        Me.tx_sdt.Size = New System.Drawing.Size(194, 25)
        Me.tx_sdt.TabIndex = 3
        '
        'tx_email
        '
        Me.tx_email.Location = New System.Drawing.Point(88, 109)
        Me.tx_email.Name = "tx_email"
        Me.tx_email.Size = New System.Drawing.Size(194, 25)
        Me.tx_email.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 17)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Email:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 174)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 17)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Mã thẻ:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(299, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 17)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Thông tin:"
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(188, 270)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(94, 28)
        Me.bt_dong.TabIndex = 11
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'bt_add
        '
        Me.bt_add.ForeColor = System.Drawing.Color.Green
        Me.bt_add.Location = New System.Drawing.Point(188, 202)
        Me.bt_add.Name = "bt_add"
        Me.bt_add.Size = New System.Drawing.Size(94, 28)
        Me.bt_add.TabIndex = 8
        Me.bt_add.Text = "Thêm mới"
        Me.bt_add.UseVisualStyleBackColor = True
        '
        'tx_name
        '
        Me.tx_name.Location = New System.Drawing.Point(88, 16)
        Me.tx_name.Name = "tx_name"
        Me.tx_name.Size = New System.Drawing.Size(194, 25)
        Me.tx_name.TabIndex = 1
        '
        'ttip
        '
        Me.ttip.AutomaticDelay = 1
        Me.ttip.AutoPopDelay = 5000
        Me.ttip.InitialDelay = 1
        Me.ttip.ReshowDelay = 0
        '
        'Creat_new_kh
        '
        Me.AcceptButton = Me.bt_add
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(576, 310)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Creat_new_kh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thêm mới và quản lý khách hàng"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.grv_hang, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tx_diachi As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tx_sdt As System.Windows.Forms.TextBox
    Friend WithEvents tx_email As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tx_ms_code As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents tx_name As System.Windows.Forms.TextBox
    Friend WithEvents bt_add As System.Windows.Forms.Button
    Friend WithEvents tx_ms_custome As System.Windows.Forms.TextBox
    Friend WithEvents bt_tao_don_hang As System.Windows.Forms.Button
    Friend WithEvents cb_code_vip As System.Windows.Forms.ComboBox
    Friend WithEvents grv_hang As System.Windows.Forms.DataGridView
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_ms_cus As System.Windows.Forms.Label
    Friend WithEvents bt_remove As System.Windows.Forms.Button
    Friend WithEvents bt_change As System.Windows.Forms.Button
    Friend WithEvents bt_lammoi As System.Windows.Forms.Button
    Friend WithEvents bt_tim As System.Windows.Forms.Button
    Friend WithEvents tx_search As System.Windows.Forms.TextBox
    Friend WithEvents tx_code_search As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bt_search_code As System.Windows.Forms.Button
    Friend WithEvents ttip As System.Windows.Forms.ToolTip
End Class
