<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ketthucca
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ketthucca))
        Me.bt_save_login = New System.Windows.Forms.Button()
        Me.bt_login = New System.Windows.Forms.Button()
        Me.bt_dong = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'bt_save_login
        '
        Me.bt_save_login.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_save_login.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_save_login.Location = New System.Drawing.Point(12, 12)
        Me.bt_save_login.Name = "bt_save_login"
        Me.bt_save_login.Size = New System.Drawing.Size(357, 48)
        Me.bt_save_login.TabIndex = 0
        Me.bt_save_login.Text = "Chốt ca và thoát tài khoản"
        Me.bt_save_login.UseVisualStyleBackColor = True
        '
        'bt_login
        '
        Me.bt_login.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_login.ForeColor = System.Drawing.Color.Blue
        Me.bt_login.Location = New System.Drawing.Point(12, 76)
        Me.bt_login.Name = "bt_login"
        Me.bt_login.Size = New System.Drawing.Size(357, 48)
        Me.bt_login.TabIndex = 1
        Me.bt_login.Text = "Chỉ thoát tài khoản"
        Me.bt_login.UseVisualStyleBackColor = True
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(12, 139)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(357, 48)
        Me.bt_dong.TabIndex = 2
        Me.bt_dong.Text = "Đóng khung này"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'Ketthucca
        '
        Me.AcceptButton = Me.bt_save_login
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(382, 197)
        Me.Controls.Add(Me.bt_dong)
        Me.Controls.Add(Me.bt_login)
        Me.Controls.Add(Me.bt_save_login)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Ketthucca"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thoát chương trình"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bt_save_login As System.Windows.Forms.Button
    Friend WithEvents bt_login As System.Windows.Forms.Button
    Friend WithEvents bt_dong As System.Windows.Forms.Button
End Class
