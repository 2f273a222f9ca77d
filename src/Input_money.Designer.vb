<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Input_money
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Input_money))
        Me.bt_du = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.tx_tong_tien = New System.Windows.Forms.TextBox
        Me.bt_close = New System.Windows.Forms.Button
        Me.bt_ok = New System.Windows.Forms.Button
        Me.bt_delete = New System.Windows.Forms.Button
        Me.bt_1ngh = New System.Windows.Forms.Button
        Me.bt_5ngh = New System.Windows.Forms.Button
        Me.bt_10ngh = New System.Windows.Forms.Button
        Me.bt_2chuc = New System.Windows.Forms.Button
        Me.bt_5chuc = New System.Windows.Forms.Button
        Me.bt_1tram = New System.Windows.Forms.Button
        Me.bt_2tram = New System.Windows.Forms.Button
        Me.bt_5tram = New System.Windows.Forms.Button
        Me.bt_1tr = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.tx_thoi_lai = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tx_khach_dua = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'bt_du
        '
        Me.bt_du.BackColor = System.Drawing.SystemColors.Control
        Me.bt_du.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_du.ForeColor = System.Drawing.SystemColors.WindowText
        Me.bt_du.Location = New System.Drawing.Point(443, 421)
        Me.bt_du.Name = "bt_du"
        Me.bt_du.Size = New System.Drawing.Size(192, 57)
        Me.bt_du.TabIndex = 43
        Me.bt_du.Text = "ĐỦ"
        Me.bt_du.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(538, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 42)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "VNĐ"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(216, 42)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Thanh toán:"
        '
        'tx_tong_tien
        '
        Me.tx_tong_tien.BackColor = System.Drawing.Color.White
        Me.tx_tong_tien.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_tong_tien.ForeColor = System.Drawing.Color.Red
        Me.tx_tong_tien.Location = New System.Drawing.Point(231, 12)
        Me.tx_tong_tien.Name = "tx_tong_tien"
        Me.tx_tong_tien.ReadOnly = True
        Me.tx_tong_tien.Size = New System.Drawing.Size(301, 50)
        Me.tx_tong_tien.TabIndex = 40
        Me.tx_tong_tien.Text = "0"
        Me.tx_tong_tien.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'bt_close
        '
        Me.bt_close.BackColor = System.Drawing.SystemColors.Control
        Me.bt_close.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_close.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_close.ForeColor = System.Drawing.Color.Red
        Me.bt_close.Location = New System.Drawing.Point(15, 498)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(620, 57)
        Me.bt_close.TabIndex = 39
        Me.bt_close.Text = "ĐÓNG"
        Me.bt_close.UseVisualStyleBackColor = False
        '
        'bt_ok
        '
        Me.bt_ok.BackColor = System.Drawing.SystemColors.Control
        Me.bt_ok.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_ok.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_ok.Location = New System.Drawing.Point(231, 421)
        Me.bt_ok.Name = "bt_ok"
        Me.bt_ok.Size = New System.Drawing.Size(192, 57)
        Me.bt_ok.TabIndex = 38
        Me.bt_ok.Text = "IN BILL"
        Me.bt_ok.UseVisualStyleBackColor = False
        '
        'bt_delete
        '
        Me.bt_delete.BackColor = System.Drawing.SystemColors.Control
        Me.bt_delete.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_delete.ForeColor = System.Drawing.Color.Blue
        Me.bt_delete.Location = New System.Drawing.Point(15, 421)
        Me.bt_delete.Name = "bt_delete"
        Me.bt_delete.Size = New System.Drawing.Size(192, 57)
        Me.bt_delete.TabIndex = 37
        Me.bt_delete.Text = "XÓA"
        Me.bt_delete.UseVisualStyleBackColor = False
        '
        'bt_1ngh
        '
        Me.bt_1ngh.BackColor = System.Drawing.SystemColors.Control
        Me.bt_1ngh.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_1ngh.Location = New System.Drawing.Point(443, 345)
        Me.bt_1ngh.Name = "bt_1ngh"
        Me.bt_1ngh.Size = New System.Drawing.Size(192, 57)
        Me.bt_1ngh.TabIndex = 36
        Me.bt_1ngh.Text = "1,000"
        Me.bt_1ngh.UseVisualStyleBackColor = False
        '
        'bt_5ngh
        '
        Me.bt_5ngh.BackColor = System.Drawing.SystemColors.Control
        Me.bt_5ngh.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_5ngh.Location = New System.Drawing.Point(231, 345)
        Me.bt_5ngh.Name = "bt_5ngh"
        Me.bt_5ngh.Size = New System.Drawing.Size(192, 57)
        Me.bt_5ngh.TabIndex = 35
        Me.bt_5ngh.Text = "5,000"
        Me.bt_5ngh.UseVisualStyleBackColor = False
        '
        'bt_10ngh
        '
        Me.bt_10ngh.BackColor = System.Drawing.SystemColors.Control
        Me.bt_10ngh.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_10ngh.Location = New System.Drawing.Point(15, 345)
        Me.bt_10ngh.Name = "bt_10ngh"
        Me.bt_10ngh.Size = New System.Drawing.Size(192, 57)
        Me.bt_10ngh.TabIndex = 34
        Me.bt_10ngh.Text = "10,000"
        Me.bt_10ngh.UseVisualStyleBackColor = False
        '
        'bt_2chuc
        '
        Me.bt_2chuc.BackColor = System.Drawing.SystemColors.Control
        Me.bt_2chuc.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_2chuc.Location = New System.Drawing.Point(443, 270)
        Me.bt_2chuc.Name = "bt_2chuc"
        Me.bt_2chuc.Size = New System.Drawing.Size(192, 57)
        Me.bt_2chuc.TabIndex = 33
        Me.bt_2chuc.Text = "20,000"
        Me.bt_2chuc.UseVisualStyleBackColor = False
        '
        'bt_5chuc
        '
        Me.bt_5chuc.BackColor = System.Drawing.SystemColors.Control
        Me.bt_5chuc.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_5chuc.Location = New System.Drawing.Point(231, 270)
        Me.bt_5chuc.Name = "bt_5chuc"
        Me.bt_5chuc.Size = New System.Drawing.Size(192, 57)
        Me.bt_5chuc.TabIndex = 32
        Me.bt_5chuc.Text = "50,000"
        Me.bt_5chuc.UseVisualStyleBackColor = False
        '
        'bt_1tram
        '
        Me.bt_1tram.BackColor = System.Drawing.SystemColors.Control
        Me.bt_1tram.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_1tram.Location = New System.Drawing.Point(15, 270)
        Me.bt_1tram.Name = "bt_1tram"
        Me.bt_1tram.Size = New System.Drawing.Size(192, 57)
        Me.bt_1tram.TabIndex = 31
        Me.bt_1tram.Text = "100,000"
        Me.bt_1tram.UseVisualStyleBackColor = False
        '
        'bt_2tram
        '
        Me.bt_2tram.BackColor = System.Drawing.SystemColors.Control
        Me.bt_2tram.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_2tram.Location = New System.Drawing.Point(443, 195)
        Me.bt_2tram.Name = "bt_2tram"
        Me.bt_2tram.Size = New System.Drawing.Size(192, 57)
        Me.bt_2tram.TabIndex = 30
        Me.bt_2tram.Text = "200,000"
        Me.bt_2tram.UseVisualStyleBackColor = False
        '
        'bt_5tram
        '
        Me.bt_5tram.BackColor = System.Drawing.SystemColors.Control
        Me.bt_5tram.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_5tram.Location = New System.Drawing.Point(231, 195)
        Me.bt_5tram.Name = "bt_5tram"
        Me.bt_5tram.Size = New System.Drawing.Size(192, 57)
        Me.bt_5tram.TabIndex = 29
        Me.bt_5tram.Text = "500,000"
        Me.bt_5tram.UseVisualStyleBackColor = False
        '
        'bt_1tr
        '
        Me.bt_1tr.BackColor = System.Drawing.SystemColors.Control
        Me.bt_1tr.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_1tr.Location = New System.Drawing.Point(15, 195)
        Me.bt_1tr.Name = "bt_1tr"
        Me.bt_1tr.Size = New System.Drawing.Size(192, 57)
        Me.bt_1tr.TabIndex = 28
        Me.bt_1tr.Text = "1,000,000"
        Me.bt_1tr.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(538, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 42)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "VNĐ"
        '
        'tx_thoi_lai
        '
        Me.tx_thoi_lai.BackColor = System.Drawing.Color.White
        Me.tx_thoi_lai.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_thoi_lai.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.tx_thoi_lai.Location = New System.Drawing.Point(231, 130)
        Me.tx_thoi_lai.Name = "tx_thoi_lai"
        Me.tx_thoi_lai.ReadOnly = True
        Me.tx_thoi_lai.Size = New System.Drawing.Size(301, 50)
        Me.tx_thoi_lai.TabIndex = 26
        Me.tx_thoi_lai.Text = "0"
        Me.tx_thoi_lai.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(40, 133)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(184, 42)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Tiền thừa:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(210, 42)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Khách đưa:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(538, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 42)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "VNĐ"
        '
        'tx_khach_dua
        '
        Me.tx_khach_dua.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_khach_dua.ForeColor = System.Drawing.Color.Blue
        Me.tx_khach_dua.Location = New System.Drawing.Point(231, 72)
        Me.tx_khach_dua.Name = "tx_khach_dua"
        Me.tx_khach_dua.Size = New System.Drawing.Size(301, 50)
        Me.tx_khach_dua.TabIndex = 22
        Me.tx_khach_dua.Text = "0"
        Me.tx_khach_dua.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Input_money
        '
        Me.AcceptButton = Me.bt_ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CancelButton = Me.bt_close
        Me.ClientSize = New System.Drawing.Size(644, 567)
        Me.Controls.Add(Me.bt_du)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tx_tong_tien)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.bt_ok)
        Me.Controls.Add(Me.bt_delete)
        Me.Controls.Add(Me.bt_1ngh)
        Me.Controls.Add(Me.bt_5ngh)
        Me.Controls.Add(Me.bt_10ngh)
        Me.Controls.Add(Me.bt_2chuc)
        Me.Controls.Add(Me.bt_5chuc)
        Me.Controls.Add(Me.bt_1tram)
        Me.Controls.Add(Me.bt_2tram)
        Me.Controls.Add(Me.bt_5tram)
        Me.Controls.Add(Me.bt_1tr)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tx_thoi_lai)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tx_khach_dua)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Input_money"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nhập tiền khách đưa"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt_du As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tx_tong_tien As System.Windows.Forms.TextBox
    Friend WithEvents bt_close As System.Windows.Forms.Button
    Friend WithEvents bt_ok As System.Windows.Forms.Button
    Friend WithEvents bt_delete As System.Windows.Forms.Button
    Friend WithEvents bt_1ngh As System.Windows.Forms.Button
    Friend WithEvents bt_5ngh As System.Windows.Forms.Button
    Friend WithEvents bt_10ngh As System.Windows.Forms.Button
    Friend WithEvents bt_2chuc As System.Windows.Forms.Button
    Friend WithEvents bt_5chuc As System.Windows.Forms.Button
    Friend WithEvents bt_1tram As System.Windows.Forms.Button
    Friend WithEvents bt_2tram As System.Windows.Forms.Button
    Friend WithEvents bt_5tram As System.Windows.Forms.Button
    Friend WithEvents bt_1tr As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tx_thoi_lai As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tx_khach_dua As System.Windows.Forms.TextBox
End Class
