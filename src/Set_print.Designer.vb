<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Set_print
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Set_print))
        Me.cb_kho_giay = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.bt_change = New System.Windows.Forms.Button()
        Me.bt_dong = New System.Windows.Forms.Button()
        Me.pb_print = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cb_may_in = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cb_print3 = New System.Windows.Forms.ComboBox()
        Me.cb_print2 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cb_print1 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cb_language = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pb_print, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cb_kho_giay
        '
        Me.cb_kho_giay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_kho_giay.FormattingEnabled = True
        Me.cb_kho_giay.Items.AddRange(New Object() {"K57 (57mm)", "A5 (148 x 210mm)", "K80 (80mm)"})
        Me.cb_kho_giay.Location = New System.Drawing.Point(108, 49)
        Me.cb_kho_giay.Name = "cb_kho_giay"
        Me.cb_kho_giay.Size = New System.Drawing.Size(253, 25)
        Me.cb_kho_giay.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cb_language)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cb_print3)
        Me.GroupBox1.Controls.Add(Me.cb_print2)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cb_print1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.bt_change)
        Me.GroupBox1.Controls.Add(Me.bt_dong)
        Me.GroupBox1.Controls.Add(Me.pb_print)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cb_may_in)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cb_kho_giay)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, -1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(762, 462)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(398, 188)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(301, 17)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Các nhánh địa điểm khác không ảnh hưởng !"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(398, 161)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(193, 17)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Áp dụng cho nhánh của bạn."
        '
        'bt_change
        '
        Me.bt_change.Location = New System.Drawing.Point(494, 114)
        Me.bt_change.Name = "bt_change"
        Me.bt_change.Size = New System.Drawing.Size(113, 28)
        Me.bt_change.TabIndex = 13
        Me.bt_change.Text = "Thay đổi"
        Me.bt_change.UseVisualStyleBackColor = True
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(634, 114)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(113, 28)
        Me.bt_dong.TabIndex = 12
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'pb_print
        '
        Me.pb_print.Image = My.Resources.Resources.k57
        Me.pb_print.Location = New System.Drawing.Point(108, 111)
        Me.pb_print.Name = "pb_print"
        Me.pb_print.Size = New System.Drawing.Size(253, 343)
        Me.pb_print.TabIndex = 4
        Me.pb_print.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Loại máy in:"
        '
        'cb_may_in
        '
        Me.cb_may_in.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_may_in.FormattingEnabled = True
        Me.cb_may_in.Items.AddRange(New Object() {"Máy in vừa khổ A5", "Đặt giấy A5 canh trái máy in A4", "Đặt giấy A5 canh gữa máy in A4"})
        Me.cb_may_in.Location = New System.Drawing.Point(108, 80)
        Me.cb_may_in.Name = "cb_may_in"
        Me.cb_may_in.Size = New System.Drawing.Size(253, 25)
        Me.cb_may_in.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Loại khổ giấy:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(398, 86)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 17)
        Me.Label8.TabIndex = 66
        Me.Label8.Text = "Máy in bếp 2:"
        '
        'cb_print3
        '
        Me.cb_print3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_print3.FormattingEnabled = True
        Me.cb_print3.Items.AddRange(New Object() {"Mật định (Default)"})
        Me.cb_print3.Location = New System.Drawing.Point(494, 83)
        Me.cb_print3.Name = "cb_print3"
        Me.cb_print3.Size = New System.Drawing.Size(253, 25)
        Me.cb_print3.TabIndex = 65
        '
        'cb_print2
        '
        Me.cb_print2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_print2.FormattingEnabled = True
        Me.cb_print2.Items.AddRange(New Object() {"Mật định (Default)"})
        Me.cb_print2.Location = New System.Drawing.Point(494, 52)
        Me.cb_print2.Name = "cb_print2"
        Me.cb_print2.Size = New System.Drawing.Size(253, 25)
        Me.cb_print2.TabIndex = 64
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(398, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 17)
        Me.Label7.TabIndex = 63
        Me.Label7.Text = "Máy in bếp 1:"
        '
        'cb_print1
        '
        Me.cb_print1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_print1.FormattingEnabled = True
        Me.cb_print1.Items.AddRange(New Object() {"Mật định (Default)"})
        Me.cb_print1.Location = New System.Drawing.Point(494, 18)
        Me.cb_print1.Name = "cb_print1"
        Me.cb_print1.Size = New System.Drawing.Size(253, 25)
        Me.cb_print1.TabIndex = 62
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(398, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 17)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "Máy in bill:"
        '
        'cb_language
        '
        Me.cb_language.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_language.FormattingEnabled = True
        Me.cb_language.Items.AddRange(New Object() {"Tiếng Việt", "Tiếng Anh"})
        Me.cb_language.Location = New System.Drawing.Point(106, 18)
        Me.cb_language.Name = "cb_language"
        Me.cb_language.Size = New System.Drawing.Size(253, 25)
        Me.cb_language.TabIndex = 68
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 17)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "Ngôn ngữ:"
        '
        'Set_print
        '
        Me.AcceptButton = Me.bt_change
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(775, 464)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Set_print"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cài đặt máy in và khổ giấy"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pb_print, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cb_kho_giay As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb_may_in As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pb_print As System.Windows.Forms.PictureBox
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents bt_change As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cb_print3 As System.Windows.Forms.ComboBox
    Friend WithEvents cb_print2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cb_print1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cb_language As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
