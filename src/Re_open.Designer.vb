<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Re_open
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Re_open))
        Me.cb_ban_to = New System.Windows.Forms.ComboBox()
        Me.bt_dong = New System.Windows.Forms.Button()
        Me.bt_dongy = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cb_ban_to
        '
        Me.cb_ban_to.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_ban_to.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_ban_to.ForeColor = System.Drawing.Color.Green
        Me.cb_ban_to.FormattingEnabled = True
        Me.cb_ban_to.Items.AddRange(New Object() {"Phòng 01", "Phòng 02", "Phòng 03", "Phòng 04", "Phòng 05", "Phòng 06", "Phòng 07", "Phòng 08", "Phòng 09", "Phòng 10", "Phòng 11", "Phòng 12", "Phòng 13", "Phòng 14", "Phòng 15", "Phòng 16", "Phòng 17", "Phòng 18", "Phòng 19", "Phòng 20", "Phòng 21", "Phòng 22", "Phòng 23", "Phòng 24", "Phòng 25", "Phòng 26", "Phòng 27", "Phòng 28", "Phòng 29", "Phòng 30", "Phòng 31", "Phòng 32", "Phòng 33", "Phòng 34", "Phòng 35", "Phòng 36", "Phòng 37", "Phòng 38", "Phòng 39", "Phòng 40", "Phòng 41", "Phòng 42", "Phòng 43", "Phòng 44", "Phòng 45", "Phòng 46", "Phòng 47", "Phòng 48", "Phòng 49", "Phòng 50", "Phòng 51", "Phòng 52", "Phòng 53", "Phòng 54", "Phòng 55", "Phòng 56", "Phòng 57", "Phòng 58", "Phòng 59", "Phòng 60"})
        Me.cb_ban_to.Location = New System.Drawing.Point(163, 5)
        Me.cb_ban_to.Name = "cb_ban_to"
        Me.cb_ban_to.Size = New System.Drawing.Size(236, 30)
        Me.cb_ban_to.TabIndex = 35
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(289, 41)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(110, 34)
        Me.bt_dong.TabIndex = 37
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'bt_dongy
        '
        Me.bt_dongy.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_dongy.Location = New System.Drawing.Point(163, 41)
        Me.bt_dongy.Name = "bt_dongy"
        Me.bt_dongy.Size = New System.Drawing.Size(110, 34)
        Me.bt_dongy.TabIndex = 36
        Me.bt_dongy.Text = "Mở lại"
        Me.bt_dongy.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(13, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 18)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Chọn phòng mở lại:"
        '
        'Re_open
        '
        Me.AcceptButton = Me.bt_dongy
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(411, 82)
        Me.Controls.Add(Me.cb_ban_to)
        Me.Controls.Add(Me.bt_dong)
        Me.Controls.Add(Me.bt_dongy)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Re_open"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mở lại phòng đã trả"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cb_ban_to As System.Windows.Forms.ComboBox
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents bt_dongy As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
