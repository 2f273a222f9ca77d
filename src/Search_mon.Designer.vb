<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Search_mon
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Search_mon))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.combx_chuoi = New System.Windows.Forms.ComboBox()
        Me.cb_chuoi = New System.Windows.Forms.CheckBox()
        Me.cb_kind_mon = New System.Windows.Forms.ComboBox()
        Me.cb_mon = New System.Windows.Forms.ComboBox()
        Me.cb_nv = New System.Windows.Forms.CheckBox()
        Me.bt_tim = New System.Windows.Forms.Button()
        Me.cb_date = New System.Windows.Forms.CheckBox()
        Me.pi_2 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pi_1 = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cb_print1 = New System.Windows.Forms.ComboBox()
        Me.bt_in_ra = New System.Windows.Forms.Button()
        Me.cb_kho_giay = New System.Windows.Forms.ComboBox()
        Me.bt_dong = New System.Windows.Forms.Button()
        Me.bt_delete_moncancel = New System.Windows.Forms.Button()
        Me.cb_gio1 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cb_gio2 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cb_gio2)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cb_gio1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.combx_chuoi)
        Me.GroupBox1.Controls.Add(Me.cb_chuoi)
        Me.GroupBox1.Controls.Add(Me.cb_kind_mon)
        Me.GroupBox1.Controls.Add(Me.cb_mon)
        Me.GroupBox1.Controls.Add(Me.cb_nv)
        Me.GroupBox1.Controls.Add(Me.bt_tim)
        Me.GroupBox1.Controls.Add(Me.cb_date)
        Me.GroupBox1.Controls.Add(Me.pi_2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.pi_1)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, -3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(565, 253)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 17)
        Me.Label5.TabIndex = 62
        Me.Label5.Text = "Trạng thái SP dịch vụ:"
        '
        'combx_chuoi
        '
        Me.combx_chuoi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combx_chuoi.FormattingEnabled = True
        Me.combx_chuoi.Items.AddRange(New Object() {"Trả hết", "Còn nợ"})
        Me.combx_chuoi.Location = New System.Drawing.Point(246, 129)
        Me.combx_chuoi.Name = "combx_chuoi"
        Me.combx_chuoi.Size = New System.Drawing.Size(312, 25)
        Me.combx_chuoi.TabIndex = 54
        '
        'cb_chuoi
        '
        Me.cb_chuoi.AutoSize = True
        Me.cb_chuoi.Location = New System.Drawing.Point(9, 131)
        Me.cb_chuoi.Name = "cb_chuoi"
        Me.cb_chuoi.Size = New System.Drawing.Size(231, 21)
        Me.cb_chuoi.TabIndex = 53
        Me.cb_chuoi.Text = "Theo chuỗi Karaoke thành viên:"
        Me.cb_chuoi.UseVisualStyleBackColor = True
        '
        'cb_kind_mon
        '
        Me.cb_kind_mon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_kind_mon.FormattingEnabled = True
        Me.cb_kind_mon.Items.AddRange(New Object() {"SP dịch vụ đã bán", "SP dịch vụ bị hủy hoặc bớt khỏi bill"})
        Me.cb_kind_mon.Location = New System.Drawing.Point(246, 15)
        Me.cb_kind_mon.Name = "cb_kind_mon"
        Me.cb_kind_mon.Size = New System.Drawing.Size(312, 25)
        Me.cb_kind_mon.TabIndex = 57
        '
        'cb_mon
        '
        Me.cb_mon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_mon.FormattingEnabled = True
        Me.cb_mon.Items.AddRange(New Object() {"Trả hết", "Còn nợ"})
        Me.cb_mon.Location = New System.Drawing.Point(246, 168)
        Me.cb_mon.Name = "cb_mon"
        Me.cb_mon.Size = New System.Drawing.Size(312, 25)
        Me.cb_mon.TabIndex = 52
        '
        'cb_nv
        '
        Me.cb_nv.AutoSize = True
        Me.cb_nv.Location = New System.Drawing.Point(9, 170)
        Me.cb_nv.Name = "cb_nv"
        Me.cb_nv.Size = New System.Drawing.Size(138, 21)
        Me.cb_nv.TabIndex = 51
        Me.cb_nv.Text = "Theo SP dịch vụ:"
        Me.cb_nv.UseVisualStyleBackColor = True
        '
        'bt_tim
        '
        Me.bt_tim.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_tim.ForeColor = System.Drawing.Color.Green
        Me.bt_tim.Location = New System.Drawing.Point(246, 199)
        Me.bt_tim.Name = "bt_tim"
        Me.bt_tim.Size = New System.Drawing.Size(312, 43)
        Me.bt_tim.TabIndex = 50
        Me.bt_tim.Text = "Tìm"
        Me.bt_tim.UseVisualStyleBackColor = True
        '
        'cb_date
        '
        Me.cb_date.AutoSize = True
        Me.cb_date.Checked = True
        Me.cb_date.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_date.Location = New System.Drawing.Point(9, 53)
        Me.cb_date.Name = "cb_date"
        Me.cb_date.Size = New System.Drawing.Size(99, 21)
        Me.cb_date.TabIndex = 44
        Me.cb_date.Text = "Theo ngày:"
        Me.cb_date.UseVisualStyleBackColor = True
        '
        'pi_2
        '
        Me.pi_2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.pi_2.Location = New System.Drawing.Point(397, 86)
        Me.pi_2.Name = "pi_2"
        Me.pi_2.Size = New System.Drawing.Size(161, 25)
        Me.pi_2.TabIndex = 43
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(241, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 17)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Đến:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(243, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 17)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Từ:"
        '
        'pi_1
        '
        Me.pi_1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.pi_1.Location = New System.Drawing.Point(397, 48)
        Me.pi_1.Name = "pi_1"
        Me.pi_1.Size = New System.Drawing.Size(161, 25)
        Me.pi_1.TabIndex = 40
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cb_print1)
        Me.GroupBox2.Controls.Add(Me.bt_in_ra)
        Me.GroupBox2.Controls.Add(Me.cb_kho_giay)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(5, 256)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(565, 82)
        Me.GroupBox2.TabIndex = 58
        Me.GroupBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 17)
        Me.Label4.TabIndex = 62
        Me.Label4.Text = "Máy in:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 17)
        Me.Label3.TabIndex = 61
        Me.Label3.Text = "Khổ giấy:"
        '
        'cb_print1
        '
        Me.cb_print1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_print1.FormattingEnabled = True
        Me.cb_print1.Location = New System.Drawing.Point(80, 49)
        Me.cb_print1.Name = "cb_print1"
        Me.cb_print1.Size = New System.Drawing.Size(253, 25)
        Me.cb_print1.TabIndex = 60
        '
        'bt_in_ra
        '
        Me.bt_in_ra.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_in_ra.Enabled = False
        Me.bt_in_ra.ForeColor = System.Drawing.Color.Black
        Me.bt_in_ra.Location = New System.Drawing.Point(339, 18)
        Me.bt_in_ra.Name = "bt_in_ra"
        Me.bt_in_ra.Size = New System.Drawing.Size(219, 56)
        Me.bt_in_ra.TabIndex = 55
        Me.bt_in_ra.Text = "In thống kê"
        Me.bt_in_ra.UseVisualStyleBackColor = True
        '
        'cb_kho_giay
        '
        Me.cb_kho_giay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_kho_giay.FormattingEnabled = True
        Me.cb_kho_giay.Items.AddRange(New Object() {"K57 (57mm)", "A5 (148 x 210mm)", "K80 (80mm)", "A4 (210 x 297mm)"})
        Me.cb_kho_giay.Location = New System.Drawing.Point(80, 18)
        Me.cb_kho_giay.Name = "cb_kho_giay"
        Me.cb_kho_giay.Size = New System.Drawing.Size(253, 25)
        Me.cb_kho_giay.TabIndex = 59
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(417, 345)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(146, 28)
        Me.bt_dong.TabIndex = 59
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'bt_delete_moncancel
        '
        Me.bt_delete_moncancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_delete_moncancel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_delete_moncancel.ForeColor = System.Drawing.Color.Green
        Me.bt_delete_moncancel.Location = New System.Drawing.Point(5, 346)
        Me.bt_delete_moncancel.Name = "bt_delete_moncancel"
        Me.bt_delete_moncancel.Size = New System.Drawing.Size(406, 28)
        Me.bt_delete_moncancel.TabIndex = 60
        Me.bt_delete_moncancel.Text = "Xóa danh sách (SP dịch vụ bị hủy hoặc bớt khỏi bill)"
        Me.bt_delete_moncancel.UseVisualStyleBackColor = True
        '
        'cb_gio1
        '
        Me.cb_gio1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_gio1.FormattingEnabled = True
        Me.cb_gio1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cb_gio1.Location = New System.Drawing.Point(302, 48)
        Me.cb_gio1.Name = "cb_gio1"
        Me.cb_gio1.Size = New System.Drawing.Size(52, 25)
        Me.cb_gio1.TabIndex = 71
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(357, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 17)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "giờ"
        '
        'cb_gio2
        '
        Me.cb_gio2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_gio2.FormattingEnabled = True
        Me.cb_gio2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cb_gio2.Location = New System.Drawing.Point(302, 86)
        Me.cb_gio2.Name = "cb_gio2"
        Me.cb_gio2.Size = New System.Drawing.Size(52, 25)
        Me.cb_gio2.TabIndex = 73
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(357, 89)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 17)
        Me.Label7.TabIndex = 72
        Me.Label7.Text = "giờ"
        '
        'Search_mon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(577, 379)
        Me.Controls.Add(Me.bt_delete_moncancel)
        Me.Controls.Add(Me.bt_dong)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Search_mon"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lọc SP dịch vụ đã bán"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents combx_chuoi As System.Windows.Forms.ComboBox
    Friend WithEvents cb_chuoi As System.Windows.Forms.CheckBox
    Friend WithEvents cb_mon As System.Windows.Forms.ComboBox
    Friend WithEvents cb_nv As System.Windows.Forms.CheckBox
    Friend WithEvents bt_tim As System.Windows.Forms.Button
    Friend WithEvents cb_date As System.Windows.Forms.CheckBox
    Friend WithEvents pi_2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pi_1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cb_kind_mon As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cb_print1 As System.Windows.Forms.ComboBox
    Friend WithEvents bt_in_ra As System.Windows.Forms.Button
    Friend WithEvents cb_kho_giay As System.Windows.Forms.ComboBox
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents bt_delete_moncancel As System.Windows.Forms.Button
    Friend WithEvents cb_gio1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cb_gio2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
