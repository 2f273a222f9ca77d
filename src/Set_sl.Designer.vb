<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Set_sl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Set_sl))
        Me.bt_cham = New System.Windows.Forms.Button
        Me.bt_close = New System.Windows.Forms.Button
        Me.bt_add = New System.Windows.Forms.Button
        Me.bt_ok = New System.Windows.Forms.Button
        Me.bt_xoa = New System.Windows.Forms.Button
        Me.bt_9 = New System.Windows.Forms.Button
        Me.bt_8 = New System.Windows.Forms.Button
        Me.tx_sl = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.bt_7 = New System.Windows.Forms.Button
        Me.bt_6 = New System.Windows.Forms.Button
        Me.bt_5 = New System.Windows.Forms.Button
        Me.bt_4 = New System.Windows.Forms.Button
        Me.bt_3 = New System.Windows.Forms.Button
        Me.bt_2 = New System.Windows.Forms.Button
        Me.bt_1 = New System.Windows.Forms.Button
        Me.bt_0 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'bt_cham
        '
        Me.bt_cham.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_cham.Location = New System.Drawing.Point(190, 385)
        Me.bt_cham.Name = "bt_cham"
        Me.bt_cham.Size = New System.Drawing.Size(126, 69)
        Me.bt_cham.TabIndex = 33
        Me.bt_cham.Text = "."
        Me.bt_cham.UseVisualStyleBackColor = True
        '
        'bt_close
        '
        Me.bt_close.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_close.ForeColor = System.Drawing.Color.Red
        Me.bt_close.Location = New System.Drawing.Point(509, 293)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(172, 161)
        Me.bt_close.TabIndex = 32
        Me.bt_close.Text = "ĐÓNG"
        Me.bt_close.UseVisualStyleBackColor = True
        '
        'bt_add
        '
        Me.bt_add.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_add.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_add.Location = New System.Drawing.Point(509, 203)
        Me.bt_add.Name = "bt_add"
        Me.bt_add.Size = New System.Drawing.Size(172, 69)
        Me.bt_add.TabIndex = 31
        Me.bt_add.Text = "THÊM"
        Me.bt_add.UseVisualStyleBackColor = True
        '
        'bt_ok
        '
        Me.bt_ok.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_ok.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_ok.Location = New System.Drawing.Point(509, 112)
        Me.bt_ok.Name = "bt_ok"
        Me.bt_ok.Size = New System.Drawing.Size(172, 69)
        Me.bt_ok.TabIndex = 30
        Me.bt_ok.Text = "ĐẶT"
        Me.bt_ok.UseVisualStyleBackColor = True
        '
        'bt_xoa
        '
        Me.bt_xoa.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_xoa.Location = New System.Drawing.Point(349, 385)
        Me.bt_xoa.Name = "bt_xoa"
        Me.bt_xoa.Size = New System.Drawing.Size(126, 69)
        Me.bt_xoa.TabIndex = 29
        Me.bt_xoa.Text = "XÓA"
        Me.bt_xoa.UseVisualStyleBackColor = True
        '
        'bt_9
        '
        Me.bt_9.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_9.Location = New System.Drawing.Point(33, 385)
        Me.bt_9.Name = "bt_9"
        Me.bt_9.Size = New System.Drawing.Size(126, 69)
        Me.bt_9.TabIndex = 28
        Me.bt_9.Text = "9"
        Me.bt_9.UseVisualStyleBackColor = True
        '
        'bt_8
        '
        Me.bt_8.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_8.Location = New System.Drawing.Point(349, 293)
        Me.bt_8.Name = "bt_8"
        Me.bt_8.Size = New System.Drawing.Size(126, 69)
        Me.bt_8.TabIndex = 27
        Me.bt_8.Text = "8"
        Me.bt_8.UseVisualStyleBackColor = True
        '
        'tx_sl
        '
        Me.tx_sl.BackColor = System.Drawing.Color.White
        Me.tx_sl.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_sl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tx_sl.Location = New System.Drawing.Point(201, 25)
        Me.tx_sl.Name = "tx_sl"
        Me.tx_sl.ReadOnly = True
        Me.tx_sl.Size = New System.Drawing.Size(480, 63)
        Me.tx_sl.TabIndex = 26
        Me.tx_sl.Text = "0"
        Me.tx_sl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(26, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(169, 40)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Số lượng:"
        '
        'bt_7
        '
        Me.bt_7.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_7.Location = New System.Drawing.Point(190, 293)
        Me.bt_7.Name = "bt_7"
        Me.bt_7.Size = New System.Drawing.Size(126, 69)
        Me.bt_7.TabIndex = 24
        Me.bt_7.Text = "7"
        Me.bt_7.UseVisualStyleBackColor = True
        '
        'bt_6
        '
        Me.bt_6.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_6.Location = New System.Drawing.Point(33, 293)
        Me.bt_6.Name = "bt_6"
        Me.bt_6.Size = New System.Drawing.Size(126, 69)
        Me.bt_6.TabIndex = 23
        Me.bt_6.Text = "6"
        Me.bt_6.UseVisualStyleBackColor = True
        '
        'bt_5
        '
        Me.bt_5.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_5.Location = New System.Drawing.Point(349, 201)
        Me.bt_5.Name = "bt_5"
        Me.bt_5.Size = New System.Drawing.Size(126, 71)
        Me.bt_5.TabIndex = 22
        Me.bt_5.Text = "5"
        Me.bt_5.UseVisualStyleBackColor = True
        '
        'bt_4
        '
        Me.bt_4.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_4.Location = New System.Drawing.Point(190, 203)
        Me.bt_4.Name = "bt_4"
        Me.bt_4.Size = New System.Drawing.Size(126, 69)
        Me.bt_4.TabIndex = 21
        Me.bt_4.Text = "4"
        Me.bt_4.UseVisualStyleBackColor = True
        '
        'bt_3
        '
        Me.bt_3.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_3.Location = New System.Drawing.Point(33, 203)
        Me.bt_3.Name = "bt_3"
        Me.bt_3.Size = New System.Drawing.Size(126, 69)
        Me.bt_3.TabIndex = 20
        Me.bt_3.Text = "3"
        Me.bt_3.UseVisualStyleBackColor = True
        '
        'bt_2
        '
        Me.bt_2.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_2.Location = New System.Drawing.Point(349, 112)
        Me.bt_2.Name = "bt_2"
        Me.bt_2.Size = New System.Drawing.Size(126, 69)
        Me.bt_2.TabIndex = 19
        Me.bt_2.Text = "2"
        Me.bt_2.UseVisualStyleBackColor = True
        '
        'bt_1
        '
        Me.bt_1.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_1.Location = New System.Drawing.Point(190, 112)
        Me.bt_1.Name = "bt_1"
        Me.bt_1.Size = New System.Drawing.Size(126, 69)
        Me.bt_1.TabIndex = 18
        Me.bt_1.Text = "1"
        Me.bt_1.UseVisualStyleBackColor = True
        '
        'bt_0
        '
        Me.bt_0.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_0.Location = New System.Drawing.Point(33, 112)
        Me.bt_0.Name = "bt_0"
        Me.bt_0.Size = New System.Drawing.Size(126, 69)
        Me.bt_0.TabIndex = 17
        Me.bt_0.Text = "0"
        Me.bt_0.UseVisualStyleBackColor = True
        '
        'Set_sl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(706, 479)
        Me.Controls.Add(Me.bt_cham)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.bt_add)
        Me.Controls.Add(Me.bt_ok)
        Me.Controls.Add(Me.bt_xoa)
        Me.Controls.Add(Me.bt_9)
        Me.Controls.Add(Me.bt_8)
        Me.Controls.Add(Me.tx_sl)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bt_7)
        Me.Controls.Add(Me.bt_6)
        Me.Controls.Add(Me.bt_5)
        Me.Controls.Add(Me.bt_4)
        Me.Controls.Add(Me.bt_3)
        Me.Controls.Add(Me.bt_2)
        Me.Controls.Add(Me.bt_1)
        Me.Controls.Add(Me.bt_0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Set_sl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Đặt số lượng"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt_cham As System.Windows.Forms.Button
    Friend WithEvents bt_close As System.Windows.Forms.Button
    Friend WithEvents bt_add As System.Windows.Forms.Button
    Friend WithEvents bt_ok As System.Windows.Forms.Button
    Friend WithEvents bt_xoa As System.Windows.Forms.Button
    Friend WithEvents bt_9 As System.Windows.Forms.Button
    Friend WithEvents bt_8 As System.Windows.Forms.Button
    Friend WithEvents tx_sl As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bt_7 As System.Windows.Forms.Button
    Friend WithEvents bt_6 As System.Windows.Forms.Button
    Friend WithEvents bt_5 As System.Windows.Forms.Button
    Friend WithEvents bt_4 As System.Windows.Forms.Button
    Friend WithEvents bt_3 As System.Windows.Forms.Button
    Friend WithEvents bt_2 As System.Windows.Forms.Button
    Friend WithEvents bt_1 As System.Windows.Forms.Button
    Friend WithEvents bt_0 As System.Windows.Forms.Button
End Class
