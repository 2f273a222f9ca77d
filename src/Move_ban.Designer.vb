<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Move_ban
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Move_ban))
        Me.cb_ban_to = New System.Windows.Forms.ComboBox
        Me.lbl_ms_bill = New System.Windows.Forms.Label
        Me.tx_vitri_from = New System.Windows.Forms.TextBox
        Me.bt_dong = New System.Windows.Forms.Button
        Me.bt_dongy = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_ban_from = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cb_ban_to
        '
        Me.cb_ban_to.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_ban_to.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_ban_to.ForeColor = System.Drawing.Color.Green
        Me.cb_ban_to.FormattingEnabled = True
        Me.cb_ban_to.Location = New System.Drawing.Point(116, 41)
        Me.cb_ban_to.Name = "cb_ban_to"
        Me.cb_ban_to.Size = New System.Drawing.Size(237, 30)
        Me.cb_ban_to.TabIndex = 23
        '
        'lbl_ms_bill
        '
        Me.lbl_ms_bill.AutoSize = True
        Me.lbl_ms_bill.Location = New System.Drawing.Point(138, 50)
        Me.lbl_ms_bill.Name = "lbl_ms_bill"
        Me.lbl_ms_bill.Size = New System.Drawing.Size(38, 13)
        Me.lbl_ms_bill.TabIndex = 27
        Me.lbl_ms_bill.Text = "ms_bill"
        Me.lbl_ms_bill.Visible = False
        '
        'tx_vitri_from
        '
        Me.tx_vitri_from.Location = New System.Drawing.Point(167, 47)
        Me.tx_vitri_from.Name = "tx_vitri_from"
        Me.tx_vitri_from.Size = New System.Drawing.Size(43, 20)
        Me.tx_vitri_from.TabIndex = 26
        Me.tx_vitri_from.Visible = False
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(188, 77)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(165, 34)
        Me.bt_dong.TabIndex = 25
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'bt_dongy
        '
        Me.bt_dongy.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_dongy.Location = New System.Drawing.Point(17, 77)
        Me.bt_dongy.Name = "bt_dongy"
        Me.bt_dongy.Size = New System.Drawing.Size(165, 34)
        Me.bt_dongy.TabIndex = 24
        Me.bt_dongy.Text = "Đồng ý"
        Me.bt_dongy.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(14, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 18)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Sang phòng:"
        '
        'lbl_ban_from
        '
        Me.lbl_ban_from.AutoSize = True
        Me.lbl_ban_from.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ban_from.ForeColor = System.Drawing.Color.Green
        Me.lbl_ban_from.Location = New System.Drawing.Point(112, 10)
        Me.lbl_ban_from.Name = "lbl_ban_from"
        Me.lbl_ban_from.Size = New System.Drawing.Size(98, 22)
        Me.lbl_ban_from.TabIndex = 21
        Me.lbl_ban_from.Text = "Phòng 01"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(14, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 18)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Từ phòng:"
        '
        'Move_ban
        '
        Me.AcceptButton = Me.bt_dongy
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(370, 124)
        Me.Controls.Add(Me.cb_ban_to)
        Me.Controls.Add(Me.lbl_ms_bill)
        Me.Controls.Add(Me.tx_vitri_from)
        Me.Controls.Add(Me.bt_dong)
        Me.Controls.Add(Me.bt_dongy)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_ban_from)
        Me.Controls.Add(Me.Label5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Move_ban"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chuyển phòng"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
        Friend WithEvents cb_ban_to As System.Windows.Forms.ComboBox
        Friend WithEvents lbl_ms_bill As System.Windows.Forms.Label
        Friend WithEvents tx_vitri_from As System.Windows.Forms.TextBox
        Friend WithEvents bt_dong As System.Windows.Forms.Button
        Friend WithEvents bt_dongy As System.Windows.Forms.Button
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents lbl_ban_from As System.Windows.Forms.Label
        Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
