<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kindphong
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Kindphong))
        Me.grb = New System.Windows.Forms.GroupBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.tx_phut5 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.tx_gio5 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.tx_phut44 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.tx_gia4 = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.tx_gio44 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.tx_phut4 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.tx_gio4 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.tx_phut33 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.tx_gia3 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.tx_gio33 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.tx_phut3 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tx_gio3 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.tx_phut22 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.tx_gia2 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.tx_gio22 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tx_phut2 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tx_gio2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tx_phut1 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.tx_gia1 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.tx_gio1 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.bt_recreat = New System.Windows.Forms.Button
        Me.gr_kindphong = New System.Windows.Forms.DataGridView
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tx_namelp = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cb_chuoi = New System.Windows.Forms.ComboBox
        Me.bt_change = New System.Windows.Forms.Button
        Me.bt_dong = New System.Windows.Forms.Button
        Me.lbl_ms_lp = New System.Windows.Forms.Label
        Me.bt_create = New System.Windows.Forms.Button
        Me.bt_remove = New System.Windows.Forms.Button
        Me.grb.SuspendLayout()
        CType(Me.gr_kindphong, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grb
        '
        Me.grb.Controls.Add(Me.Label30)
        Me.grb.Controls.Add(Me.tx_phut5)
        Me.grb.Controls.Add(Me.Label31)
        Me.grb.Controls.Add(Me.tx_gio5)
        Me.grb.Controls.Add(Me.Label32)
        Me.grb.Controls.Add(Me.Label33)
        Me.grb.Controls.Add(Me.tx_phut44)
        Me.grb.Controls.Add(Me.Label34)
        Me.grb.Controls.Add(Me.Label35)
        Me.grb.Controls.Add(Me.tx_gia4)
        Me.grb.Controls.Add(Me.Label36)
        Me.grb.Controls.Add(Me.tx_gio44)
        Me.grb.Controls.Add(Me.Label37)
        Me.grb.Controls.Add(Me.Label16)
        Me.grb.Controls.Add(Me.tx_phut4)
        Me.grb.Controls.Add(Me.Label19)
        Me.grb.Controls.Add(Me.tx_gio4)
        Me.grb.Controls.Add(Me.Label22)
        Me.grb.Controls.Add(Me.Label25)
        Me.grb.Controls.Add(Me.tx_phut33)
        Me.grb.Controls.Add(Me.Label26)
        Me.grb.Controls.Add(Me.Label27)
        Me.grb.Controls.Add(Me.tx_gia3)
        Me.grb.Controls.Add(Me.Label28)
        Me.grb.Controls.Add(Me.tx_gio33)
        Me.grb.Controls.Add(Me.Label29)
        Me.grb.Controls.Add(Me.Label7)
        Me.grb.Controls.Add(Me.tx_phut3)
        Me.grb.Controls.Add(Me.Label8)
        Me.grb.Controls.Add(Me.tx_gio3)
        Me.grb.Controls.Add(Me.Label9)
        Me.grb.Controls.Add(Me.Label10)
        Me.grb.Controls.Add(Me.tx_phut22)
        Me.grb.Controls.Add(Me.Label11)
        Me.grb.Controls.Add(Me.Label12)
        Me.grb.Controls.Add(Me.tx_gia2)
        Me.grb.Controls.Add(Me.Label13)
        Me.grb.Controls.Add(Me.tx_gio22)
        Me.grb.Controls.Add(Me.Label14)
        Me.grb.Controls.Add(Me.Label4)
        Me.grb.Controls.Add(Me.tx_phut2)
        Me.grb.Controls.Add(Me.Label6)
        Me.grb.Controls.Add(Me.tx_gio2)
        Me.grb.Controls.Add(Me.Label2)
        Me.grb.Controls.Add(Me.Label1)
        Me.grb.Controls.Add(Me.tx_phut1)
        Me.grb.Controls.Add(Me.Label15)
        Me.grb.Controls.Add(Me.Label18)
        Me.grb.Controls.Add(Me.tx_gia1)
        Me.grb.Controls.Add(Me.Label21)
        Me.grb.Controls.Add(Me.tx_gio1)
        Me.grb.Controls.Add(Me.Label24)
        Me.grb.Controls.Add(Me.bt_recreat)
        Me.grb.Controls.Add(Me.gr_kindphong)
        Me.grb.Controls.Add(Me.tx_namelp)
        Me.grb.Controls.Add(Me.Label5)
        Me.grb.Controls.Add(Me.cb_chuoi)
        Me.grb.Controls.Add(Me.bt_change)
        Me.grb.Controls.Add(Me.bt_dong)
        Me.grb.Controls.Add(Me.lbl_ms_lp)
        Me.grb.Controls.Add(Me.bt_create)
        Me.grb.Controls.Add(Me.bt_remove)
        Me.grb.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grb.Location = New System.Drawing.Point(5, -2)
        Me.grb.Name = "grb"
        Me.grb.Size = New System.Drawing.Size(824, 324)
        Me.grb.TabIndex = 10
        Me.grb.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(568, 230)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(36, 17)
        Me.Label30.TabIndex = 125
        Me.Label30.Text = "phút"
        '
        'tx_phut5
        '
        Me.tx_phut5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_phut5.Location = New System.Drawing.Point(534, 226)
        Me.tx_phut5.Name = "tx_phut5"
        Me.tx_phut5.Size = New System.Drawing.Size(30, 26)
        Me.tx_phut5.TabIndex = 124
        Me.tx_phut5.Text = "0"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(502, 230)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 17)
        Me.Label31.TabIndex = 123
        Me.Label31.Text = "giờ"
        '
        'tx_gio5
        '
        Me.tx_gio5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_gio5.Location = New System.Drawing.Point(470, 226)
        Me.tx_gio5.Name = "tx_gio5"
        Me.tx_gio5.Size = New System.Drawing.Size(30, 26)
        Me.tx_gio5.TabIndex = 122
        Me.tx_gio5.Text = "6"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(411, 230)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(57, 17)
        Me.Label32.TabIndex = 121
        Me.Label32.Text = "Đến =>"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(370, 230)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(36, 17)
        Me.Label33.TabIndex = 120
        Me.Label33.Text = "phút"
        '
        'tx_phut44
        '
        Me.tx_phut44.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_phut44.Location = New System.Drawing.Point(336, 226)
        Me.tx_phut44.Name = "tx_phut44"
        Me.tx_phut44.ReadOnly = True
        Me.tx_phut44.Size = New System.Drawing.Size(30, 26)
        Me.tx_phut44.TabIndex = 119
        Me.tx_phut44.Text = "0"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(747, 230)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(56, 17)
        Me.Label34.TabIndex = 118
        Me.Label34.Text = "vnđ/giờ"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(305, 230)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(29, 17)
        Me.Label35.TabIndex = 117
        Me.Label35.Text = "giờ"
        '
        'tx_gia4
        '
        Me.tx_gia4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_gia4.Location = New System.Drawing.Point(656, 226)
        Me.tx_gia4.Name = "tx_gia4"
        Me.tx_gia4.Size = New System.Drawing.Size(88, 26)
        Me.tx_gia4.TabIndex = 116
        Me.tx_gia4.Text = "0"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(619, 230)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(34, 17)
        Me.Label36.TabIndex = 115
        Me.Label36.Text = "Giá:"
        '
        'tx_gio44
        '
        Me.tx_gio44.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_gio44.Location = New System.Drawing.Point(273, 226)
        Me.tx_gio44.Name = "tx_gio44"
        Me.tx_gio44.ReadOnly = True
        Me.tx_gio44.Size = New System.Drawing.Size(30, 26)
        Me.tx_gio44.TabIndex = 114
        Me.tx_gio44.Text = "0"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(236, 230)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(31, 17)
        Me.Label37.TabIndex = 113
        Me.Label37.Text = "Từ:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(568, 186)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 17)
        Me.Label16.TabIndex = 112
        Me.Label16.Text = "phút"
        '
        'tx_phut4
        '
        Me.tx_phut4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_phut4.Location = New System.Drawing.Point(534, 182)
        Me.tx_phut4.Name = "tx_phut4"
        Me.tx_phut4.Size = New System.Drawing.Size(30, 26)
        Me.tx_phut4.TabIndex = 111
        Me.tx_phut4.Text = "0"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(502, 186)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(29, 17)
        Me.Label19.TabIndex = 110
        Me.Label19.Text = "giờ"
        '
        'tx_gio4
        '
        Me.tx_gio4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_gio4.Location = New System.Drawing.Point(470, 182)
        Me.tx_gio4.Name = "tx_gio4"
        Me.tx_gio4.Size = New System.Drawing.Size(30, 26)
        Me.tx_gio4.TabIndex = 109
        Me.tx_gio4.Text = "6"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(411, 186)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(57, 17)
        Me.Label22.TabIndex = 108
        Me.Label22.Text = "Đến =>"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(370, 186)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(36, 17)
        Me.Label25.TabIndex = 107
        Me.Label25.Text = "phút"
        '
        'tx_phut33
        '
        Me.tx_phut33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_phut33.Location = New System.Drawing.Point(336, 182)
        Me.tx_phut33.Name = "tx_phut33"
        Me.tx_phut33.ReadOnly = True
        Me.tx_phut33.Size = New System.Drawing.Size(30, 26)
        Me.tx_phut33.TabIndex = 106
        Me.tx_phut33.Text = "0"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(747, 186)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(56, 17)
        Me.Label26.TabIndex = 105
        Me.Label26.Text = "vnđ/giờ"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(305, 186)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(29, 17)
        Me.Label27.TabIndex = 104
        Me.Label27.Text = "giờ"
        '
        'tx_gia3
        '
        Me.tx_gia3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_gia3.Location = New System.Drawing.Point(656, 182)
        Me.tx_gia3.Name = "tx_gia3"
        Me.tx_gia3.Size = New System.Drawing.Size(88, 26)
        Me.tx_gia3.TabIndex = 103
        Me.tx_gia3.Text = "0"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(619, 186)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(34, 17)
        Me.Label28.TabIndex = 102
        Me.Label28.Text = "Giá:"
        '
        'tx_gio33
        '
        Me.tx_gio33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_gio33.Location = New System.Drawing.Point(273, 182)
        Me.tx_gio33.Name = "tx_gio33"
        Me.tx_gio33.ReadOnly = True
        Me.tx_gio33.Size = New System.Drawing.Size(30, 26)
        Me.tx_gio33.TabIndex = 101
        Me.tx_gio33.Text = "0"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(236, 186)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(31, 17)
        Me.Label29.TabIndex = 100
        Me.Label29.Text = "Từ:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(568, 142)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 17)
        Me.Label7.TabIndex = 99
        Me.Label7.Text = "phút"
        '
        'tx_phut3
        '
        Me.tx_phut3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_phut3.Location = New System.Drawing.Point(534, 138)
        Me.tx_phut3.Name = "tx_phut3"
        Me.tx_phut3.Size = New System.Drawing.Size(30, 26)
        Me.tx_phut3.TabIndex = 98
        Me.tx_phut3.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(502, 142)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 17)
        Me.Label8.TabIndex = 97
        Me.Label8.Text = "giờ"
        '
        'tx_gio3
        '
        Me.tx_gio3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_gio3.Location = New System.Drawing.Point(470, 138)
        Me.tx_gio3.Name = "tx_gio3"
        Me.tx_gio3.Size = New System.Drawing.Size(30, 26)
        Me.tx_gio3.TabIndex = 96
        Me.tx_gio3.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(411, 142)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 17)
        Me.Label9.TabIndex = 95
        Me.Label9.Text = "Đến =>"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(370, 142)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(36, 17)
        Me.Label10.TabIndex = 94
        Me.Label10.Text = "phút"
        '
        'tx_phut22
        '
        Me.tx_phut22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_phut22.Location = New System.Drawing.Point(336, 138)
        Me.tx_phut22.Name = "tx_phut22"
        Me.tx_phut22.ReadOnly = True
        Me.tx_phut22.Size = New System.Drawing.Size(30, 26)
        Me.tx_phut22.TabIndex = 93
        Me.tx_phut22.Text = "0"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(747, 142)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 17)
        Me.Label11.TabIndex = 92
        Me.Label11.Text = "vnđ/giờ"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(305, 142)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 17)
        Me.Label12.TabIndex = 91
        Me.Label12.Text = "giờ"
        '
        'tx_gia2
        '
        Me.tx_gia2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_gia2.Location = New System.Drawing.Point(656, 138)
        Me.tx_gia2.Name = "tx_gia2"
        Me.tx_gia2.Size = New System.Drawing.Size(88, 26)
        Me.tx_gia2.TabIndex = 90
        Me.tx_gia2.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(619, 142)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 17)
        Me.Label13.TabIndex = 89
        Me.Label13.Text = "Giá:"
        '
        'tx_gio22
        '
        Me.tx_gio22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_gio22.Location = New System.Drawing.Point(273, 138)
        Me.tx_gio22.Name = "tx_gio22"
        Me.tx_gio22.ReadOnly = True
        Me.tx_gio22.Size = New System.Drawing.Size(30, 26)
        Me.tx_gio22.TabIndex = 88
        Me.tx_gio22.Text = "48"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(236, 142)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(31, 17)
        Me.Label14.TabIndex = 87
        Me.Label14.Text = "Từ:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(568, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 17)
        Me.Label4.TabIndex = 86
        Me.Label4.Text = "phút"
        '
        'tx_phut2
        '
        Me.tx_phut2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_phut2.Location = New System.Drawing.Point(534, 95)
        Me.tx_phut2.Name = "tx_phut2"
        Me.tx_phut2.Size = New System.Drawing.Size(30, 26)
        Me.tx_phut2.TabIndex = 85
        Me.tx_phut2.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(502, 99)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 17)
        Me.Label6.TabIndex = 84
        Me.Label6.Text = "giờ"
        '
        'tx_gio2
        '
        Me.tx_gio2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_gio2.Location = New System.Drawing.Point(470, 95)
        Me.tx_gio2.Name = "tx_gio2"
        Me.tx_gio2.Size = New System.Drawing.Size(30, 26)
        Me.tx_gio2.TabIndex = 83
        Me.tx_gio2.Text = "48"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(411, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 17)
        Me.Label2.TabIndex = 82
        Me.Label2.Text = "Đến =>"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(370, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 17)
        Me.Label1.TabIndex = 81
        Me.Label1.Text = "phút"
        '
        'tx_phut1
        '
        Me.tx_phut1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_phut1.Location = New System.Drawing.Point(336, 95)
        Me.tx_phut1.Name = "tx_phut1"
        Me.tx_phut1.Size = New System.Drawing.Size(30, 26)
        Me.tx_phut1.TabIndex = 80
        Me.tx_phut1.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(747, 99)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(56, 17)
        Me.Label15.TabIndex = 78
        Me.Label15.Text = "vnđ/giờ"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(305, 99)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 17)
        Me.Label18.TabIndex = 75
        Me.Label18.Text = "giờ"
        '
        'tx_gia1
        '
        Me.tx_gia1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_gia1.Location = New System.Drawing.Point(656, 95)
        Me.tx_gia1.Name = "tx_gia1"
        Me.tx_gia1.Size = New System.Drawing.Size(88, 26)
        Me.tx_gia1.TabIndex = 72
        Me.tx_gia1.Text = "200000"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(619, 99)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 17)
        Me.Label21.TabIndex = 69
        Me.Label21.Text = "Giá:"
        '
        'tx_gio1
        '
        Me.tx_gio1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_gio1.Location = New System.Drawing.Point(273, 95)
        Me.tx_gio1.Name = "tx_gio1"
        Me.tx_gio1.Size = New System.Drawing.Size(30, 26)
        Me.tx_gio1.TabIndex = 66
        Me.tx_gio1.Text = "0"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(236, 99)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(31, 17)
        Me.Label24.TabIndex = 63
        Me.Label24.Text = "Từ:"
        '
        'bt_recreat
        '
        Me.bt_recreat.Enabled = False
        Me.bt_recreat.Location = New System.Drawing.Point(261, 284)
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
        Me.gr_kindphong.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column13, Me.Column1, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column15, Me.Column2, Me.Column23, Me.Column24, Me.Column3, Me.Column16})
        Me.gr_kindphong.Location = New System.Drawing.Point(7, 14)
        Me.gr_kindphong.Name = "gr_kindphong"
        Me.gr_kindphong.ReadOnly = True
        Me.gr_kindphong.RowHeadersVisible = False
        Me.gr_kindphong.Size = New System.Drawing.Size(216, 298)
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
        Me.Column4.HeaderText = "Phút 1"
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
        Me.Column6.HeaderText = "Phút 2"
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
        Me.Column8.HeaderText = "Phút 3"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Visible = False
        '
        'Column9
        '
        Me.Column9.HeaderText = "Giờ 4"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Visible = False
        '
        'Column10
        '
        Me.Column10.HeaderText = "Phút 4"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Visible = False
        '
        'Column11
        '
        Me.Column11.HeaderText = "Giờ 5"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Visible = False
        '
        'Column12
        '
        Me.Column12.HeaderText = "Phút 5"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Visible = False
        '
        'Column15
        '
        Me.Column15.HeaderText = "Giá 1"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "Giá 2"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Visible = False
        '
        'Column23
        '
        Me.Column23.HeaderText = "Giá 3"
        Me.Column23.Name = "Column23"
        Me.Column23.ReadOnly = True
        Me.Column23.Visible = False
        '
        'Column24
        '
        Me.Column24.HeaderText = "Giá 4"
        Me.Column24.Name = "Column24"
        Me.Column24.ReadOnly = True
        Me.Column24.Visible = False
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
        Me.bt_change.Location = New System.Drawing.Point(485, 284)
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
        Me.bt_dong.Location = New System.Drawing.Point(711, 284)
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
        Me.bt_create.Location = New System.Drawing.Point(371, 284)
        Me.bt_create.Name = "bt_create"
        Me.bt_create.Size = New System.Drawing.Size(92, 28)
        Me.bt_create.TabIndex = 9
        Me.bt_create.Text = "Tạo mới"
        Me.bt_create.UseVisualStyleBackColor = True
        '
        'bt_remove
        '
        Me.bt_remove.Enabled = False
        Me.bt_remove.Location = New System.Drawing.Point(599, 284)
        Me.bt_remove.Name = "bt_remove"
        Me.bt_remove.Size = New System.Drawing.Size(92, 28)
        Me.bt_remove.TabIndex = 6
        Me.bt_remove.Text = "Gỡ bỏ"
        Me.bt_remove.UseVisualStyleBackColor = True
        '
        'Kindphong
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_dong
        Me.ClientSize = New System.Drawing.Size(834, 326)
        Me.Controls.Add(Me.grb)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Kindphong"
        Me.Text = "Cài đặt loại phòng và đơn giá"
        Me.grb.ResumeLayout(False)
        Me.grb.PerformLayout()
        CType(Me.gr_kindphong, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grb As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents tx_phut5 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents tx_gio5 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents tx_phut44 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents tx_gia4 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents tx_gio44 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tx_phut4 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents tx_gio4 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tx_phut33 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents tx_gia3 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents tx_gio33 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tx_phut3 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tx_gio3 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tx_phut22 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tx_gia2 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tx_gio22 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tx_phut2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tx_gio2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tx_phut1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tx_gia1 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tx_gio1 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents bt_recreat As System.Windows.Forms.Button
    Friend WithEvents gr_kindphong As System.Windows.Forms.DataGridView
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
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tx_namelp As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cb_chuoi As System.Windows.Forms.ComboBox
    Friend WithEvents bt_change As System.Windows.Forms.Button
    Friend WithEvents bt_dong As System.Windows.Forms.Button
    Friend WithEvents lbl_ms_lp As System.Windows.Forms.Label
    Friend WithEvents bt_create As System.Windows.Forms.Button
    Friend WithEvents bt_remove As System.Windows.Forms.Button
End Class
