<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Search_bill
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Search_bill))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.bt_delete_billcancel = New System.Windows.Forms.Button()
        Me.cb_kind_bill = New System.Windows.Forms.ComboBox()
        Me.combx_chuoi = New System.Windows.Forms.ComboBox()
        Me.cb_chuoi = New System.Windows.Forms.CheckBox()
        Me.combox_nv = New System.Windows.Forms.ComboBox()
        Me.cb_nv = New System.Windows.Forms.CheckBox()
        Me.bt_tim = New System.Windows.Forms.Button()
        Me.bt_dong = New System.Windows.Forms.Button()
        Me.cb_date = New System.Windows.Forms.CheckBox()
        Me.pi_2 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pi_1 = New System.Windows.Forms.DateTimePicker()
        Me.combx_cong_no = New System.Windows.Forms.ComboBox()
        Me.tx_name_sdt = New System.Windows.Forms.TextBox()
        Me.cb_cong_no = New System.Windows.Forms.CheckBox()
        Me.cb_name_cus = New System.Windows.Forms.CheckBox()
        Me.cb_gio2 = New System.Windows.Forms.ComboBox()
        Me.cb_gio1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cb_gio2)
        Me.GroupBox1.Controls.Add(Me.cb_gio1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.bt_delete_billcancel)
        Me.GroupBox1.Controls.Add(Me.cb_kind_bill)
        Me.GroupBox1.Controls.Add(Me.combx_chuoi)
        Me.GroupBox1.Controls.Add(Me.cb_chuoi)
        Me.GroupBox1.Controls.Add(Me.combox_nv)
        Me.GroupBox1.Controls.Add(Me.cb_nv)
        Me.GroupBox1.Controls.Add(Me.bt_tim)
        Me.GroupBox1.Controls.Add(Me.bt_dong)
        Me.GroupBox1.Controls.Add(Me.cb_date)
        Me.GroupBox1.Controls.Add(Me.pi_2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.pi_1)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, -4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(330, 320)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'bt_delete_billcancel
        '
        Me.bt_delete_billcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_delete_billcancel.ForeColor = System.Drawing.Color.Red
        Me.bt_delete_billcancel.Location = New System.Drawing.Point(27, 283)
        Me.bt_delete_billcancel.Name = "bt_delete_billcancel"
        Me.bt_delete_billcancel.Size = New System.Drawing.Size(124, 28)
        Me.bt_delete_billcancel.TabIndex = 57
        Me.bt_delete_billcancel.Text = "Xóa bill hủy"
        Me.bt_delete_billcancel.UseVisualStyleBackColor = True
        Me.bt_delete_billcancel.Visible = False
        '
        'cb_kind_bill
        '
        Me.cb_kind_bill.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_kind_bill.FormattingEnabled = True
        Me.cb_kind_bill.Items.AddRange(New Object() {"Thống kê bill", "Kiểm tra bill mở lại", "Kiểm tra bill bị hủy"})
        Me.cb_kind_bill.Location = New System.Drawing.Point(9, 16)
        Me.cb_kind_bill.Name = "cb_kind_bill"
        Me.cb_kind_bill.Size = New System.Drawing.Size(312, 25)
        Me.cb_kind_bill.TabIndex = 56
        '
        'combx_chuoi
        '
        Me.combx_chuoi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combx_chuoi.FormattingEnabled = True
        Me.combx_chuoi.Items.AddRange(New Object() {"Trả hết", "Còn nợ"})
        Me.combx_chuoi.Location = New System.Drawing.Point(27, 215)
        Me.combx_chuoi.Name = "combx_chuoi"
        Me.combx_chuoi.Size = New System.Drawing.Size(294, 25)
        Me.combx_chuoi.TabIndex = 54
        '
        'cb_chuoi
        '
        Me.cb_chuoi.AutoSize = True
        Me.cb_chuoi.Location = New System.Drawing.Point(9, 188)
        Me.cb_chuoi.Name = "cb_chuoi"
        Me.cb_chuoi.Size = New System.Drawing.Size(231, 21)
        Me.cb_chuoi.TabIndex = 53
        Me.cb_chuoi.Text = "Theo chuỗi Karaoke thành viên:"
        Me.cb_chuoi.UseVisualStyleBackColor = True
        '
        'combox_nv
        '
        Me.combox_nv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combox_nv.FormattingEnabled = True
        Me.combox_nv.Items.AddRange(New Object() {"Trả hết", "Còn nợ"})
        Me.combox_nv.Location = New System.Drawing.Point(157, 252)
        Me.combox_nv.Name = "combox_nv"
        Me.combox_nv.Size = New System.Drawing.Size(164, 25)
        Me.combox_nv.TabIndex = 52
        '
        'cb_nv
        '
        Me.cb_nv.AutoSize = True
        Me.cb_nv.Location = New System.Drawing.Point(9, 254)
        Me.cb_nv.Name = "cb_nv"
        Me.cb_nv.Size = New System.Drawing.Size(130, 21)
        Me.cb_nv.TabIndex = 51
        Me.cb_nv.Text = "Theo nhân viên:"
        Me.cb_nv.UseVisualStyleBackColor = True
        '
        'bt_tim
        '
        Me.bt_tim.ForeColor = System.Drawing.Color.Green
        Me.bt_tim.Location = New System.Drawing.Point(157, 283)
        Me.bt_tim.Name = "bt_tim"
        Me.bt_tim.Size = New System.Drawing.Size(82, 28)
        Me.bt_tim.TabIndex = 50
        Me.bt_tim.Text = "Tìm"
        Me.bt_tim.UseVisualStyleBackColor = True
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(239, 283)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(82, 28)
        Me.bt_dong.TabIndex = 49
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'cb_date
        '
        Me.cb_date.AutoSize = True
        Me.cb_date.Checked = True
        Me.cb_date.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_date.Location = New System.Drawing.Point(9, 61)
        Me.cb_date.Name = "cb_date"
        Me.cb_date.Size = New System.Drawing.Size(99, 21)
        Me.cb_date.TabIndex = 44
        Me.cb_date.Text = "Theo ngày:"
        Me.cb_date.UseVisualStyleBackColor = True
        '
        'pi_2
        '
        Me.pi_2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.pi_2.Location = New System.Drawing.Point(196, 133)
        Me.pi_2.Name = "pi_2"
        Me.pi_2.Size = New System.Drawing.Size(125, 25)
        Me.pi_2.TabIndex = 43
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(65, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 17)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Đến:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(65, 94)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 17)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Từ:"
        '
        'pi_1
        '
        Me.pi_1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.pi_1.Location = New System.Drawing.Point(196, 88)
        Me.pi_1.Name = "pi_1"
        Me.pi_1.Size = New System.Drawing.Size(125, 25)
        Me.pi_1.TabIndex = 40
        '
        'combx_cong_no
        '
        Me.combx_cong_no.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combx_cong_no.FormattingEnabled = True
        Me.combx_cong_no.Items.AddRange(New Object() {"Trả hết", "Còn nợ"})
        Me.combx_cong_no.Location = New System.Drawing.Point(160, 367)
        Me.combx_cong_no.Name = "combx_cong_no"
        Me.combx_cong_no.Size = New System.Drawing.Size(164, 21)
        Me.combx_cong_no.TabIndex = 48
        '
        'tx_name_sdt
        '
        Me.tx_name_sdt.Location = New System.Drawing.Point(160, 334)
        Me.tx_name_sdt.Name = "tx_name_sdt"
        Me.tx_name_sdt.Size = New System.Drawing.Size(164, 20)
        Me.tx_name_sdt.TabIndex = 47
        '
        'cb_cong_no
        '
        Me.cb_cong_no.AutoSize = True
        Me.cb_cong_no.Location = New System.Drawing.Point(12, 369)
        Me.cb_cong_no.Name = "cb_cong_no"
        Me.cb_cong_no.Size = New System.Drawing.Size(96, 17)
        Me.cb_cong_no.TabIndex = 46
        Me.cb_cong_no.Text = "Theo công nợ:"
        Me.cb_cong_no.UseVisualStyleBackColor = True
        '
        'cb_name_cus
        '
        Me.cb_name_cus.AutoSize = True
        Me.cb_name_cus.Location = New System.Drawing.Point(12, 336)
        Me.cb_name_cus.Name = "cb_name_cus"
        Me.cb_name_cus.Size = New System.Drawing.Size(117, 17)
        Me.cb_name_cus.TabIndex = 45
        Me.cb_name_cus.Text = "Theo tên hoặc ĐT:"
        Me.cb_name_cus.UseVisualStyleBackColor = True
        '
        'cb_gio2
        '
        Me.cb_gio2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_gio2.FormattingEnabled = True
        Me.cb_gio2.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cb_gio2.Location = New System.Drawing.Point(109, 133)
        Me.cb_gio2.Name = "cb_gio2"
        Me.cb_gio2.Size = New System.Drawing.Size(52, 25)
        Me.cb_gio2.TabIndex = 70
        '
        'cb_gio1
        '
        Me.cb_gio1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_gio1.FormattingEnabled = True
        Me.cb_gio1.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cb_gio1.Location = New System.Drawing.Point(109, 88)
        Me.cb_gio1.Name = "cb_gio1"
        Me.cb_gio1.Size = New System.Drawing.Size(52, 25)
        Me.cb_gio1.TabIndex = 69
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(164, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 17)
        Me.Label4.TabIndex = 68
        Me.Label4.Text = "giờ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(164, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 17)
        Me.Label3.TabIndex = 67
        Me.Label3.Text = "giờ"
        '
        'Search_bill
        '
        Me.AcceptButton = Me.bt_tim
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(338, 320)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tx_name_sdt)
        Me.Controls.Add(Me.cb_name_cus)
        Me.Controls.Add(Me.cb_cong_no)
        Me.Controls.Add(Me.combx_cong_no)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Search_bill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tìm Bill đơn hàng"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_name_cus As System.Windows.Forms.CheckBox
    Friend WithEvents cb_date As System.Windows.Forms.CheckBox
    Friend WithEvents pi_2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pi_1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents cb_cong_no As System.Windows.Forms.CheckBox
    Friend WithEvents tx_name_sdt As System.Windows.Forms.TextBox
    Friend WithEvents combx_cong_no As System.Windows.Forms.ComboBox
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents bt_tim As System.Windows.Forms.Button
    Friend WithEvents combox_nv As System.Windows.Forms.ComboBox
    Friend WithEvents cb_nv As System.Windows.Forms.CheckBox
    Friend WithEvents cb_chuoi As System.Windows.Forms.CheckBox
    Friend WithEvents combx_chuoi As System.Windows.Forms.ComboBox
    Friend WithEvents cb_kind_bill As System.Windows.Forms.ComboBox
    Friend WithEvents bt_delete_billcancel As System.Windows.Forms.Button
    Friend WithEvents cb_gio2 As System.Windows.Forms.ComboBox
    Friend WithEvents cb_gio1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
