<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pr_xuat_kho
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pr_xuat_kho))
        Me.lbl_company = New System.Windows.Forms.Label()
        Me.lbl_diachi = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbl_ngay = New System.Windows.Forms.Label()
        Me.tx_name = New System.Windows.Forms.TextBox()
        Me.tx_diachi = New System.Windows.Forms.TextBox()
        Me.tx_dt = New System.Windows.Forms.TextBox()
        Me.grv_bill = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bt_dong = New System.Windows.Forms.Button()
        Me.ti_print = New System.Windows.Forms.Timer(Me.components)
        CType(Me.grv_bill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_company
        '
        Me.lbl_company.Location = New System.Drawing.Point(15, 10)
        Me.lbl_company.Name = "lbl_company"
        Me.lbl_company.Size = New System.Drawing.Size(600, 22)
        Me.lbl_company.Text = ""
        '
        'lbl_diachi
        '
        Me.lbl_diachi.Location = New System.Drawing.Point(15, 35)
        Me.lbl_diachi.Name = "lbl_diachi"
        Me.lbl_diachi.Size = New System.Drawing.Size(600, 22)
        Me.lbl_diachi.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(200, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(300, 22)
        Me.Label7.Text = "PHIẾU XUẤT KHO"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(15, 110)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 22)
        Me.Label8.Text = "Người mua:"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(15, 140)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 22)
        Me.Label9.Text = "Địa chỉ:"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(15, 170)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 22)
        Me.Label10.Text = "Điện thoại:"
        '
        'lbl_ngay
        '
        Me.lbl_ngay.Location = New System.Drawing.Point(380, 460)
        Me.lbl_ngay.Name = "lbl_ngay"
        Me.lbl_ngay.Size = New System.Drawing.Size(250, 22)
        Me.lbl_ngay.Text = ""
        '
        'tx_name
        '
        Me.tx_name.Location = New System.Drawing.Point(120, 107)
        Me.tx_name.Name = "tx_name"
        Me.tx_name.Size = New System.Drawing.Size(480, 25)
        '
        'tx_diachi
        '
        Me.tx_diachi.Location = New System.Drawing.Point(120, 137)
        Me.tx_diachi.Name = "tx_diachi"
        Me.tx_diachi.Size = New System.Drawing.Size(480, 25)
        '
        'tx_dt
        '
        Me.tx_dt.Location = New System.Drawing.Point(120, 167)
        Me.tx_dt.Name = "tx_dt"
        Me.tx_dt.Size = New System.Drawing.Size(480, 25)
        '
        'grv_bill
        '
        Me.grv_bill.BackgroundColor = System.Drawing.Color.White
        Me.grv_bill.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7})
        Me.grv_bill.Location = New System.Drawing.Point(15, 205)
        Me.grv_bill.Name = "grv_bill"
        Me.grv_bill.ReadOnly = True
        Me.grv_bill.RowHeadersVisible = False
        Me.grv_bill.Size = New System.Drawing.Size(585, 245)
        '
        'Column1
        '
        Me.Column1.HeaderText = "ST"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 40
        '
        'Column2
        '
        Me.Column2.HeaderText = "Ms_hang"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 60
        Me.Column2.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "Tên hàng hóa"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 200
        '
        'Column4
        '
        Me.Column4.HeaderText = "ĐVT"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 60
        '
        'Column5
        '
        Me.Column5.HeaderText = "Giá"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 90
        '
        'Column6
        '
        Me.Column6.HeaderText = "SL"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 60
        '
        'Column7
        '
        Me.Column7.HeaderText = "T.Tiền"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 100
        '
        'bt_dong
        '
        Me.bt_dong.Location = New System.Drawing.Point(510, 495)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(90, 28)
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'ti_print
        '
        Me.ti_print.Interval = 1
        '
        'pr_xuat_kho
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(615, 535)
        Me.Controls.Add(Me.lbl_company)
        Me.Controls.Add(Me.lbl_diachi)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lbl_ngay)
        Me.Controls.Add(Me.tx_name)
        Me.Controls.Add(Me.tx_diachi)
        Me.Controls.Add(Me.tx_dt)
        Me.Controls.Add(Me.grv_bill)
        Me.Controls.Add(Me.bt_dong)
        Me.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "pr_xuat_kho"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Phiếu xuất kho"
        CType(Me.grv_bill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_company As System.Windows.Forms.Label
    Friend WithEvents lbl_diachi As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbl_ngay As System.Windows.Forms.Label
    Friend WithEvents tx_name As System.Windows.Forms.TextBox
    Friend WithEvents tx_diachi As System.Windows.Forms.TextBox
    Friend WithEvents tx_dt As System.Windows.Forms.TextBox
    Friend WithEvents grv_bill As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents ti_print As System.Windows.Forms.Timer
End Class
