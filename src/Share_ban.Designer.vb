<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Share_ban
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Share_ban))
        Me.cb_ban_to = New System.Windows.Forms.ComboBox()
        Me.bt_chuyen_qua = New System.Windows.Forms.Button()
        Me.grv_ban_goc = New System.Windows.Forms.DataGridView()
        Me.bt_chuyen_lai = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lbl_row_share = New System.Windows.Forms.Label()
        Me.grv_ban_share = New System.Windows.Forms.DataGridView()
        Me.lbl_row_goc = New System.Windows.Forms.Label()
        Me.grv_load = New System.Windows.Forms.DataGridView()
        Me.lbl_ms_bill = New System.Windows.Forms.Label()
        Me.tx_vitri_from = New System.Windows.Forms.TextBox()
        Me.bt_dong = New System.Windows.Forms.Button()
        Me.lbl_ms_bill_share = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bt_dongy = New System.Windows.Forms.Button()
        Me.lbl_ban_from = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ms = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ms_ban = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.grv_ban_goc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.grv_ban_share, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grv_load, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cb_ban_to
        '
        Me.cb_ban_to.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_ban_to.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_ban_to.ForeColor = System.Drawing.Color.Green
        Me.cb_ban_to.FormattingEnabled = True
        Me.cb_ban_to.Items.AddRange(New Object() {"Phòng 01", "Phòng 02", "Phòng 03", "Phòng 04", "Phòng 05", "Phòng 06", "Phòng 07", "Phòng 08", "Phòng 09", "Phòng 10", "Phòng 11", "Phòng 12", "Phòng 13", "Phòng 14", "Phòng 15", "Phòng 16", "Phòng 17", "Phòng 18", "Phòng 19", "Phòng 20", "Phòng 21", "Phòng 22", "Phòng 23", "Phòng 24", "Phòng 25", "Phòng 26", "Phòng 27", "Phòng 28", "Phòng 29", "Phòng 30", "Phòng 31", "Phòng 32", "Phòng 33", "Phòng 34", "Phòng 35", "Phòng 36", "Phòng 37", "Phòng 38", "Phòng 39", "Phòng 40", "Phòng 41", "Phòng 42", "Phòng 43", "Phòng 44", "Phòng 45", "Phòng 46", "Phòng 47", "Phòng 48", "Phòng 49", "Phòng 50", "Phòng 51", "Phòng 52", "Phòng 53", "Phòng 54", "Phòng 55", "Phòng 56", "Phòng 57", "Phòng 58", "Phòng 59", "Phòng 60"})
        Me.cb_ban_to.Location = New System.Drawing.Point(326, 5)
        Me.cb_ban_to.Name = "cb_ban_to"
        Me.cb_ban_to.Size = New System.Drawing.Size(210, 30)
        Me.cb_ban_to.TabIndex = 43
        '
        'bt_chuyen_qua
        '
        Me.bt_chuyen_qua.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_chuyen_qua.ForeColor = System.Drawing.Color.Black
        Me.bt_chuyen_qua.Location = New System.Drawing.Point(281, 25)
        Me.bt_chuyen_qua.Name = "bt_chuyen_qua"
        Me.bt_chuyen_qua.Size = New System.Drawing.Size(156, 30)
        Me.bt_chuyen_qua.TabIndex = 18
        Me.bt_chuyen_qua.Text = "Chuyển qua =>"
        Me.bt_chuyen_qua.UseVisualStyleBackColor = True
        '
        'grv_ban_goc
        '
        Me.grv_ban_goc.BackgroundColor = System.Drawing.Color.White
        Me.grv_ban_goc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_ban_goc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ms, Me.ms_ban, Me.mon})
        Me.grv_ban_goc.Location = New System.Drawing.Point(9, 25)
        Me.grv_ban_goc.Name = "grv_ban_goc"
        Me.grv_ban_goc.RowHeadersVisible = False
        Me.grv_ban_goc.Size = New System.Drawing.Size(265, 226)
        Me.grv_ban_goc.TabIndex = 1
        '
        'bt_chuyen_lai
        '
        Me.bt_chuyen_lai.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_chuyen_lai.ForeColor = System.Drawing.Color.Black
        Me.bt_chuyen_lai.Location = New System.Drawing.Point(281, 61)
        Me.bt_chuyen_lai.Name = "bt_chuyen_lai"
        Me.bt_chuyen_lai.Size = New System.Drawing.Size(156, 30)
        Me.bt_chuyen_lai.TabIndex = 21
        Me.bt_chuyen_lai.Text = "Chuyển lại <="
        Me.bt_chuyen_lai.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.bt_chuyen_lai)
        Me.GroupBox5.Controls.Add(Me.bt_chuyen_qua)
        Me.GroupBox5.Controls.Add(Me.grv_ban_goc)
        Me.GroupBox5.Controls.Add(Me.lbl_row_share)
        Me.GroupBox5.Controls.Add(Me.grv_ban_share)
        Me.GroupBox5.Controls.Add(Me.lbl_row_goc)
        Me.GroupBox5.Controls.Add(Me.grv_load)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(20, 40)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(715, 263)
        Me.GroupBox5.TabIndex = 49
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Danh sách đã gọi"
        '
        'lbl_row_share
        '
        Me.lbl_row_share.AutoSize = True
        Me.lbl_row_share.Location = New System.Drawing.Point(334, 67)
        Me.lbl_row_share.Name = "lbl_row_share"
        Me.lbl_row_share.Size = New System.Drawing.Size(56, 18)
        Me.lbl_row_share.TabIndex = 38
        Me.lbl_row_share.Text = "Label1"
        Me.lbl_row_share.Visible = False
        '
        'grv_ban_share
        '
        Me.grv_ban_share.BackgroundColor = System.Drawing.Color.White
        Me.grv_ban_share.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_ban_share.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        Me.grv_ban_share.Location = New System.Drawing.Point(443, 25)
        Me.grv_ban_share.Name = "grv_ban_share"
        Me.grv_ban_share.RowHeadersVisible = False
        Me.grv_ban_share.Size = New System.Drawing.Size(265, 226)
        Me.grv_ban_share.TabIndex = 22
        '
        'lbl_row_goc
        '
        Me.lbl_row_goc.AutoSize = True
        Me.lbl_row_goc.Location = New System.Drawing.Point(334, 31)
        Me.lbl_row_goc.Name = "lbl_row_goc"
        Me.lbl_row_goc.Size = New System.Drawing.Size(56, 18)
        Me.lbl_row_goc.TabIndex = 23
        Me.lbl_row_goc.Text = "Label1"
        Me.lbl_row_goc.Visible = False
        '
        'grv_load
        '
        Me.grv_load.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_load.Location = New System.Drawing.Point(73, 92)
        Me.grv_load.Name = "grv_load"
        Me.grv_load.Size = New System.Drawing.Size(85, 30)
        Me.grv_load.TabIndex = 0
        Me.grv_load.Visible = False
        '
        'lbl_ms_bill
        '
        Me.lbl_ms_bill.AutoSize = True
        Me.lbl_ms_bill.Location = New System.Drawing.Point(367, 12)
        Me.lbl_ms_bill.Name = "lbl_ms_bill"
        Me.lbl_ms_bill.Size = New System.Drawing.Size(38, 13)
        Me.lbl_ms_bill.TabIndex = 47
        Me.lbl_ms_bill.Text = "ms_bill"
        Me.lbl_ms_bill.Visible = False
        '
        'tx_vitri_from
        '
        Me.tx_vitri_from.Location = New System.Drawing.Point(357, 12)
        Me.tx_vitri_from.Name = "tx_vitri_from"
        Me.tx_vitri_from.Size = New System.Drawing.Size(43, 20)
        Me.tx_vitri_from.TabIndex = 46
        Me.tx_vitri_from.Visible = False
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(621, 309)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(114, 34)
        Me.bt_dong.TabIndex = 45
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'lbl_ms_bill_share
        '
        Me.lbl_ms_bill_share.AutoSize = True
        Me.lbl_ms_bill_share.Location = New System.Drawing.Point(348, 18)
        Me.lbl_ms_bill_share.Name = "lbl_ms_bill_share"
        Me.lbl_ms_bill_share.Size = New System.Drawing.Size(38, 13)
        Me.lbl_ms_bill_share.TabIndex = 50
        Me.lbl_ms_bill_share.Text = "ms_bill"
        Me.lbl_ms_bill_share.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(242, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 18)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Và phòng:"
        '
        'bt_dongy
        '
        Me.bt_dongy.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_dongy.Location = New System.Drawing.Point(489, 309)
        Me.bt_dongy.Name = "bt_dongy"
        Me.bt_dongy.Size = New System.Drawing.Size(114, 34)
        Me.bt_dongy.TabIndex = 44
        Me.bt_dongy.Text = "Đồng ý"
        Me.bt_dongy.UseVisualStyleBackColor = True
        '
        'lbl_ban_from
        '
        Me.lbl_ban_from.AutoSize = True
        Me.lbl_ban_from.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ban_from.ForeColor = System.Drawing.Color.Green
        Me.lbl_ban_from.Location = New System.Drawing.Point(127, 9)
        Me.lbl_ban_from.Name = "lbl_ban_from"
        Me.lbl_ban_from.Size = New System.Drawing.Size(98, 22)
        Me.lbl_ban_from.TabIndex = 42
        Me.lbl_ban_from.Text = "Phòng 01"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(15, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 18)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Thành phòng:"
        '
        'ms
        '
        Me.ms.HeaderText = "Ms"
        Me.ms.Name = "ms"
        Me.ms.Visible = False
        '
        'ms_ban
        '
        Me.ms_ban.HeaderText = "Ms_ban"
        Me.ms_ban.Name = "ms_ban"
        Me.ms_ban.Visible = False
        '
        'mon
        '
        Me.mon.HeaderText = "SP dịch vụ"
        Me.mon.Name = "mon"
        Me.mon.Width = 180
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Ms"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Ms_ban"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "SP dịch vụ"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 180
        '
        'Share_ban
        '
        Me.AcceptButton = Me.bt_dongy
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(747, 347)
        Me.Controls.Add(Me.cb_ban_to)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.lbl_ms_bill)
        Me.Controls.Add(Me.tx_vitri_from)
        Me.Controls.Add(Me.bt_dong)
        Me.Controls.Add(Me.lbl_ms_bill_share)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.bt_dongy)
        Me.Controls.Add(Me.lbl_ban_from)
        Me.Controls.Add(Me.Label5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Share_ban"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tách phòng"
        CType(Me.grv_ban_goc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.grv_ban_share, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grv_load, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cb_ban_to As System.Windows.Forms.ComboBox
    Friend WithEvents bt_chuyen_qua As System.Windows.Forms.Button
    Friend WithEvents grv_ban_goc As System.Windows.Forms.DataGridView
    Friend WithEvents bt_chuyen_lai As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_row_share As System.Windows.Forms.Label
    Friend WithEvents grv_ban_share As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_row_goc As System.Windows.Forms.Label
    Friend WithEvents grv_load As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_ms_bill As System.Windows.Forms.Label
    Friend WithEvents tx_vitri_from As System.Windows.Forms.TextBox
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents lbl_ms_bill_share As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bt_dongy As System.Windows.Forms.Button
    Friend WithEvents lbl_ban_from As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ms As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ms_ban As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
