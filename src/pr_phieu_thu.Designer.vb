<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pr_phieu_thu
    Inherits pr_phieu_chi

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pr_phieu_thu))
        Me.SuspendLayout()
        Me.Label7.Text = "PHIẾU THU"
        Me.Label11.Text = "Lý do thu:"
        Me.Label19.Text = "Người thu tiền"
        Me.Label20.Text = "Người nộp tiền"
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "pr_phieu_thu"
        Me.Text = "Phiếu thu"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
