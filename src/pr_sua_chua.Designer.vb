<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pr_sua_chua
    Inherits pr_phieu_chi

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pr_sua_chua))
        Me.SuspendLayout()
        Me.Label7.Text = "PHIẾU SỬA CHỮA"
        Me.Label11.Text = "Nội dung sửa chữa:"
        Me.Label19.Text = "Người sửa chữa"
        Me.Label20.Text = "Khách hàng"
        Me.bt_save_close.Visible = False
        Me.bt_in_don.Text = "In phiếu"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "pr_sua_chua"
        Me.Text = "Phiếu sửa chữa"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
