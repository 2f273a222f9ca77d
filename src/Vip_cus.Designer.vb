<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Vip_cus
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Vip_cus))
        Me.grv_vip = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tx_ma = New System.Windows.Forms.TextBox()
        Me.tx_giam = New System.Windows.Forms.TextBox()
        Me.lbl_ms = New System.Windows.Forms.Label()
        Me.bt_add = New System.Windows.Forms.Button()
        Me.bt_change = New System.Windows.Forms.Button()
        Me.bt_remove = New System.Windows.Forms.Button()
        Me.bt_dong = New System.Windows.Forms.Button()
        CType(Me.grv_vip, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grv_vip
        '
        Me.grv_vip.AllowUserToAddRows = False
        Me.grv_vip.BackgroundColor = System.Drawing.Color.White
        Me.grv_vip.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.grv_vip.Location = New System.Drawing.Point(10, 10)
        Me.grv_vip.Name = "grv_vip"
        Me.grv_vip.ReadOnly = True
        Me.grv_vip.RowHeadersVisible = False
        Me.grv_vip.Size = New System.Drawing.Size(260, 220)
        '
        'Column1
        '
        Me.Column1.HeaderText = "Ms"
        Me.Column1.Name = "Column1"
        Me.Column1.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "Mã VIP"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 130
        '
        'Column3
        '
        Me.Column3.HeaderText = "Giảm (%)"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 110
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(285, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 22)
        Me.Label1.Text = "Mã VIP:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(285, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 22)
        Me.Label2.Text = "Giảm (%):"
        '
        'tx_ma
        '
        Me.tx_ma.Location = New System.Drawing.Point(370, 10)
        Me.tx_ma.Name = "tx_ma"
        Me.tx_ma.Size = New System.Drawing.Size(140, 25)
        '
        'tx_giam
        '
        Me.tx_giam.Location = New System.Drawing.Point(370, 45)
        Me.tx_giam.Name = "tx_giam"
        Me.tx_giam.Size = New System.Drawing.Size(140, 25)
        '
        'lbl_ms
        '
        Me.lbl_ms.Location = New System.Drawing.Point(285, 200)
        Me.lbl_ms.Name = "lbl_ms"
        Me.lbl_ms.Text = "0"
        Me.lbl_ms.Visible = False
        '
        'bt_add
        '
        Me.bt_add.Location = New System.Drawing.Point(285, 85)
        Me.bt_add.Name = "bt_add"
        Me.bt_add.Size = New System.Drawing.Size(110, 28)
        Me.bt_add.Text = "Thêm mới"
        '
        'bt_change
        '
        Me.bt_change.Location = New System.Drawing.Point(400, 85)
        Me.bt_change.Name = "bt_change"
        Me.bt_change.Size = New System.Drawing.Size(110, 28)
        Me.bt_change.Text = "Thay đổi"
        '
        'bt_remove
        '
        Me.bt_remove.Location = New System.Drawing.Point(285, 120)
        Me.bt_remove.Name = "bt_remove"
        Me.bt_remove.Size = New System.Drawing.Size(110, 28)
        Me.bt_remove.Text = "Gỡ bỏ"
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(400, 120)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(110, 28)
        Me.bt_dong.Text = "Đóng"
        '
        'Vip_cus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(525, 240)
        Me.Controls.Add(Me.grv_vip)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tx_ma)
        Me.Controls.Add(Me.tx_giam)
        Me.Controls.Add(Me.lbl_ms)
        Me.Controls.Add(Me.bt_add)
        Me.Controls.Add(Me.bt_change)
        Me.Controls.Add(Me.bt_remove)
        Me.Controls.Add(Me.bt_dong)
        Me.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Vip_cus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VIP khách hàng"
        CType(Me.grv_vip, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grv_vip As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tx_ma As System.Windows.Forms.TextBox
    Friend WithEvents tx_giam As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ms As System.Windows.Forms.Label
    Friend WithEvents bt_add As System.Windows.Forms.Button
    Friend WithEvents bt_change As System.Windows.Forms.Button
    Friend WithEvents bt_remove As System.Windows.Forms.Button
    Friend WithEvents bt_dong As System.Windows.Forms.Button
End Class
