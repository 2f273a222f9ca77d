<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Savehistory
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Savehistory))
        Me.bt_close = New System.Windows.Forms.Button()
        Me.bt_save = New System.Windows.Forms.Button()
        Me.cb_savehistory = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'bt_close
        '
        Me.bt_close.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_close.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_close.ForeColor = System.Drawing.Color.Red
        Me.bt_close.Location = New System.Drawing.Point(186, 44)
        Me.bt_close.Name = "bt_close"
        Me.bt_close.Size = New System.Drawing.Size(121, 28)
        Me.bt_close.TabIndex = 5
        Me.bt_close.Text = "Đóng"
        Me.bt_close.UseVisualStyleBackColor = True
        '
        'bt_save
        '
        Me.bt_save.Enabled = False
        Me.bt_save.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_save.Location = New System.Drawing.Point(59, 44)
        Me.bt_save.Name = "bt_save"
        Me.bt_save.Size = New System.Drawing.Size(121, 28)
        Me.bt_save.TabIndex = 4
        Me.bt_save.Text = "Lưu thay đổi"
        Me.bt_save.UseVisualStyleBackColor = True
        '
        'cb_savehistory
        '
        Me.cb_savehistory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_savehistory.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_savehistory.FormattingEnabled = True
        Me.cb_savehistory.Items.AddRange(New Object() {"Không lưu lịch sử xóa bill - xóa món", "Lưu lại lịch sử xóa bill - xóa món"})
        Me.cb_savehistory.Location = New System.Drawing.Point(12, 12)
        Me.cb_savehistory.Name = "cb_savehistory"
        Me.cb_savehistory.Size = New System.Drawing.Size(295, 26)
        Me.cb_savehistory.TabIndex = 3
        '
        'Savehistory
        '
        Me.AcceptButton = Me.bt_save
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_close
        Me.ClientSize = New System.Drawing.Size(319, 78)
        Me.Controls.Add(Me.bt_close)
        Me.Controls.Add(Me.bt_save)
        Me.Controls.Add(Me.cb_savehistory)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Savehistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lưu lại lịch sử xóa bill - xóa món"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bt_close As System.Windows.Forms.Button
    Friend WithEvents bt_save As System.Windows.Forms.Button
    Friend WithEvents cb_savehistory As System.Windows.Forms.ComboBox
End Class
