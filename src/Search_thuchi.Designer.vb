<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Search_thuchi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Search_thuchi))
        Me.combx_thu_chi = New System.Windows.Forms.ComboBox
        Me.cb_thu_chi = New System.Windows.Forms.CheckBox
        Me.cb_date = New System.Windows.Forms.CheckBox
        Me.pi_2 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.combx_chuoi = New System.Windows.Forms.ComboBox
        Me.bt_tim = New System.Windows.Forms.Button
        Me.bt_dong = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.pi_1 = New System.Windows.Forms.DateTimePicker
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'combx_thu_chi
        '
        Me.combx_thu_chi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combx_thu_chi.FormattingEnabled = True
        Me.combx_thu_chi.Items.AddRange(New Object() {"Thu", "Chi"})
        Me.combx_thu_chi.Location = New System.Drawing.Point(157, 160)
        Me.combx_thu_chi.Name = "combx_thu_chi"
        Me.combx_thu_chi.Size = New System.Drawing.Size(164, 25)
        Me.combx_thu_chi.TabIndex = 48
        '
        'cb_thu_chi
        '
        Me.cb_thu_chi.AutoSize = True
        Me.cb_thu_chi.Location = New System.Drawing.Point(9, 162)
        Me.cb_thu_chi.Name = "cb_thu_chi"
        Me.cb_thu_chi.Size = New System.Drawing.Size(107, 21)
        Me.cb_thu_chi.TabIndex = 45
        Me.cb_thu_chi.Text = "Theo thu chi"
        Me.cb_thu_chi.UseVisualStyleBackColor = True
        '
        'cb_date
        '
        Me.cb_date.AutoSize = True
        Me.cb_date.Location = New System.Drawing.Point(9, 83)
        Me.cb_date.Name = "cb_date"
        Me.cb_date.Size = New System.Drawing.Size(99, 21)
        Me.cb_date.TabIndex = 44
        Me.cb_date.Text = "Theo ngày:"
        Me.cb_date.UseVisualStyleBackColor = True
        '
        'pi_2
        '
        Me.pi_2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.pi_2.Location = New System.Drawing.Point(196, 113)
        Me.pi_2.Name = "pi_2"
        Me.pi_2.Size = New System.Drawing.Size(125, 25)
        Me.pi_2.TabIndex = 43
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(154, 119)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 17)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Đến:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.combx_chuoi)
        Me.GroupBox1.Controls.Add(Me.bt_tim)
        Me.GroupBox1.Controls.Add(Me.bt_dong)
        Me.GroupBox1.Controls.Add(Me.combx_thu_chi)
        Me.GroupBox1.Controls.Add(Me.cb_thu_chi)
        Me.GroupBox1.Controls.Add(Me.cb_date)
        Me.GroupBox1.Controls.Add(Me.pi_2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.pi_1)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, -4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(330, 226)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(225, 18)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Theo chuỗi Karaoke thành viên:"
        '
        'combx_chuoi
        '
        Me.combx_chuoi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combx_chuoi.FormattingEnabled = True
        Me.combx_chuoi.Items.AddRange(New Object() {"Trả hết", "Còn nợ"})
        Me.combx_chuoi.Location = New System.Drawing.Point(27, 37)
        Me.combx_chuoi.Name = "combx_chuoi"
        Me.combx_chuoi.Size = New System.Drawing.Size(294, 25)
        Me.combx_chuoi.TabIndex = 56
        '
        'bt_tim
        '
        Me.bt_tim.ForeColor = System.Drawing.Color.Green
        Me.bt_tim.Location = New System.Drawing.Point(157, 191)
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
        Me.bt_dong.Location = New System.Drawing.Point(239, 191)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(82, 28)
        Me.bt_dong.TabIndex = 49
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(154, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 17)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Từ:"
        '
        'pi_1
        '
        Me.pi_1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.pi_1.Location = New System.Drawing.Point(196, 78)
        Me.pi_1.Name = "pi_1"
        Me.pi_1.Size = New System.Drawing.Size(125, 25)
        Me.pi_1.TabIndex = 40
        '
        'Search_thuchi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(341, 225)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Search_thuchi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lọc thu chi"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents combx_thu_chi As System.Windows.Forms.ComboBox
    Friend WithEvents cb_thu_chi As System.Windows.Forms.CheckBox
    Friend WithEvents cb_date As System.Windows.Forms.CheckBox
    Friend WithEvents pi_2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents bt_tim As System.Windows.Forms.Button
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pi_1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents combx_chuoi As System.Windows.Forms.ComboBox
End Class
