<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pr_hoa_don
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pr_hoa_don))
        Me.tx_dt = New System.Windows.Forms.TextBox()
        Me.tx_diachi = New System.Windows.Forms.TextBox()
        Me.bt_in_don = New System.Windows.Forms.Button()
        Me.tx_name = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.bt_dong = New System.Windows.Forms.Button()
        Me.lbl_title = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_nam = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_giora = New System.Windows.Forms.Label()
        Me.lbl_giovao = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lbl_ban = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lbl_thang = New System.Windows.Forms.Label()
        Me.lbl_ngay = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grv_bill = New System.Windows.Forms.DataGridView()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ti_print = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grv_bill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tx_dt
        '
        Me.tx_dt.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_dt.Location = New System.Drawing.Point(137, 253)
        Me.tx_dt.Name = "tx_dt"
        Me.tx_dt.Size = New System.Drawing.Size(317, 26)
        Me.tx_dt.TabIndex = 13
        '
        'tx_diachi
        '
        Me.tx_diachi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_diachi.Location = New System.Drawing.Point(137, 221)
        Me.tx_diachi.Name = "tx_diachi"
        Me.tx_diachi.Size = New System.Drawing.Size(317, 26)
        Me.tx_diachi.TabIndex = 12
        '
        'bt_in_don
        '
        Me.bt_in_don.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.bt_in_don.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_in_don.Location = New System.Drawing.Point(663, 2)
        Me.bt_in_don.Name = "bt_in_don"
        Me.bt_in_don.Size = New System.Drawing.Size(92, 62)
        Me.bt_in_don.TabIndex = 2
        Me.bt_in_don.Text = "In đơn hàng"
        Me.bt_in_don.UseVisualStyleBackColor = False
        '
        'tx_name
        '
        Me.tx_name.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_name.Location = New System.Drawing.Point(137, 189)
        Me.tx_name.Name = "tx_name"
        Me.tx_name.Size = New System.Drawing.Size(398, 26)
        Me.tx_name.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 256)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 18)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Điện thoại:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 224)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 18)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Địa chỉ:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 192)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(121, 18)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Tên khách hàng:"
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_dong.Location = New System.Drawing.Point(663, 85)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(92, 62)
        Me.bt_dong.TabIndex = 3
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'lbl_title
        '
        Me.lbl_title.AutoSize = True
        Me.lbl_title.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_title.Location = New System.Drawing.Point(129, 117)
        Me.lbl_title.Name = "lbl_title"
        Me.lbl_title.Size = New System.Drawing.Size(290, 32)
        Me.lbl_title.TabIndex = 7
        Me.lbl_title.Text = "PHIẾU THANH TOÁN"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(134, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(353, 17)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Hotline: 0000.000000 - 0000 000 000 - 0000 000 000"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(134, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(310, 17)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Địa chỉ: 123 - Đường Mẫu - Quận Mẫu - Thành phố Mẫu"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(134, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(221, 17)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "tại NH Vietcombank CN Đà Nẵng"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(134, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(271, 17)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "MST: 0000000000 * STK: 000000000000"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(133, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(216, 19)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ĐẦU TƯ PHÁT TRIỂN VALTEFEN"
        '
        'lbl_nam
        '
        Me.lbl_nam.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_nam.AutoSize = True
        Me.lbl_nam.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_nam.Location = New System.Drawing.Point(494, 620)
        Me.lbl_nam.Name = "lbl_nam"
        Me.lbl_nam.Size = New System.Drawing.Size(44, 18)
        Me.lbl_nam.TabIndex = 22
        Me.lbl_nam.Text = "2016"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbl_giora)
        Me.Panel1.Controls.Add(Me.lbl_giovao)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.lbl_ban)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.lbl_nam)
        Me.Panel1.Controls.Add(Me.lbl_thang)
        Me.Panel1.Controls.Add(Me.lbl_ngay)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.tx_dt)
        Me.Panel1.Controls.Add(Me.tx_diachi)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.lbl_title)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.tx_name)
        Me.Panel1.Location = New System.Drawing.Point(102, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(555, 711)
        Me.Panel1.TabIndex = 4
        '
        'lbl_giora
        '
        Me.lbl_giora.AutoSize = True
        Me.lbl_giora.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_giora.Location = New System.Drawing.Point(385, 162)
        Me.lbl_giora.Name = "lbl_giora"
        Me.lbl_giora.Size = New System.Drawing.Size(145, 18)
        Me.lbl_giora.TabIndex = 42
        Me.lbl_giora.Text = "10:10:15 - 09/10/17"
        '
        'lbl_giovao
        '
        Me.lbl_giovao.AutoSize = True
        Me.lbl_giovao.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_giovao.Location = New System.Drawing.Point(176, 162)
        Me.lbl_giovao.Name = "lbl_giovao"
        Me.lbl_giovao.Size = New System.Drawing.Size(145, 18)
        Me.lbl_giovao.TabIndex = 41
        Me.lbl_giovao.Text = "09:10:15 - 09/10/17"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(348, 162)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(32, 18)
        Me.Label16.TabIndex = 40
        Me.Label16.Text = "Ra:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(132, 162)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(41, 18)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "Vào:"
        '
        'lbl_ban
        '
        Me.lbl_ban.AutoSize = True
        Me.lbl_ban.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ban.Location = New System.Drawing.Point(13, 160)
        Me.lbl_ban.Name = "lbl_ban"
        Me.lbl_ban.Size = New System.Drawing.Size(74, 22)
        Me.lbl_ban.TabIndex = 32
        Me.lbl_ban.Text = "Bàn 01"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.teldeza
        Me.PictureBox1.Location = New System.Drawing.Point(18, 15)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 103)
        Me.PictureBox1.TabIndex = 27
        Me.PictureBox1.TabStop = False
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(354, 677)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(128, 18)
        Me.Label22.TabIndex = 26
        Me.Label22.Text = ".............................."
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(80, 677)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(128, 18)
        Me.Label21.TabIndex = 25
        Me.Label21.Text = ".............................."
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(80, 644)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(126, 18)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "Người mua hàng"
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(354, 644)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(144, 18)
        Me.Label19.TabIndex = 23
        Me.Label19.Text = "Người viết hóa đơn"
        '
        'lbl_thang
        '
        Me.lbl_thang.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_thang.AutoSize = True
        Me.lbl_thang.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_thang.Location = New System.Drawing.Point(431, 620)
        Me.lbl_thang.Name = "lbl_thang"
        Me.lbl_thang.Size = New System.Drawing.Size(26, 18)
        Me.lbl_thang.TabIndex = 21
        Me.lbl_thang.Text = "09"
        '
        'lbl_ngay
        '
        Me.lbl_ngay.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_ngay.AutoSize = True
        Me.lbl_ngay.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ngay.Location = New System.Drawing.Point(362, 620)
        Me.lbl_ngay.Name = "lbl_ngay"
        Me.lbl_ngay.Size = New System.Drawing.Size(26, 18)
        Me.lbl_ngay.TabIndex = 20
        Me.lbl_ngay.Text = "09"
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(453, 619)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 19)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "năm"
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(384, 619)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 19)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "tháng"
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(316, 619)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 19)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "Ngày"
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 596)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(529, 19)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = ".................................................................................................................................."
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(13, 570)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(532, 19)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Cộng thành tiền (viết bằng chữ ):........................................................................."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.grv_bill)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(13, 281)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(530, 286)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        '
        'grv_bill
        '
        Me.grv_bill.BackgroundColor = System.Drawing.Color.White
        Me.grv_bill.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grv_bill.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.Column2, Me.Column1, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12})
        Me.grv_bill.Location = New System.Drawing.Point(3, 13)
        Me.grv_bill.Name = "grv_bill"
        Me.grv_bill.ReadOnly = True
        Me.grv_bill.RowHeadersVisible = False
        Me.grv_bill.Size = New System.Drawing.Size(524, 267)
        Me.grv_bill.TabIndex = 5
        '
        'Column7
        '
        Me.Column7.HeaderText = "STT"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 40
        '
        'Column2
        '
        Me.Column2.HeaderText = "Ms"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Ms bàn"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'Column8
        '
        Me.Column8.HeaderText = "Tên hàng hóa"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 160
        '
        'Column9
        '
        Me.Column9.HeaderText = "ĐVT"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 50
        '
        'Column10
        '
        Me.Column10.HeaderText = "Giá"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 80
        '
        'Column11
        '
        Me.Column11.HeaderText = "SL"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Width = 50
        '
        'Column12
        '
        Me.Column12.HeaderText = "Thành tiền"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Width = 120
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(133, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(349, 19)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "CÔNG TY TNHH MTV THƯƠNG MẠI DỊCH VỤ"
        '
        'ti_print
        '
        Me.ti_print.Interval = 500
        '
        'pr_hoa_don
        '
        Me.AcceptButton = Me.bt_in_don
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(760, 718)
        Me.Controls.Add(Me.bt_in_don)
        Me.Controls.Add(Me.bt_dong)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "pr_hoa_don"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hóa đơn bán hàng"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grv_bill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tx_dt As System.Windows.Forms.TextBox
    Friend WithEvents tx_diachi As System.Windows.Forms.TextBox
    Friend WithEvents bt_in_don As System.Windows.Forms.Button
    Friend WithEvents tx_name As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents lbl_title As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_nam As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl_thang As System.Windows.Forms.Label
    Friend WithEvents lbl_ngay As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grv_bill As System.Windows.Forms.DataGridView
    Friend WithEvents ti_print As System.Windows.Forms.Timer
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lbl_giora As System.Windows.Forms.Label
    Friend WithEvents lbl_giovao As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbl_ban As System.Windows.Forms.Label
End Class
