<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Them_nhom_hang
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Them_nhom_hang))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grv_menu_nhom = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tx_select = New System.Windows.Forms.TextBox()
        Me.lbl_ms_nhom = New System.Windows.Forms.Label()
        Me.bt_add = New System.Windows.Forms.Button()
        Me.bt_nhap_moi = New System.Windows.Forms.Button()
        Me.bt_change = New System.Windows.Forms.Button()
        Me.bt_remove = New System.Windows.Forms.Button()
        Me.bt_close = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grv_menu_nhom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tx_select)
        Me.GroupBox1.Controls.Add(Me.grv_menu_nhom)
        Me.GroupBox1.Controls.Add(Me.lbl_ms_nhom)
        Me.GroupBox1.Controls.Add(Me.bt_add)
        Me.GroupBox1.Controls.Add(Me.bt_nhap_moi)
        Me.GroupBox1.Controls.Add(Me.bt_change)
        Me.GroupBox1.Controls.Add(Me.bt_remove)
        Me.GroupBox1.Controls.Add(Me.bt_close)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(519, 253)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'grv_menu_nhom
        '
        Me.grv_menu_nhom.BackgroundColor = System.Drawing.Color.White
        Me.grv_menu_nhom.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_menu_nhom.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.grv_menu_nhom.Location = New System.Drawing.Point(6, 19)
        Me.grv_menu_nhom.Name = "grv_menu_nhom"
        Me.grv_menu_nhom.ReadOnly = True
        Me.grv_menu_nhom.RowHeadersVisible = False
        Me.grv_menu_nhom.Size = New System.Drawing.Size(264, 224)
        Me.grv_menu_nhom.TabIndex = 4
        '
        'Column1
        '
        Me.Column1.HeaderText = "Ms"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "Tên nhóm menu SP dịch vụ"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 240
        '
        'tx_select
        '
        Me.tx_select.Location = New System.Drawing.Point(286, 19)
        Me.tx_select.Name = "tx_select"
        Me.tx_select.Size = New System.Drawing.Size(223, 25)
        Me.tx_select.TabIndex = 1
        '
        'lbl_ms_nhom
        '
        Me.lbl_ms_nhom.AutoSize = True
        Me.lbl_ms_nhom.Location = New System.Drawing.Point(293, 22)
        Me.lbl_ms_nhom.Name = "lbl_ms_nhom"
        Me.lbl_ms_nhom.Text = "ms"
        Me.lbl_ms_nhom.Visible = False
        '
        'bt_add
        '
        Me.bt_add.Location = New System.Drawing.Point(320, 50)
        Me.bt_add.Name = "bt_add"
        Me.bt_add.Size = New System.Drawing.Size(92, 28)
        Me.bt_add.TabIndex = 2
        Me.bt_add.Text = "Thêm mới"
        Me.bt_add.UseVisualStyleBackColor = True
        '
        'bt_nhap_moi
        '
        Me.bt_nhap_moi.Location = New System.Drawing.Point(417, 50)
        Me.bt_nhap_moi.Name = "bt_nhap_moi"
        Me.bt_nhap_moi.Size = New System.Drawing.Size(92, 28)
        Me.bt_nhap_moi.TabIndex = 3
        Me.bt_nhap_moi.Text = "Nhập lại"
        Me.bt_nhap_moi.UseVisualStyleBackColor = True
        '
        'bt_change
        '
        Me.bt_change.Enabled = False
        Me.bt_change.Location = New System.Drawing.Point(320, 84)
        Me.bt_change.Name = "bt_change"
        Me.bt_change.Size = New System.Drawing.Size(92, 28)
        Me.bt_change.TabIndex = 5
        Me.bt_change.Text = "Thay đổi"
        Me.bt_change.UseVisualStyleBackColor = True
        '
        'bt_remove
        '
        Me.bt_remove.Enabled = False
        Me.bt_remove.Location = New System.Drawing.Point(417, 84)
        Me.bt_remove.Name = "bt_remove"
        Me.bt_remove.Size = New System.Drawing.Size(92, 28)
        Me.bt_remove.TabIndex = 6
        Me.bt_remove.Text = "Gỡ bỏ"
        Me.bt_remove.UseVisualStyleBackColor = True
        '
        'bt_close
        '
        Me.bt_close.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_close.ForeColor = System.Drawing.Color.Red
        Me.bt_close.Location = New System.Drawing.Point(417, 118)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(92, 28)
        Me.bt_close.TabIndex = 7
        Me.bt_close.Text = "Đóng"
        Me.bt_close.UseVisualStyleBackColor = True
        '
        'Them_nhom_hang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bt_close
        Me.ClientSize = New System.Drawing.Size(529, 257)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Them_nhom_hang"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nhóm menu SP dịch vụ"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.grv_menu_nhom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grv_menu_nhom As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tx_select As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ms_nhom As System.Windows.Forms.Label
    Friend WithEvents bt_add As System.Windows.Forms.Button
    Friend WithEvents bt_nhap_moi As System.Windows.Forms.Button
    Friend WithEvents bt_change As System.Windows.Forms.Button
    Friend WithEvents bt_remove As System.Windows.Forms.Button
    Friend WithEvents bt_close As System.Windows.Forms.Button
End Class
