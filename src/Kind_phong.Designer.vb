<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kind_phong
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Kind_phong))
        Me.grb = New System.Windows.Forms.GroupBox()
        Me.bt_recreat = New System.Windows.Forms.Button()
        Me.gr_kindphong = New System.Windows.Forms.DataGridView()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tx_namelp = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tx_gia3 = New System.Windows.Forms.TextBox()
        Me.tx_gia2 = New System.Windows.Forms.TextBox()
        Me.tx_gia1 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.tx_gio3 = New System.Windows.Forms.TextBox()
        Me.tx_gio2 = New System.Windows.Forms.TextBox()
        Me.tx_gio1 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.tx_tre3_phi = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.tx_som3_phi = New System.Windows.Forms.TextBox()
        Me.tx_tre3 = New System.Windows.Forms.TextBox()
        Me.tx_som3 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cb_gio_in_out = New System.Windows.Forms.ComboBox()
        Me.cb_check_in_out = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.tx_tre2_phi = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.tx_tre1_phi = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.tx_som2_phi = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.tx_som1_phi = New System.Windows.Forms.TextBox()
        Me.tx_tre2 = New System.Windows.Forms.TextBox()
        Me.tx_tre1 = New System.Windows.Forms.TextBox()
        Me.tx_som1 = New System.Windows.Forms.TextBox()
        Me.tx_som2 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tx_giangay3 = New System.Windows.Forms.TextBox()
        Me.tx_giangay2 = New System.Windows.Forms.TextBox()
        Me.tx_giangay1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tx_ngay3 = New System.Windows.Forms.TextBox()
        Me.tx_ngay2 = New System.Windows.Forms.TextBox()
        Me.tx_ngay1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb_chuoi = New System.Windows.Forms.ComboBox()
        Me.bt_change = New System.Windows.Forms.Button()
        Me.bt_dong = New System.Windows.Forms.Button()
        Me.lbl_ms_lp = New System.Windows.Forms.Label()
        Me.bt_create = New System.Windows.Forms.Button()
        Me.bt_remove = New System.Windows.Forms.Button()
        Me.grb.SuspendLayout()
        CType(Me.gr_kindphong, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grb
        '
        Me.grb.Controls.Add(Me.bt_recreat)
        Me.grb.Controls.Add(Me.gr_kindphong)
        Me.grb.Controls.Add(Me.tx_namelp)
        Me.grb.Controls.Add(Me.Label5)
        Me.grb.Controls.Add(Me.GroupBox2)
        Me.grb.Controls.Add(Me.GroupBox1)
        Me.grb.Controls.Add(Me.cb_chuoi)
        Me.grb.Controls.Add(Me.bt_change)
        Me.grb.Controls.Add(Me.bt_dong)
        Me.grb.Controls.Add(Me.lbl_ms_lp)
        Me.grb.Controls.Add(Me.bt_create)
        Me.grb.Controls.Add(Me.bt_remove)
        Me.grb.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb.Location = New System.Drawing.Point(9, -2)
        Me.grb.Name = "grb"
        Me.grb.Size = New System.Drawing.Size(788, 575)
        Me.grb.TabIndex = 8
        Me.grb.TabStop = False
        '
        'bt_recreat
        '
        Me.bt_recreat.Enabled = False
        Me.bt_recreat.Location = New System.Drawing.Point(239, 538)
        Me.bt_recreat.Name = "bt_recreat"
        Me.bt_recreat.Size = New System.Drawing.Size(92, 28)
        Me.bt_recreat.TabIndex = 61
        Me.bt_recreat.Text = "Nhập mới"
        Me.bt_recreat.UseVisualStyleBackColor = True
        '
        'gr_kindphong
        '
        Me.gr_kindphong.BackgroundColor = System.Drawing.Color.White
        Me.gr_kindphong.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gr_kindphong.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column13, Me.Column1, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column15, Me.Column2, Me.Column23, Me.Column24, Me.Column17, Me.Column18, Me.Column19, Me.Column20, Me.Column21, Me.Column22, Me.Column25, Me.Column26, Me.Column27, Me.Column28, Me.Column29, Me.Column30, Me.Column3, Me.Column16})
        Me.gr_kindphong.Location = New System.Drawing.Point(7, 14)
        Me.gr_kindphong.Name = "gr_kindphong"
        Me.gr_kindphong.ReadOnly = True
        Me.gr_kindphong.RowHeadersVisible = False
        Me.gr_kindphong.Size = New System.Drawing.Size(216, 552)
        Me.gr_kindphong.TabIndex = 37
        '
        'Column14
        '
        Me.Column14.HeaderText = "Ms"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Visible = False
        '
        'Column13
        '
        Me.Column13.HeaderText = "Loại phòng"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Width = 200
        '
        'Column1
        '
        Me.Column1.HeaderText = "Giờ 1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        Me.Column1.Width = 90
        '
        'Column4
        '
        Me.Column4.HeaderText = "Giá 1"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "Giờ 2"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Visible = False
        '
        'Column6
        '
        Me.Column6.HeaderText = "Giá 2"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Visible = False
        '
        'Column7
        '
        Me.Column7.HeaderText = "Giờ 3"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Visible = False
        '
        'Column8
        '
        Me.Column8.HeaderText = "Giá 3"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Visible = False
        '
        'Column9
        '
        Me.Column9.HeaderText = "Ngày 1"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Visible = False
        '
        'Column10
        '
        Me.Column10.HeaderText = "Giá_N 1"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Visible = False
        '
        'Column11
        '
        Me.Column11.HeaderText = "Ngày 2"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Visible = False
        '
        'Column12
        '
        Me.Column12.HeaderText = "Giá_N 2"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Visible = False
        '
        'Column15
        '
        Me.Column15.HeaderText = "Ngày 3"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "Giá_N 3"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column23
        '
        Me.Column23.HeaderText = "alowcheck"
        Me.Column23.Name = "Column23"
        Me.Column23.ReadOnly = True
        Me.Column23.Visible = False
        '
        'Column24
        '
        Me.Column24.HeaderText = "giocheck"
        Me.Column24.Name = "Column24"
        Me.Column24.ReadOnly = True
        Me.Column24.Visible = False
        '
        'Column17
        '
        Me.Column17.HeaderText = "som1"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        Me.Column17.Visible = False
        '
        'Column18
        '
        Me.Column18.HeaderText = "som1phi"
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        Me.Column18.Visible = False
        '
        'Column19
        '
        Me.Column19.HeaderText = "som2"
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        Me.Column19.Visible = False
        '
        'Column20
        '
        Me.Column20.HeaderText = "som2phi"
        Me.Column20.Name = "Column20"
        Me.Column20.ReadOnly = True
        Me.Column20.Visible = False
        '
        'Column21
        '
        Me.Column21.HeaderText = "som3"
        Me.Column21.Name = "Column21"
        Me.Column21.ReadOnly = True
        Me.Column21.Visible = False
        '
        'Column22
        '
        Me.Column22.HeaderText = "som3phi"
        Me.Column22.Name = "Column22"
        Me.Column22.ReadOnly = True
        Me.Column22.Visible = False
        '
        'Column25
        '
        Me.Column25.HeaderText = "tre1"
        Me.Column25.Name = "Column25"
        Me.Column25.ReadOnly = True
        Me.Column25.Visible = False
        '
        'Column26
        '
        Me.Column26.HeaderText = "tre1phi"
        Me.Column26.Name = "Column26"
        Me.Column26.ReadOnly = True
        Me.Column26.Visible = False
        '
        'Column27
        '
        Me.Column27.HeaderText = "tre2"
        Me.Column27.Name = "Column27"
        Me.Column27.ReadOnly = True
        Me.Column27.Visible = False
        '
        'Column28
        '
        Me.Column28.HeaderText = "tre2phi"
        Me.Column28.Name = "Column28"
        Me.Column28.ReadOnly = True
        Me.Column28.Visible = False
        '
        'Column29
        '
        Me.Column29.HeaderText = "tre3"
        Me.Column29.Name = "Column29"
        Me.Column29.ReadOnly = True
        Me.Column29.Visible = False
        '
        'Column30
        '
        Me.Column30.HeaderText = "tre3phi"
        Me.Column30.Name = "Column30"
        Me.Column30.ReadOnly = True
        Me.Column30.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "Ms company"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'Column16
        '
        Me.Column16.HeaderText = "Ms chuỗi"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.Visible = False
        '
        'tx_namelp
        '
        Me.tx_namelp.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_namelp.Location = New System.Drawing.Point(349, 50)
        Me.tx_namelp.Name = "tx_namelp"
        Me.tx_namelp.Size = New System.Drawing.Size(169, 26)
        Me.tx_namelp.TabIndex = 60
        Me.tx_namelp.Text = "Phòng thường"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(236, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 17)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Tên loại phòng:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.tx_gia3)
        Me.GroupBox2.Controls.Add(Me.tx_gia2)
        Me.GroupBox2.Controls.Add(Me.tx_gia1)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.tx_gio3)
        Me.GroupBox2.Controls.Add(Me.tx_gio2)
        Me.GroupBox2.Controls.Add(Me.tx_gio1)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Location = New System.Drawing.Point(239, 93)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(542, 156)
        Me.GroupBox2.TabIndex = 58
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "I. Tính theo giờ:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(6, 64)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(123, 17)
        Me.Label39.TabIndex = 35
        Me.Label39.Text = "Các giờ tiếp theo:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(448, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 17)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "vnđ/giờ"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(448, 92)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(56, 17)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "vnđ/giờ"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(448, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 17)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "vnđ/giờ"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(187, 124)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 17)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = "giờ"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(187, 92)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 17)
        Me.Label18.TabIndex = 30
        Me.Label18.Text = "giờ"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(187, 32)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(29, 17)
        Me.Label19.TabIndex = 29
        Me.Label19.Text = "giờ"
        '
        'tx_gia3
        '
        Me.tx_gia3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_gia3.Location = New System.Drawing.Point(303, 120)
        Me.tx_gia3.Name = "tx_gia3"
        Me.tx_gia3.Size = New System.Drawing.Size(139, 26)
        Me.tx_gia3.TabIndex = 28
        Me.tx_gia3.Text = "80000"
        '
        'tx_gia2
        '
        Me.tx_gia2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_gia2.Location = New System.Drawing.Point(303, 88)
        Me.tx_gia2.Name = "tx_gia2"
        Me.tx_gia2.Size = New System.Drawing.Size(139, 26)
        Me.tx_gia2.TabIndex = 27
        Me.tx_gia2.Text = "90000"
        '
        'tx_gia1
        '
        Me.tx_gia1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_gia1.Location = New System.Drawing.Point(303, 28)
        Me.tx_gia1.Name = "tx_gia1"
        Me.tx_gia1.Size = New System.Drawing.Size(139, 26)
        Me.tx_gia1.TabIndex = 26
        Me.tx_gia1.Text = "100000"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(251, 124)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(46, 17)
        Me.Label20.TabIndex = 25
        Me.Label20.Text = "Giá 2:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(251, 92)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(46, 17)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "Giá 1:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(251, 32)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(34, 17)
        Me.Label22.TabIndex = 23
        Me.Label22.Text = "Giá:"
        '
        'tx_gio3
        '
        Me.tx_gio3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_gio3.Location = New System.Drawing.Point(102, 120)
        Me.tx_gio3.Name = "tx_gio3"
        Me.tx_gio3.Size = New System.Drawing.Size(79, 26)
        Me.tx_gio3.TabIndex = 22
        Me.tx_gio3.Text = "3"
        '
        'tx_gio2
        '
        Me.tx_gio2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_gio2.Location = New System.Drawing.Point(102, 88)
        Me.tx_gio2.Name = "tx_gio2"
        Me.tx_gio2.Size = New System.Drawing.Size(79, 26)
        Me.tx_gio2.TabIndex = 21
        Me.tx_gio2.Text = "1"
        '
        'tx_gio1
        '
        Me.tx_gio1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_gio1.Location = New System.Drawing.Point(102, 28)
        Me.tx_gio1.Name = "tx_gio1"
        Me.tx_gio1.ReadOnly = True
        Me.tx_gio1.Size = New System.Drawing.Size(79, 26)
        Me.tx_gio1.TabIndex = 20
        Me.tx_gio1.Text = "1"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 124)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(66, 17)
        Me.Label23.TabIndex = 19
        Me.Label23.Text = "Mức 2: >"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 92)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(66, 17)
        Me.Label24.TabIndex = 18
        Me.Label24.Text = "Mức 1: >"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 32)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(91, 17)
        Me.Label25.TabIndex = 17
        Me.Label25.Text = "Giờ đầu tiên:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.tx_tre3_phi)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.tx_som3_phi)
        Me.GroupBox1.Controls.Add(Me.tx_tre3)
        Me.GroupBox1.Controls.Add(Me.tx_som3)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.cb_gio_in_out)
        Me.GroupBox1.Controls.Add(Me.cb_check_in_out)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.tx_tre2_phi)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.tx_tre1_phi)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.tx_som2_phi)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.tx_som1_phi)
        Me.GroupBox1.Controls.Add(Me.tx_tre2)
        Me.GroupBox1.Controls.Add(Me.tx_tre1)
        Me.GroupBox1.Controls.Add(Me.tx_som1)
        Me.GroupBox1.Controls.Add(Me.tx_som2)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.tx_giangay3)
        Me.GroupBox1.Controls.Add(Me.tx_giangay2)
        Me.GroupBox1.Controls.Add(Me.tx_giangay1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.tx_ngay3)
        Me.GroupBox1.Controls.Add(Me.tx_ngay2)
        Me.GroupBox1.Controls.Add(Me.tx_ngay1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(239, 259)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(542, 273)
        Me.GroupBox1.TabIndex = 57
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "II. Tính theo ngày:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(407, 243)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(21, 17)
        Me.Label35.TabIndex = 71
        Me.Label35.Text = "%"
        '
        'tx_tre3_phi
        '
        Me.tx_tre3_phi.Enabled = False
        Me.tx_tre3_phi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_tre3_phi.Location = New System.Drawing.Point(352, 239)
        Me.tx_tre3_phi.Name = "tx_tre3_phi"
        Me.tx_tre3_phi.Size = New System.Drawing.Size(49, 26)
        Me.tx_tre3_phi.TabIndex = 70
        Me.tx_tre3_phi.Text = "50"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(174, 243)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(21, 17)
        Me.Label36.TabIndex = 69
        Me.Label36.Text = "%"
        '
        'tx_som3_phi
        '
        Me.tx_som3_phi.Enabled = False
        Me.tx_som3_phi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_som3_phi.Location = New System.Drawing.Point(119, 239)
        Me.tx_som3_phi.Name = "tx_som3_phi"
        Me.tx_som3_phi.Size = New System.Drawing.Size(49, 26)
        Me.tx_som3_phi.TabIndex = 68
        Me.tx_som3_phi.Text = "50"
        '
        'tx_tre3
        '
        Me.tx_tre3.Enabled = False
        Me.tx_tre3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_tre3.Location = New System.Drawing.Point(303, 239)
        Me.tx_tre3.Name = "tx_tre3"
        Me.tx_tre3.Size = New System.Drawing.Size(43, 26)
        Me.tx_tre3.TabIndex = 67
        Me.tx_tre3.Text = "5"
        '
        'tx_som3
        '
        Me.tx_som3.Enabled = False
        Me.tx_som3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_som3.Location = New System.Drawing.Point(65, 239)
        Me.tx_som3.Name = "tx_som3"
        Me.tx_som3.Size = New System.Drawing.Size(49, 26)
        Me.tx_som3.TabIndex = 66
        Me.tx_som3.Text = "5"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(251, 243)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(46, 17)
        Me.Label37.TabIndex = 65
        Me.Label37.Text = "Trể 3:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(6, 243)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(57, 17)
        Me.Label38.TabIndex = 64
        Me.Label38.Text = "Sớm 3:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(251, 143)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(36, 17)
        Me.Label34.TabIndex = 63
        Me.Label34.Text = "Giờ:"
        '
        'cb_gio_in_out
        '
        Me.cb_gio_in_out.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_gio_in_out.Enabled = False
        Me.cb_gio_in_out.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_gio_in_out.FormattingEnabled = True
        Me.cb_gio_in_out.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cb_gio_in_out.Location = New System.Drawing.Point(303, 139)
        Me.cb_gio_in_out.Name = "cb_gio_in_out"
        Me.cb_gio_in_out.Size = New System.Drawing.Size(139, 27)
        Me.cb_gio_in_out.TabIndex = 62
        '
        'cb_check_in_out
        '
        Me.cb_check_in_out.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_check_in_out.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_check_in_out.FormattingEnabled = True
        Me.cb_check_in_out.Items.AddRange(New Object() {"Không Check IN OUT", "Check IN OUT"})
        Me.cb_check_in_out.Location = New System.Drawing.Point(0, 139)
        Me.cb_check_in_out.Name = "cb_check_in_out"
        Me.cb_check_in_out.Size = New System.Drawing.Size(195, 27)
        Me.cb_check_in_out.TabIndex = 61
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(407, 209)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(21, 17)
        Me.Label32.TabIndex = 50
        Me.Label32.Text = "%"
        '
        'tx_tre2_phi
        '
        Me.tx_tre2_phi.Enabled = False
        Me.tx_tre2_phi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_tre2_phi.Location = New System.Drawing.Point(352, 205)
        Me.tx_tre2_phi.Name = "tx_tre2_phi"
        Me.tx_tre2_phi.Size = New System.Drawing.Size(49, 26)
        Me.tx_tre2_phi.TabIndex = 49
        Me.tx_tre2_phi.Text = "30"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(407, 176)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(21, 17)
        Me.Label33.TabIndex = 48
        Me.Label33.Text = "%"
        '
        'tx_tre1_phi
        '
        Me.tx_tre1_phi.Enabled = False
        Me.tx_tre1_phi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_tre1_phi.Location = New System.Drawing.Point(352, 172)
        Me.tx_tre1_phi.Name = "tx_tre1_phi"
        Me.tx_tre1_phi.Size = New System.Drawing.Size(49, 26)
        Me.tx_tre1_phi.TabIndex = 47
        Me.tx_tre1_phi.Text = "10"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(174, 209)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(21, 17)
        Me.Label31.TabIndex = 46
        Me.Label31.Text = "%"
        '
        'tx_som2_phi
        '
        Me.tx_som2_phi.Enabled = False
        Me.tx_som2_phi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_som2_phi.Location = New System.Drawing.Point(119, 205)
        Me.tx_som2_phi.Name = "tx_som2_phi"
        Me.tx_som2_phi.Size = New System.Drawing.Size(49, 26)
        Me.tx_som2_phi.TabIndex = 45
        Me.tx_som2_phi.Text = "30"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(174, 176)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(21, 17)
        Me.Label30.TabIndex = 44
        Me.Label30.Text = "%"
        '
        'tx_som1_phi
        '
        Me.tx_som1_phi.Enabled = False
        Me.tx_som1_phi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_som1_phi.Location = New System.Drawing.Point(119, 172)
        Me.tx_som1_phi.Name = "tx_som1_phi"
        Me.tx_som1_phi.Size = New System.Drawing.Size(49, 26)
        Me.tx_som1_phi.TabIndex = 43
        Me.tx_som1_phi.Text = "10"
        '
        'tx_tre2
        '
        Me.tx_tre2.Enabled = False
        Me.tx_tre2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_tre2.Location = New System.Drawing.Point(303, 205)
        Me.tx_tre2.Name = "tx_tre2"
        Me.tx_tre2.Size = New System.Drawing.Size(43, 26)
        Me.tx_tre2.TabIndex = 42
        Me.tx_tre2.Text = "3"
        '
        'tx_tre1
        '
        Me.tx_tre1.Enabled = False
        Me.tx_tre1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_tre1.Location = New System.Drawing.Point(303, 172)
        Me.tx_tre1.Name = "tx_tre1"
        Me.tx_tre1.Size = New System.Drawing.Size(43, 26)
        Me.tx_tre1.TabIndex = 41
        Me.tx_tre1.Text = "1"
        '
        'tx_som1
        '
        Me.tx_som1.Enabled = False
        Me.tx_som1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_som1.Location = New System.Drawing.Point(65, 172)
        Me.tx_som1.Name = "tx_som1"
        Me.tx_som1.Size = New System.Drawing.Size(49, 26)
        Me.tx_som1.TabIndex = 40
        Me.tx_som1.Text = "1"
        '
        'tx_som2
        '
        Me.tx_som2.Enabled = False
        Me.tx_som2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_som2.Location = New System.Drawing.Point(65, 205)
        Me.tx_som2.Name = "tx_som2"
        Me.tx_som2.Size = New System.Drawing.Size(49, 26)
        Me.tx_som2.TabIndex = 39
        Me.tx_som2.Text = "3"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(251, 209)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(46, 17)
        Me.Label29.TabIndex = 38
        Me.Label29.Text = "Trể 2:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(251, 176)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(46, 17)
        Me.Label28.TabIndex = 37
        Me.Label28.Text = "Trể 1:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 176)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(57, 17)
        Me.Label27.TabIndex = 36
        Me.Label27.Text = "Sớm 1:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 209)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(57, 17)
        Me.Label26.TabIndex = 35
        Me.Label26.Text = "Sớm 2:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(448, 97)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 17)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "vnđ/ngày"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(448, 65)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 17)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "vnđ/ngày"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(448, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 17)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "vnđ/ngày"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(187, 97)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 17)
        Me.Label9.TabIndex = 31
        Me.Label9.Text = "ngày"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(187, 65)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 17)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "ngày"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(187, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 17)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "ngày"
        '
        'tx_giangay3
        '
        Me.tx_giangay3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_giangay3.Location = New System.Drawing.Point(303, 93)
        Me.tx_giangay3.Name = "tx_giangay3"
        Me.tx_giangay3.Size = New System.Drawing.Size(139, 26)
        Me.tx_giangay3.TabIndex = 28
        Me.tx_giangay3.Text = "300000"
        '
        'tx_giangay2
        '
        Me.tx_giangay2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_giangay2.Location = New System.Drawing.Point(303, 61)
        Me.tx_giangay2.Name = "tx_giangay2"
        Me.tx_giangay2.Size = New System.Drawing.Size(139, 26)
        Me.tx_giangay2.TabIndex = 27
        Me.tx_giangay2.Text = "400000"
        '
        'tx_giangay1
        '
        Me.tx_giangay1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_giangay1.Location = New System.Drawing.Point(303, 28)
        Me.tx_giangay1.Name = "tx_giangay1"
        Me.tx_giangay1.Size = New System.Drawing.Size(139, 26)
        Me.tx_giangay1.TabIndex = 26
        Me.tx_giangay1.Text = "500000"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(251, 97)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 17)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Giá 3:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(251, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 17)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Giá 2:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(251, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 17)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Giá 1:"
        '
        'tx_ngay3
        '
        Me.tx_ngay3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_ngay3.Location = New System.Drawing.Point(102, 93)
        Me.tx_ngay3.Name = "tx_ngay3"
        Me.tx_ngay3.Size = New System.Drawing.Size(79, 26)
        Me.tx_ngay3.TabIndex = 22
        Me.tx_ngay3.Text = "5"
        '
        'tx_ngay2
        '
        Me.tx_ngay2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_ngay2.Location = New System.Drawing.Point(102, 61)
        Me.tx_ngay2.Name = "tx_ngay2"
        Me.tx_ngay2.Size = New System.Drawing.Size(79, 26)
        Me.tx_ngay2.TabIndex = 21
        Me.tx_ngay2.Text = "3"
        '
        'tx_ngay1
        '
        Me.tx_ngay1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_ngay1.Location = New System.Drawing.Point(102, 28)
        Me.tx_ngay1.Name = "tx_ngay1"
        Me.tx_ngay1.Size = New System.Drawing.Size(79, 26)
        Me.tx_ngay1.TabIndex = 20
        Me.tx_ngay1.Text = "1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 17)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Mức 3: >"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 17)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Mức 2: >"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 17)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Mức 1: >"
        '
        'cb_chuoi
        '
        Me.cb_chuoi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_chuoi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_chuoi.FormattingEnabled = True
        Me.cb_chuoi.Location = New System.Drawing.Point(239, 14)
        Me.cb_chuoi.Name = "cb_chuoi"
        Me.cb_chuoi.Size = New System.Drawing.Size(279, 27)
        Me.cb_chuoi.TabIndex = 56
        '
        'bt_change
        '
        Me.bt_change.Enabled = False
        Me.bt_change.Location = New System.Drawing.Point(463, 538)
        Me.bt_change.Name = "bt_change"
        Me.bt_change.Size = New System.Drawing.Size(92, 28)
        Me.bt_change.TabIndex = 24
        Me.bt_change.Text = "Thay đổi"
        Me.bt_change.UseVisualStyleBackColor = True
        '
        'bt_dong
        '
        Me.bt_dong.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_dong.ForeColor = System.Drawing.Color.Red
        Me.bt_dong.Location = New System.Drawing.Point(689, 538)
        Me.bt_dong.Name = "bt_dong"
        Me.bt_dong.Size = New System.Drawing.Size(92, 28)
        Me.bt_dong.TabIndex = 11
        Me.bt_dong.Text = "Đóng"
        Me.bt_dong.UseVisualStyleBackColor = True
        '
        'lbl_ms_lp
        '
        Me.lbl_ms_lp.AutoSize = True
        Me.lbl_ms_lp.Location = New System.Drawing.Point(92, 42)
        Me.lbl_ms_lp.Name = "lbl_ms_lp"
        Me.lbl_ms_lp.Size = New System.Drawing.Size(29, 17)
        Me.lbl_ms_lp.TabIndex = 10
        Me.lbl_ms_lp.Text = "ms"
        Me.lbl_ms_lp.Visible = False
        '
        'bt_create
        '
        Me.bt_create.Location = New System.Drawing.Point(349, 538)
        Me.bt_create.Name = "bt_create"
        Me.bt_create.Size = New System.Drawing.Size(92, 28)
        Me.bt_create.TabIndex = 9
        Me.bt_create.Text = "Tạo mới"
        Me.bt_create.UseVisualStyleBackColor = True
        '
        'bt_remove
        '
        Me.bt_remove.Enabled = False
        Me.bt_remove.Location = New System.Drawing.Point(577, 538)
        Me.bt_remove.Name = "bt_remove"
        Me.bt_remove.Size = New System.Drawing.Size(92, 28)
        Me.bt_remove.TabIndex = 6
        Me.bt_remove.Text = "Gỡ bỏ"
        Me.bt_remove.UseVisualStyleBackColor = True
        '
        'Kind_phong
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(802, 576)
        Me.Controls.Add(Me.grb)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Kind_phong"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cài đặt loại phòng và đơn giá"
        Me.grb.ResumeLayout(False)
        Me.grb.PerformLayout()
        CType(Me.gr_kindphong, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grb As System.Windows.Forms.GroupBox
    Friend WithEvents cb_chuoi As System.Windows.Forms.ComboBox
    Friend WithEvents gr_kindphong As System.Windows.Forms.DataGridView
    Friend WithEvents bt_change As System.Windows.Forms.Button
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents lbl_ms_lp As System.Windows.Forms.Label
    Friend WithEvents bt_create As System.Windows.Forms.Button
    Friend WithEvents bt_remove As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tx_ngay3 As System.Windows.Forms.TextBox
    Friend WithEvents tx_ngay2 As System.Windows.Forms.TextBox
    Friend WithEvents tx_ngay1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tx_giangay3 As System.Windows.Forms.TextBox
    Friend WithEvents tx_giangay2 As System.Windows.Forms.TextBox
    Friend WithEvents tx_giangay1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents tx_gia3 As System.Windows.Forms.TextBox
    Friend WithEvents tx_gia2 As System.Windows.Forms.TextBox
    Friend WithEvents tx_gia1 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tx_gio3 As System.Windows.Forms.TextBox
    Friend WithEvents tx_gio2 As System.Windows.Forms.TextBox
    Friend WithEvents tx_gio1 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tx_namelp As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents tx_som1 As System.Windows.Forms.TextBox
    Friend WithEvents tx_som2 As System.Windows.Forms.TextBox
    Friend WithEvents tx_tre2 As System.Windows.Forms.TextBox
    Friend WithEvents tx_tre1 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents tx_som2_phi As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents tx_som1_phi As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents tx_tre2_phi As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents tx_tre1_phi As System.Windows.Forms.TextBox
    Friend WithEvents cb_gio_in_out As System.Windows.Forms.ComboBox
    Friend WithEvents cb_check_in_out As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents tx_tre3_phi As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents tx_som3_phi As System.Windows.Forms.TextBox
    Friend WithEvents tx_tre3 As System.Windows.Forms.TextBox
    Friend WithEvents tx_som3 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bt_recreat As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
End Class
