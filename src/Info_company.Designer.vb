<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Info_company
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Info_company))
        Me.pb_logo = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.bt_creat_chuoi = New System.Windows.Forms.Button()
        Me.lbl_md = New System.Windows.Forms.Label()
        Me.bt_change_logo = New System.Windows.Forms.Button()
        Me.lbl_ms = New System.Windows.Forms.Label()
        Me.bt_dong = New System.Windows.Forms.Button()
        Me.tx_hotline = New System.Windows.Forms.TextBox()
        Me.tx_diachi = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tx_bank = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tx_stk = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tx_name_2 = New System.Windows.Forms.TextBox()
        Me.bt_changeinfo = New System.Windows.Forms.Button()
        Me.tx_mst = New System.Windows.Forms.TextBox()
        Me.tx_name_1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.grv_chuoi = New System.Windows.Forms.DataGridView()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_alert_number = New System.Windows.Forms.Label()
        CType(Me.pb_logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grv_chuoi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pb_logo
        '
        Me.pb_logo.Image = My.Resources.Resources.teldeza
        Me.pb_logo.Location = New System.Drawing.Point(213, 14)
        Me.pb_logo.Name = "pb_logo"
        Me.pb_logo.Size = New System.Drawing.Size(100, 100)
        Me.pb_logo.TabIndex = 28
        Me.pb_logo.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.bt_creat_chuoi)
        Me.GroupBox1.Controls.Add(Me.lbl_md)
        Me.GroupBox1.Controls.Add(Me.bt_change_logo)
        Me.GroupBox1.Controls.Add(Me.lbl_ms)
        Me.GroupBox1.Controls.Add(Me.bt_dong)
        Me.GroupBox1.Controls.Add(Me.tx_hotline)
        Me.GroupBox1.Controls.Add(Me.tx_diachi)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.tx_bank)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.tx_stk)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.tx_name_2)
        Me.GroupBox1.Controls.Add(Me.bt_changeinfo)
        Me.GroupBox1.Controls.Add(Me.pb_logo)
        Me.GroupBox1.Controls.Add(Me.tx_mst)
        Me.GroupBox1.Controls.Add(Me.tx_name_1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(353, 35)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(486, 347)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        '
        'bt_creat_chuoi
        '
        Me.bt_creat_chuoi.Enabled = False
        Me.bt_creat_chuoi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_creat_chuoi.Location = New System.Drawing.Point(383, 244)
        Me.bt_creat_chuoi.Name = "bt_creat_chuoi"
        Me.bt_creat_chuoi.Size = New System.Drawing.Size(97, 27)
        Me.bt_creat_chuoi.TabIndex = 41
        Me.bt_creat_chuoi.Text = "Tạo chuỗi"
        Me.bt_creat_chuoi.UseVisualStyleBackColor = True
        '
        'lbl_md
        '
        Me.lbl_md.AutoSize = True
        Me.lbl_md.Location = New System.Drawing.Point(11, 76)
        Me.lbl_md.Name = "lbl_md"
        Me.lbl_md.Size = New System.Drawing.Size(29, 17)
        Me.lbl_md.TabIndex = 40
        Me.lbl_md.Text = "md"
        Me.lbl_md.Visible = False
        '
        'bt_change_logo
        '
        Me.bt_change_logo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_change_logo.Location = New System.Drawing.Point(14, 16)
        Me.bt_change_logo.Name = "bt_change_logo"
        Me.bt_change_logo.Size = New System.Drawing.Size(89, 27)
        Me.bt_change_logo.TabIndex = 39
        Me.bt_change_logo.Text = "Chọn logo"
        Me.bt_change_logo.UseVisualStyleBackColor = True
        '
        'lbl_ms
        '
        Me.lbl_ms.AutoSize = True
        Me.lbl_ms.Location = New System.Drawing.Point(11, 55)
        Me.lbl_ms.Name = "lbl_ms"
        Me.lbl_ms.Size = New System.Drawing.Size(29, 17)
        Me.lbl_ms.TabIndex = 38
        Me.lbl_ms.Text = "ms"
        Me.lbl_ms.Visible = False
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(383, 308)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(97, 27)
        Me.bt_dong.TabIndex = 9
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'tx_hotline
        '
        Me.tx_hotline.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_hotline.Location = New System.Drawing.Point(108, 309)
        Me.tx_hotline.Name = "tx_hotline"
        Me.tx_hotline.Size = New System.Drawing.Size(269, 26)
        Me.tx_hotline.TabIndex = 7
        '
        'tx_diachi
        '
        Me.tx_diachi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_diachi.Location = New System.Drawing.Point(108, 277)
        Me.tx_diachi.Name = "tx_diachi"
        Me.tx_diachi.Size = New System.Drawing.Size(269, 26)
        Me.tx_diachi.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 313)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 17)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "Hotline:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 281)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 17)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Địa chỉ:"
        '
        'tx_bank
        '
        Me.tx_bank.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_bank.Location = New System.Drawing.Point(108, 245)
        Me.tx_bank.Name = "tx_bank"
        Me.tx_bank.Size = New System.Drawing.Size(269, 26)
        Me.tx_bank.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 249)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 17)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Ngân hàng:"
        '
        'tx_stk
        '
        Me.tx_stk.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_stk.Location = New System.Drawing.Point(108, 213)
        Me.tx_stk.Name = "tx_stk"
        Me.tx_stk.Size = New System.Drawing.Size(269, 26)
        Me.tx_stk.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 217)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 17)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Số tài khoản:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 155)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 17)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Tên (dòng 2):"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 123)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 17)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Tên (dòng 1):"
        '
        'tx_name_2
        '
        Me.tx_name_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_name_2.Location = New System.Drawing.Point(108, 151)
        Me.tx_name_2.Name = "tx_name_2"
        Me.tx_name_2.Size = New System.Drawing.Size(372, 26)
        Me.tx_name_2.TabIndex = 2
        '
        'bt_changeinfo
        '
        Me.bt_changeinfo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_changeinfo.Location = New System.Drawing.Point(383, 275)
        Me.bt_changeinfo.Name = "bt_changeinfo"
        Me.bt_changeinfo.Size = New System.Drawing.Size(97, 27)
        Me.bt_changeinfo.TabIndex = 8
        Me.bt_changeinfo.Text = "Cập nhật"
        Me.bt_changeinfo.UseVisualStyleBackColor = True
        '
        'tx_mst
        '
        Me.tx_mst.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_mst.Location = New System.Drawing.Point(108, 183)
        Me.tx_mst.Name = "tx_mst"
        Me.tx_mst.Size = New System.Drawing.Size(269, 26)
        Me.tx_mst.TabIndex = 3
        '
        'tx_name_1
        '
        Me.tx_name_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_name_1.Location = New System.Drawing.Point(108, 119)
        Me.tx_name_1.Name = "tx_name_1"
        Me.tx_name_1.Size = New System.Drawing.Size(372, 26)
        Me.tx_name_1.TabIndex = 1
        Me.tx_name_1.Text = "CÔNG TY TNHH MTV THƯƠNG MẠI DỊCH VỤ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 187)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Mã số thuế:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.grv_chuoi)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 35)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(330, 347)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Danh sách chuỗi Karaoke thành viên"
        '
        'grv_chuoi
        '
        Me.grv_chuoi.BackgroundColor = System.Drawing.Color.White
        Me.grv_chuoi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_chuoi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10})
        Me.grv_chuoi.Location = New System.Drawing.Point(6, 25)
        Me.grv_chuoi.Name = "grv_chuoi"
        Me.grv_chuoi.ReadOnly = True
        Me.grv_chuoi.RowHeadersVisible = False
        Me.grv_chuoi.Size = New System.Drawing.Size(318, 314)
        Me.grv_chuoi.TabIndex = 38
        '
        'Column14
        '
        Me.Column14.HeaderText = "Ms"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Tên"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 270
        '
        'Column2
        '
        Me.Column2.HeaderText = "Tên 2"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "MST"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = "STK"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "Bank"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Visible = False
        '
        'Column6
        '
        Me.Column6.HeaderText = "Địa chỉ"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        '
        'Column7
        '
        Me.Column7.HeaderText = "Hotline"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Visible = False
        '
        'Column8
        '
        Me.Column8.HeaderText = "Logo"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Visible = False
        '
        'Column9
        '
        Me.Column9.HeaderText = "Ms Company"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Visible = False
        '
        'Column10
        '
        Me.Column10.HeaderText = "MD"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Visible = False
        '
        'lbl_alert_number
        '
        Me.lbl_alert_number.AutoSize = True
        Me.lbl_alert_number.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_alert_number.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_alert_number.Location = New System.Drawing.Point(14, 5)
        Me.lbl_alert_number.Name = "lbl_alert_number"
        Me.lbl_alert_number.Size = New System.Drawing.Size(249, 22)
        Me.lbl_alert_number.TabIndex = 31
        Me.lbl_alert_number.Text = "Bạn được tạo thêm 07 chuỗi"
        '
        'Info_company
        '
        Me.AcceptButton = Me.bt_changeinfo
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(844, 391)
        Me.Controls.Add(Me.lbl_alert_number)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Info_company"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thông tin Karaoke và chuỗi Karaoke của bạn"
        CType(Me.pb_logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.grv_chuoi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pb_logo As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents bt_changeinfo As System.Windows.Forms.Button
    Friend WithEvents tx_mst As System.Windows.Forms.TextBox
    Friend WithEvents tx_name_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tx_name_2 As System.Windows.Forms.TextBox
    Friend WithEvents tx_stk As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tx_bank As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tx_hotline As System.Windows.Forms.TextBox
    Friend WithEvents tx_diachi As System.Windows.Forms.TextBox
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents lbl_ms As System.Windows.Forms.Label
    Friend WithEvents bt_change_logo As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents grv_chuoi As System.Windows.Forms.DataGridView
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_md As System.Windows.Forms.Label
    Friend WithEvents bt_creat_chuoi As System.Windows.Forms.Button
    Friend WithEvents lbl_alert_number As System.Windows.Forms.Label
End Class
