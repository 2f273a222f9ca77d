<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Set_alert_sl_hang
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Set_alert_sl_hang))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cb_alow = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tx_empty = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt_dong = New System.Windows.Forms.Button()
        Me.tx_full = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.bt_changeinfo = New System.Windows.Forms.Button()
        Me.pb_doiadao = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_doiadao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cb_alow)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.tx_empty)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.bt_dong)
        Me.GroupBox1.Controls.Add(Me.tx_full)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.bt_changeinfo)
        Me.GroupBox1.Controls.Add(Me.pb_doiadao)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, -6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(315, 257)
        Me.GroupBox1.TabIndex = 30
        Me.GroupBox1.TabStop = False
        '
        'cb_alow
        '
        Me.cb_alow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_alow.FormattingEnabled = True
        Me.cb_alow.Items.AddRange(New Object() {"Kh" & Global.Microsoft.VisualBasic.ChrW(244) & "ng b" & Global.Microsoft.VisualBasic.ChrW(225) & "o", "C" & Global.Microsoft.VisualBasic.ChrW(243) & " b" & Global.Microsoft.VisualBasic.ChrW(225) & "o"})
        Me.cb_alow.Location = New System.Drawing.Point(76, 75)
        Me.cb_alow.Name = "cb_alow"
        Me.cb_alow.Size = New System.Drawing.Size(122, 25)
        Me.cb_alow.TabIndex = 38
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.empty
        Me.PictureBox1.Location = New System.Drawing.Point(218, 153)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.TabIndex = 37
        Me.PictureBox1.TabStop = False
        '
        'tx_empty
        '
        Me.tx_empty.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_empty.Location = New System.Drawing.Point(76, 191)
        Me.tx_empty.Name = "tx_empty"
        Me.tx_empty.Size = New System.Drawing.Size(122, 26)
        Me.tx_empty.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 195)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 17)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "C" & Global.Microsoft.VisualBasic.ChrW(7841) & "n ki" & Global.Microsoft.VisualBasic.ChrW(7879) & "t:"
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(204, 223)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(91, 27)
        Me.bt_dong.TabIndex = 4
        Me.bt_dong.Text = "" & Global.Microsoft.VisualBasic.ChrW(272) & "" & Global.Microsoft.VisualBasic.ChrW(243) & "ng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'tx_full
        '
        Me.tx_full.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_full.Location = New System.Drawing.Point(76, 114)
        Me.tx_full.Name = "tx_full"
        Me.tx_full.Size = New System.Drawing.Size(122, 26)
        Me.tx_full.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 17)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "D" & Global.Microsoft.VisualBasic.ChrW(7891) & "i d" & Global.Microsoft.VisualBasic.ChrW(224) & "o:"
        '
        'bt_changeinfo
        '
        Me.bt_changeinfo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_changeinfo.Location = New System.Drawing.Point(76, 223)
        Me.bt_changeinfo.Name = "bt_changeinfo"
        Me.bt_changeinfo.Size = New System.Drawing.Size(122, 27)
        Me.bt_changeinfo.TabIndex = 3
        Me.bt_changeinfo.Text = "C" & Global.Microsoft.VisualBasic.ChrW(7853) & "p nh" & Global.Microsoft.VisualBasic.ChrW(7853) & "t"
        Me.bt_changeinfo.UseVisualStyleBackColor = True
        '
        'pb_doiadao
        '
        Me.pb_doiadao.Image = My.Resources.Resources.full
        Me.pb_doiadao.Location = New System.Drawing.Point(218, 75)
        Me.pb_doiadao.Name = "pb_doiadao"
        Me.pb_doiadao.Size = New System.Drawing.Size(64, 64)
        Me.pb_doiadao.TabIndex = 28
        Me.pb_doiadao.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(7, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(193, 17)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "" & Global.Microsoft.VisualBasic.ChrW(193) & "p d" & Global.Microsoft.VisualBasic.ChrW(7909) & "ng cho nh" & Global.Microsoft.VisualBasic.ChrW(225) & "nh c" & Global.Microsoft.VisualBasic.ChrW(7911) & "a b" & Global.Microsoft.VisualBasic.ChrW(7841) & "n."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(6, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(301, 17)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "C" & Global.Microsoft.VisualBasic.ChrW(225) & "c nh" & Global.Microsoft.VisualBasic.ChrW(225) & "nh " & Global.Microsoft.VisualBasic.ChrW(273) & "" & Global.Microsoft.VisualBasic.ChrW(7883) & "a " & Global.Microsoft.VisualBasic.ChrW(273) & "i" & Global.Microsoft.VisualBasic.ChrW(7875) & "m kh" & Global.Microsoft.VisualBasic.ChrW(225) & "c kh" & Global.Microsoft.VisualBasic.ChrW(244) & "ng " & Global.Microsoft.VisualBasic.ChrW(7843) & "nh h" & Global.Microsoft.VisualBasic.ChrW(432) & "" & Global.Microsoft.VisualBasic.ChrW(7903) & "ng !"
        '
        'Set_alert_sl_hang
        '
        Me.AcceptButton = Me.bt_changeinfo
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(321, 254)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Set_alert_sl_hang"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "M" & Global.Microsoft.VisualBasic.ChrW(7913) & "c th" & Global.Microsoft.VisualBasic.ChrW(244) & "ng b" & Global.Microsoft.VisualBasic.ChrW(225) & "o l" & Global.Microsoft.VisualBasic.ChrW(432) & "" & Global.Microsoft.VisualBasic.ChrW(7907) & "ng h" & Global.Microsoft.VisualBasic.ChrW(224) & "ng"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_doiadao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents tx_full As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents bt_changeinfo As System.Windows.Forms.Button
    Friend WithEvents pb_doiadao As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tx_empty As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb_alow As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
