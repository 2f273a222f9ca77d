<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Show_thuchi
    Inherits pr_phieu_chi

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Show_thuchi))
        Me.SuspendLayout()
        Me.tx_name.ReadOnly = True
        Me.tx_diachi.ReadOnly = True
        Me.tx_dt.ReadOnly = True
        Me.tx_diengiai.ReadOnly = True
        Me.tx_tien.ReadOnly = True
        Me.TextBox6.ReadOnly = True
        Me.bt_in_don.Visible = False
        Me.bt_save_close.Visible = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Show_thuchi"
        Me.Text = "Thu chi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
