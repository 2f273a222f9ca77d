<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Info_account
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Info_account))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_taikhoan = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_name = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_quyen = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_karaoke = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl_datelimit = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbl_numberlimit = New System.Windows.Forms.Label()
        Me.bt_dong = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 22)
        Me.Label1.Text = "Tài khoản:"
        '
        'lbl_taikhoan
        '
        Me.lbl_taikhoan.Location = New System.Drawing.Point(130, 15)
        Me.lbl_taikhoan.Name = "lbl_taikhoan"
        Me.lbl_taikhoan.Size = New System.Drawing.Size(270, 22)
        Me.lbl_taikhoan.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(15, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 22)
        Me.Label2.Text = "Tên hiển thị:"
        '
        'lbl_name
        '
        Me.lbl_name.Location = New System.Drawing.Point(130, 45)
        Me.lbl_name.Name = "lbl_name"
        Me.lbl_name.Size = New System.Drawing.Size(270, 22)
        Me.lbl_name.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(15, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 22)
        Me.Label3.Text = "Quyền:"
        '
        'lbl_quyen
        '
        Me.lbl_quyen.Location = New System.Drawing.Point(130, 75)
        Me.lbl_quyen.Name = "lbl_quyen"
        Me.lbl_quyen.Size = New System.Drawing.Size(270, 22)
        Me.lbl_quyen.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(15, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 22)
        Me.Label4.Text = "Karaoke:"
        '
        'lbl_karaoke
        '
        Me.lbl_karaoke.Location = New System.Drawing.Point(130, 105)
        Me.lbl_karaoke.Name = "lbl_karaoke"
        Me.lbl_karaoke.Size = New System.Drawing.Size(270, 22)
        Me.lbl_karaoke.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(15, 135)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 22)
        Me.Label5.Text = "Hạn sử dụng:"
        '
        'lbl_datelimit
        '
        Me.lbl_datelimit.Location = New System.Drawing.Point(130, 135)
        Me.lbl_datelimit.Name = "lbl_datelimit"
        Me.lbl_datelimit.Size = New System.Drawing.Size(270, 22)
        Me.lbl_datelimit.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(15, 165)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 22)
        Me.Label6.Text = "Còn lại:"
        '
        'lbl_numberlimit
        '
        Me.lbl_numberlimit.Location = New System.Drawing.Point(130, 165)
        Me.lbl_numberlimit.Name = "lbl_numberlimit"
        Me.lbl_numberlimit.Size = New System.Drawing.Size(270, 22)
        Me.lbl_numberlimit.Text = ""
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.Location = New System.Drawing.Point(310, 200)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(90, 28)
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'Info_account
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(415, 240)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_taikhoan)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_name)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_quyen)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl_karaoke)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbl_datelimit)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lbl_numberlimit)
        Me.Controls.Add(Me.bt_dong)
        Me.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Info_account"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thông tin tài khoản"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_taikhoan As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_name As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_quyen As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_karaoke As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl_datelimit As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_numberlimit As System.Windows.Forms.Label
    Friend WithEvents bt_dong As System.Windows.Forms.Button
End Class
