<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Khuyenmai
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Khuyenmai))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lbl_alert_km = New System.Windows.Forms.Label
        Me.bt_huy = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.tx_giam = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.bt_tao = New System.Windows.Forms.Button
        Me.bt_dong = New System.Windows.Forms.Button
        Me.pi_2 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pi_1 = New System.Windows.Forms.DateTimePicker
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl_alert_km)
        Me.GroupBox1.Controls.Add(Me.bt_huy)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.tx_giam)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.bt_tao)
        Me.GroupBox1.Controls.Add(Me.bt_dong)
        Me.GroupBox1.Controls.Add(Me.pi_2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.pi_1)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, -3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(575, 127)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'lbl_alert_km
        '
        Me.lbl_alert_km.AutoSize = True
        Me.lbl_alert_km.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_alert_km.ForeColor = System.Drawing.Color.Red
        Me.lbl_alert_km.Location = New System.Drawing.Point(7, 15)
        Me.lbl_alert_km.Name = "lbl_alert_km"
        Me.lbl_alert_km.Size = New System.Drawing.Size(237, 22)
        Me.lbl_alert_km.TabIndex = 55
        Me.lbl_alert_km.Text = "Không có khuyến mãi nào !"
        '
        'bt_huy
        '
        Me.bt_huy.Enabled = False
        Me.bt_huy.ForeColor = System.Drawing.Color.Green
        Me.bt_huy.Location = New System.Drawing.Point(293, 91)
        Me.bt_huy.Name = "bt_huy"
        Me.bt_huy.Size = New System.Drawing.Size(133, 28)
        Me.bt_huy.TabIndex = 54
        Me.bt_huy.Text = "Hủy khuyến mãi"
        Me.bt_huy.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(121, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 17)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "%"
        '
        'tx_giam
        '
        Me.tx_giam.Location = New System.Drawing.Point(54, 49)
        Me.tx_giam.Name = "tx_giam"
        Me.tx_giam.Size = New System.Drawing.Size(61, 25)
        Me.tx_giam.TabIndex = 52
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 17)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Giảm:"
        '
        'bt_tao
        '
        Me.bt_tao.ForeColor = System.Drawing.Color.Green
        Me.bt_tao.Location = New System.Drawing.Point(154, 91)
        Me.bt_tao.Name = "bt_tao"
        Me.bt_tao.Size = New System.Drawing.Size(133, 28)
        Me.bt_tao.TabIndex = 50
        Me.bt_tao.Text = "Tạo khuyến mãi"
        Me.bt_tao.UseVisualStyleBackColor = True
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(432, 91)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(133, 28)
        Me.bt_dong.TabIndex = 49
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'pi_2
        '
        Me.pi_2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.pi_2.Location = New System.Drawing.Point(440, 49)
        Me.pi_2.Name = "pi_2"
        Me.pi_2.Size = New System.Drawing.Size(125, 25)
        Me.pi_2.TabIndex = 43
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(366, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 17)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Đến ngày:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(151, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 17)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Từ ngày:"
        '
        'pi_1
        '
        Me.pi_1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.pi_1.Location = New System.Drawing.Point(218, 49)
        Me.pi_1.Name = "pi_1"
        Me.pi_1.Size = New System.Drawing.Size(125, 25)
        Me.pi_1.TabIndex = 40
        '
        'Khuyenmai
        '
        Me.AcceptButton = Me.bt_tao
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(588, 128)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Khuyenmai"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Khuyến mãi giảm giá"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents bt_tao As System.Windows.Forms.Button
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents pi_2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pi_1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tx_giam As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bt_huy As System.Windows.Forms.Button
    Friend WithEvents lbl_alert_km As System.Windows.Forms.Label
End Class
