<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pr_bien_nhan_bao_hanh
    Inherits pr_phieu_chi

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pr_bien_nhan_bao_hanh))
        Me.SuspendLayout()
        Me.Label7.Text = "BIÊN NHẬN BẢO HÀNH"
        Me.Label11.Text = "Nội dung bảo hành:"
        Me.Label19.Text = "Người nhận"
        Me.Label20.Text = "Khách hàng"
        Me.bt_save_close.Visible = False
        Me.bt_in_don.Text = "In phiếu"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "pr_bien_nhan_bao_hanh"
        Me.Text = "Biên nhận bảo hành"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
