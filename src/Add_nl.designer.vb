<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Add_nl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Add_nl))
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tx_huhao = New System.Windows.Forms.TextBox()
        Me.bt_import_excel = New System.Windows.Forms.Button()
        Me.bt_remove = New System.Windows.Forms.Button()
        Me.bt_change = New System.Windows.Forms.Button()
        Me.tx_select = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.bt_add = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt_nhap_lai = New System.Windows.Forms.Button()
        Me.tx_code = New System.Windows.Forms.TextBox()
        Me.cb_nhom_set = New System.Windows.Forms.ComboBox()
        Me.pb_logo = New System.Windows.Forms.PictureBox()
        Me.bt_up_ima = New System.Windows.Forms.Button()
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
        Me.lbl_ms_hang = New System.Windows.Forms.Label()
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
        CType(Me.pb_logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grv_hang, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 282)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 17)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Thất thoát:"
        '
        'tx_huhao
        '
        Me.tx_huhao.Location = New System.Drawing.Point(88, 279)
        Me.tx_huhao.Name = "tx_huhao"
        Me.tx_huhao.Size = New System.Drawing.Size(151, 25)
        Me.tx_huhao.TabIndex = 7
        '
        'bt_import_excel
        '
        Me.bt_import_excel.ForeColor = System.Drawing.Color.Green
        Me.bt_import_excel.Location = New System.Drawing.Point(377, 378)
        Me.bt_import_excel.Name = "bt_import_excel"
        Me.bt_import_excel.Size = New System.Drawing.Size(92, 28)
        Me.bt_import_excel.TabIndex = 16
        Me.bt_import_excel.Text = "Từ Excel"
        Me.bt_import_excel.UseVisualStyleBackColor = True
        '
        'bt_remove
        '
        Me.bt_remove.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_remove.Location = New System.Drawing.Point(280, 378)
        Me.bt_remove.Name = "bt_remove"
        Me.bt_remove.Size = New System.Drawing.Size(92, 28)
        Me.bt_remove.TabIndex = 14
        Me.bt_remove.Text = "Gỡ bỏ"
        Me.bt_remove.UseVisualStyleBackColor = True
        '
        'bt_change
        '
        Me.bt_change.ForeColor = System.Drawing.Color.Green
        Me.bt_change.Location = New System.Drawing.Point(185, 378)
        Me.bt_change.Name = "bt_change"
        Me.bt_change.Size = New System.Drawing.Size(92, 28)
        Me.bt_change.TabIndex = 12
        Me.bt_change.Text = "Thay đổi"
        Me.bt_change.UseVisualStyleBackColor = True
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.bt_add)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.bt_nhap_lai)
        Me.GroupBox1.Controls.Add(Me.tx_code)
        Me.GroupBox1.Controls.Add(Me.cb_nhom_set)
        Me.GroupBox1.Controls.Add(Me.pb_logo)
        Me.GroupBox1.Controls.Add(Me.bt_up_ima)
        Me.GroupBox1.Controls.Add(Me.grv_hang)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.tx_huhao)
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
        Me.GroupBox1.Location = New System.Drawing.Point(7, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(570, 415)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(245, 282)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 17)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "%"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(245, 251)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 17)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "VNĐ"
        '
        'bt_add
        '
        Me.bt_add.ForeColor = System.Drawing.Color.Green
        Me.bt_add.Location = New System.Drawing.Point(90, 378)
        Me.bt_add.Name = "bt_add"
        Me.bt_add.Size = New System.Drawing.Size(92, 28)
        Me.bt_add.TabIndex = 11
        Me.bt_add.Text = "Thêm mới"
        Me.bt_add.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 349)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 17)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Mã vạch:"
        '
        'bt_nhap_lai
        '
        Me.bt_nhap_lai.ForeColor = System.Drawing.Color.Green
        Me.bt_nhap_lai.Location = New System.Drawing.Point(8, 378)
        Me.bt_nhap_lai.Name = "bt_nhap_lai"
        Me.bt_nhap_lai.Size = New System.Drawing.Size(79, 28)
        Me.bt_nhap_lai.TabIndex = 44
        Me.bt_nhap_lai.Text = "Nhập lại"
        Me.bt_nhap_lai.UseVisualStyleBackColor = True
        '
        'tx_code
        '
        Me.tx_code.Location = New System.Drawing.Point(88, 346)
        Me.tx_code.Name = "tx_code"
        Me.tx_code.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tx_code.Size = New System.Drawing.Size(208, 25)
        Me.tx_code.TabIndex = 10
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
        'grv_hang
        '
        Me.grv_hang.BackgroundColor = System.Drawing.Color.White
        Me.grv_hang.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_hang.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column13, Me.Column4, Me.Column5, Me.Column6, Me.Column2, Me.Column3, Me.Column7, Me.Column1, Me.Column8})
        Me.grv_hang.Location = New System.Drawing.Point(305, 16)
        Me.grv_hang.Name = "grv_hang"
        Me.grv_hang.ReadOnly = True
        Me.grv_hang.RowHeadersVisible = False
        Me.grv_hang.Size = New System.Drawing.Size(260, 355)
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
        Me.Column13.HeaderText = "Tên hàng hóa"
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
        Me.Column7.HeaderText = "Giá sỉ"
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
        Me.Label6.Location = New System.Drawing.Point(5, 318)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 17)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Số lượng:"
        '
        'tx_soluong
        '
        Me.tx_soluong.Location = New System.Drawing.Point(88, 315)
        Me.tx_soluong.Name = "tx_soluong"
        Me.tx_soluong.Size = New System.Drawing.Size(208, 25)
        Me.tx_soluong.TabIndex = 8
        Me.tx_soluong.Text = "1000"
        '
        'tx_gia
        '
        Me.tx_gia.Location = New System.Drawing.Point(88, 248)
        Me.tx_gia.Name = "tx_gia"
        Me.tx_gia.Size = New System.Drawing.Size(151, 25)
        Me.tx_gia.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 251)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 17)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Giá mua:"
        '
        'tx_dvt
        '
        Me.tx_dvt.Location = New System.Drawing.Point(88, 217)
        Me.tx_dvt.Name = "tx_dvt"
        Me.tx_dvt.Size = New System.Drawing.Size(208, 25)
        Me.tx_dvt.TabIndex = 5
        Me.tx_dvt.Text = "ml"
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
        Me.bt_dong.Location = New System.Drawing.Point(473, 378)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(92, 28)
        Me.bt_dong.TabIndex = 18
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
        'Add_nl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(584, 419)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Add_nl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nguyên liệu"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pb_logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grv_hang, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tx_huhao As System.Windows.Forms.TextBox
    Friend WithEvents bt_import_excel As System.Windows.Forms.Button
    Friend WithEvents bt_remove As System.Windows.Forms.Button
    Friend WithEvents bt_change As System.Windows.Forms.Button
    Friend WithEvents tx_select As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents bt_add As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt_nhap_lai As System.Windows.Forms.Button
    Friend WithEvents tx_code As System.Windows.Forms.TextBox
    Friend WithEvents cb_nhom_set As System.Windows.Forms.ComboBox
    Friend WithEvents pb_logo As System.Windows.Forms.PictureBox
    Friend WithEvents bt_up_ima As System.Windows.Forms.Button
    Friend WithEvents grv_hang As System.Windows.Forms.DataGridView
    Friend WithEvents Column14 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents lbl_ms_hang As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tx_code_hang As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tx_soluong As System.Windows.Forms.TextBox
    Friend WithEvents tx_gia As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tx_dvt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents ttip As System.Windows.Forms.ToolTip
End Class
