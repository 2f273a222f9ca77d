<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Hang_excel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Hang_excel))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pb_logo = New System.Windows.Forms.PictureBox()
        Me.bt_add = New System.Windows.Forms.Button()
        Me.bt_dong = New System.Windows.Forms.Button()
        Me.bt_chon_excel = New System.Windows.Forms.Button()
        Me.grv_hang_load = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pb_logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grv_hang_load, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.pb_logo)
        Me.GroupBox1.Controls.Add(Me.bt_add)
        Me.GroupBox1.Controls.Add(Me.bt_dong)
        Me.GroupBox1.Controls.Add(Me.bt_chon_excel)
        Me.GroupBox1.Controls.Add(Me.grv_hang_load)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, -5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(711, 543)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 373)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 17)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Ví dụ:"
        '
        'pb_logo
        '
        Me.pb_logo.Image = My.Resources.Resources.nhap_excel
        Me.pb_logo.Location = New System.Drawing.Point(78, 373)
        Me.pb_logo.Name = "pb_logo"
        Me.pb_logo.Size = New System.Drawing.Size(625, 164)
        Me.pb_logo.TabIndex = 49
        Me.pb_logo.TabStop = False
        '
        'bt_add
        '
        Me.bt_add.ForeColor = System.Drawing.Color.Green
        Me.bt_add.Location = New System.Drawing.Point(138, 77)
        Me.bt_add.Name = "bt_add"
        Me.bt_add.Size = New System.Drawing.Size(183, 28)
        Me.bt_add.TabIndex = 14
        Me.bt_add.Text = "Add vào danh sách hàng"
        Me.bt_add.UseVisualStyleBackColor = True
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(327, 77)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(92, 28)
        Me.bt_dong.TabIndex = 13
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'bt_chon_excel
        '
        Me.bt_chon_excel.Location = New System.Drawing.Point(10, 77)
        Me.bt_chon_excel.Name = "bt_chon_excel"
        Me.bt_chon_excel.Size = New System.Drawing.Size(122, 28)
        Me.bt_chon_excel.TabIndex = 3
        Me.bt_chon_excel.Text = "Chọn file Excel"
        Me.bt_chon_excel.UseVisualStyleBackColor = True
        '
        'grv_hang_load
        '
        Me.grv_hang_load.BackgroundColor = System.Drawing.Color.White
        Me.grv_hang_load.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_hang_load.Location = New System.Drawing.Point(10, 109)
        Me.grv_hang_load.Name = "grv_hang_load"
        Me.grv_hang_load.Size = New System.Drawing.Size(695, 248)
        Me.grv_hang_load.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 22)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Thứ tự cột Excel: "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(162, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(521, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Tên, Ảnh, Mã hàng, Mã vạch, ĐVT, Giá, Giá sỉ, Số lượng"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(546, 22)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "File Excel 97-2003 - Cột Ảnh, Mã hàng, Mã vạch có thể để trống"
        '
        'Hang_excel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(719, 544)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Hang_excel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nhập danh sách hàng từ Excel"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pb_logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grv_hang_load, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grv_hang_load As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt_chon_excel As System.Windows.Forms.Button
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents bt_add As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pb_logo As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
