<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.tx_sql = New System.Windows.Forms.TextBox()
        Me.tx_admin_login = New System.Windows.Forms.TextBox()
        Me.bt_thoat = New System.Windows.Forms.Button()
        Me.bt_dangnhap = New System.Windows.Forms.Button()
        Me.tx_pass = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tx_taikhoan = New System.Windows.Forms.TextBox()
        Me.tx_taikhoan_login = New System.Windows.Forms.TextBox()
        Me.tx_pass_login = New System.Windows.Forms.TextBox()
        Me.tx_ms_login = New System.Windows.Forms.TextBox()
        Me.tx_name_login = New System.Windows.Forms.TextBox()
        Me.cb_LAN = New System.Windows.Forms.CheckBox()
        Me.tx_ip = New System.Windows.Forms.TextBox()
        Me.bt_dong_bo_data = New System.Windows.Forms.Button()
        Me.tx_qlcaidat = New System.Windows.Forms.TextBox()
        Me.tx_qltaikhoan = New System.Windows.Forms.TextBox()
        Me.tx_qlphieuin = New System.Windows.Forms.TextBox()
        Me.tx_qlhang = New System.Windows.Forms.TextBox()
        Me.tx_qlkhachhang = New System.Windows.Forms.TextBox()
        Me.tx_qlbanhang = New System.Windows.Forms.TextBox()
        Me.bt_dang_ky = New System.Windows.Forms.Button()
        Me.tx_ms_company = New System.Windows.Forms.TextBox()
        Me.tx_xem_tc = New System.Windows.Forms.TextBox()
        Me.tx_xem_bill = New System.Windows.Forms.TextBox()
        Me.tx_version = New System.Windows.Forms.TextBox()
        Me.tx_version_new = New System.Windows.Forms.TextBox()
        Me.tx_loadsetup = New System.Windows.Forms.TextBox()
        Me.tx_loadsoftware = New System.Windows.Forms.TextBox()
        Me.ti_update = New System.Windows.Forms.Timer(Me.components)
        Me.tx_datelimit = New System.Windows.Forms.TextBox()
        Me.tx_numberlimit = New System.Windows.Forms.TextBox()
        Me.catolog = New System.Windows.Forms.TextBox()
        Me.cb_remember_account = New System.Windows.Forms.CheckBox()
        Me.tx_ms_chuoi = New System.Windows.Forms.TextBox()
        Me.lbl_name1 = New System.Windows.Forms.Label()
        Me.lbl_diachi = New System.Windows.Forms.Label()
        Me.lbl_hotline = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_name2 = New System.Windows.Forms.Label()
        Me.lbl_mst = New System.Windows.Forms.Label()
        Me.lbl_bank = New System.Windows.Forms.Label()
        Me.tx_pr_machine = New System.Windows.Forms.TextBox()
        Me.tx_pr_paper = New System.Windows.Forms.TextBox()
        Me.tx_pr_3 = New System.Windows.Forms.TextBox()
        Me.tx_pr_2 = New System.Windows.Forms.TextBox()
        Me.tx_pr_1 = New System.Windows.Forms.TextBox()
        Me.tx_pr_language = New System.Windows.Forms.TextBox()
        Me.tx_cancelbill = New System.Windows.Forms.TextBox()
        Me.tx_savehistory = New System.Windows.Forms.TextBox()
        Me.tx_reopen = New System.Windows.Forms.TextBox()
        Me.tx_buy = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tx_sql
        '
        Me.tx_sql.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_sql.Location = New System.Drawing.Point(380, 467)
        Me.tx_sql.Name = "tx_sql"
        Me.tx_sql.Size = New System.Drawing.Size(204, 26)
        Me.tx_sql.TabIndex = 15
        '
        'tx_admin_login
        '
        Me.tx_admin_login.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_admin_login.Location = New System.Drawing.Point(319, 435)
        Me.tx_admin_login.Name = "tx_admin_login"
        Me.tx_admin_login.Size = New System.Drawing.Size(15, 26)
        Me.tx_admin_login.TabIndex = 14
        Me.tx_admin_login.Visible = False
        '
        'bt_thoat
        '
        Me.bt_thoat.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_thoat.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.bt_thoat.ForeColor = System.Drawing.Color.Red
        Me.bt_thoat.Location = New System.Drawing.Point(663, 170)
        Me.bt_thoat.Name = "bt_thoat"
        Me.bt_thoat.Size = New System.Drawing.Size(199, 44)
        Me.bt_thoat.TabIndex = 13
        Me.bt_thoat.Text = "Thoát"
        Me.bt_thoat.UseVisualStyleBackColor = True
        '
        'bt_dangnhap
        '
        Me.bt_dangnhap.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.bt_dangnhap.Location = New System.Drawing.Point(663, 114)
        Me.bt_dangnhap.Name = "bt_dangnhap"
        Me.bt_dangnhap.Size = New System.Drawing.Size(199, 44)
        Me.bt_dangnhap.TabIndex = 12
        Me.bt_dangnhap.Text = "Đăng nhập"
        Me.bt_dangnhap.UseVisualStyleBackColor = True
        '
        'tx_pass
        '
        Me.tx_pass.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.tx_pass.Location = New System.Drawing.Point(197, 170)
        Me.tx_pass.Name = "tx_pass"
        Me.tx_pass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tx_pass.Size = New System.Drawing.Size(439, 44)
        Me.tx_pass.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(19, 173)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(155, 36)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Mật khẩu:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(12, 117)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 36)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Tài khoản:"
        '
        'tx_taikhoan
        '
        Me.tx_taikhoan.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.tx_taikhoan.Location = New System.Drawing.Point(197, 114)
        Me.tx_taikhoan.Name = "tx_taikhoan"
        Me.tx_taikhoan.Size = New System.Drawing.Size(439, 44)
        Me.tx_taikhoan.TabIndex = 8
        '
        'tx_taikhoan_login
        '
        Me.tx_taikhoan_login.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_taikhoan_login.Location = New System.Drawing.Point(264, 435)
        Me.tx_taikhoan_login.Name = "tx_taikhoan_login"
        Me.tx_taikhoan_login.Size = New System.Drawing.Size(15, 26)
        Me.tx_taikhoan_login.TabIndex = 16
        Me.tx_taikhoan_login.Visible = False
        '
        'tx_pass_login
        '
        Me.tx_pass_login.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_pass_login.Location = New System.Drawing.Point(281, 435)
        Me.tx_pass_login.Name = "tx_pass_login"
        Me.tx_pass_login.Size = New System.Drawing.Size(15, 26)
        Me.tx_pass_login.TabIndex = 17
        Me.tx_pass_login.Visible = False
        '
        'tx_ms_login
        '
        Me.tx_ms_login.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_ms_login.Location = New System.Drawing.Point(251, 435)
        Me.tx_ms_login.Name = "tx_ms_login"
        Me.tx_ms_login.Size = New System.Drawing.Size(15, 26)
        Me.tx_ms_login.TabIndex = 18
        Me.tx_ms_login.Visible = False
        '
        'tx_name_login
        '
        Me.tx_name_login.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_name_login.Location = New System.Drawing.Point(298, 435)
        Me.tx_name_login.Name = "tx_name_login"
        Me.tx_name_login.Size = New System.Drawing.Size(15, 26)
        Me.tx_name_login.TabIndex = 19
        Me.tx_name_login.Visible = False
        '
        'cb_LAN
        '
        Me.cb_LAN.AutoSize = True
        Me.cb_LAN.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_LAN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cb_LAN.Location = New System.Drawing.Point(252, 408)
        Me.cb_LAN.Name = "cb_LAN"
        Me.cb_LAN.Size = New System.Drawing.Size(86, 21)
        Me.cb_LAN.TabIndex = 20
        Me.cb_LAN.Text = "Qua LAN"
        Me.cb_LAN.UseVisualStyleBackColor = True
        '
        'tx_ip
        '
        Me.tx_ip.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_ip.Location = New System.Drawing.Point(370, 405)
        Me.tx_ip.Name = "tx_ip"
        Me.tx_ip.Size = New System.Drawing.Size(204, 26)
        Me.tx_ip.TabIndex = 21
        Me.tx_ip.Text = "192.168.1.217"
        '
        'bt_dong_bo_data
        '
        Me.bt_dong_bo_data.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_dong_bo_data.Location = New System.Drawing.Point(370, 436)
        Me.bt_dong_bo_data.Name = "bt_dong_bo_data"
        Me.bt_dong_bo_data.Size = New System.Drawing.Size(204, 27)
        Me.bt_dong_bo_data.TabIndex = 22
        Me.bt_dong_bo_data.Text = "Đồng bộ Database"
        Me.bt_dong_bo_data.UseVisualStyleBackColor = True
        '
        'tx_qlcaidat
        '
        Me.tx_qlcaidat.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_qlcaidat.Location = New System.Drawing.Point(307, 499)
        Me.tx_qlcaidat.Name = "tx_qlcaidat"
        Me.tx_qlcaidat.Size = New System.Drawing.Size(15, 26)
        Me.tx_qlcaidat.TabIndex = 33
        Me.tx_qlcaidat.Visible = False
        '
        'tx_qltaikhoan
        '
        Me.tx_qltaikhoan.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_qltaikhoan.Location = New System.Drawing.Point(260, 499)
        Me.tx_qltaikhoan.Name = "tx_qltaikhoan"
        Me.tx_qltaikhoan.Size = New System.Drawing.Size(15, 26)
        Me.tx_qltaikhoan.TabIndex = 32
        Me.tx_qltaikhoan.Visible = False
        '
        'tx_qlphieuin
        '
        Me.tx_qlphieuin.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_qlphieuin.Location = New System.Drawing.Point(281, 499)
        Me.tx_qlphieuin.Name = "tx_qlphieuin"
        Me.tx_qlphieuin.Size = New System.Drawing.Size(15, 26)
        Me.tx_qlphieuin.TabIndex = 31
        Me.tx_qlphieuin.Visible = False
        '
        'tx_qlhang
        '
        Me.tx_qlhang.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_qlhang.Location = New System.Drawing.Point(307, 467)
        Me.tx_qlhang.Name = "tx_qlhang"
        Me.tx_qlhang.Size = New System.Drawing.Size(15, 26)
        Me.tx_qlhang.TabIndex = 30
        Me.tx_qlhang.Visible = False
        '
        'tx_qlkhachhang
        '
        Me.tx_qlkhachhang.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_qlkhachhang.Location = New System.Drawing.Point(281, 467)
        Me.tx_qlkhachhang.Name = "tx_qlkhachhang"
        Me.tx_qlkhachhang.Size = New System.Drawing.Size(15, 26)
        Me.tx_qlkhachhang.TabIndex = 29
        Me.tx_qlkhachhang.Visible = False
        '
        'tx_qlbanhang
        '
        Me.tx_qlbanhang.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_qlbanhang.Location = New System.Drawing.Point(260, 467)
        Me.tx_qlbanhang.Name = "tx_qlbanhang"
        Me.tx_qlbanhang.Size = New System.Drawing.Size(15, 26)
        Me.tx_qlbanhang.TabIndex = 28
        Me.tx_qlbanhang.Visible = False
        '
        'bt_dang_ky
        '
        Me.bt_dang_ky.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.bt_dang_ky.Location = New System.Drawing.Point(197, 292)
        Me.bt_dang_ky.Name = "bt_dang_ky"
        Me.bt_dang_ky.Size = New System.Drawing.Size(439, 46)
        Me.bt_dang_ky.TabIndex = 34
        Me.bt_dang_ky.Text = "Đăng ký tài khoản quản trị"
        Me.bt_dang_ky.UseVisualStyleBackColor = True
        '
        'tx_ms_company
        '
        Me.tx_ms_company.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_ms_company.Location = New System.Drawing.Point(260, 531)
        Me.tx_ms_company.Name = "tx_ms_company"
        Me.tx_ms_company.Size = New System.Drawing.Size(15, 26)
        Me.tx_ms_company.TabIndex = 35
        Me.tx_ms_company.Visible = False
        '
        'tx_xem_tc
        '
        Me.tx_xem_tc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_xem_tc.Location = New System.Drawing.Point(328, 499)
        Me.tx_xem_tc.Name = "tx_xem_tc"
        Me.tx_xem_tc.Size = New System.Drawing.Size(15, 26)
        Me.tx_xem_tc.TabIndex = 36
        Me.tx_xem_tc.Visible = False
        '
        'tx_xem_bill
        '
        Me.tx_xem_bill.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_xem_bill.Location = New System.Drawing.Point(349, 499)
        Me.tx_xem_bill.Name = "tx_xem_bill"
        Me.tx_xem_bill.Size = New System.Drawing.Size(15, 26)
        Me.tx_xem_bill.TabIndex = 37
        Me.tx_xem_bill.Visible = False
        '
        'tx_version
        '
        Me.tx_version.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_version.Location = New System.Drawing.Point(281, 531)
        Me.tx_version.Name = "tx_version"
        Me.tx_version.Size = New System.Drawing.Size(15, 26)
        Me.tx_version.TabIndex = 38
        Me.tx_version.Visible = False
        '
        'tx_version_new
        '
        Me.tx_version_new.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_version_new.Location = New System.Drawing.Point(307, 531)
        Me.tx_version_new.Name = "tx_version_new"
        Me.tx_version_new.Size = New System.Drawing.Size(15, 26)
        Me.tx_version_new.TabIndex = 39
        Me.tx_version_new.Visible = False
        '
        'tx_loadsetup
        '
        Me.tx_loadsetup.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_loadsetup.Location = New System.Drawing.Point(328, 531)
        Me.tx_loadsetup.Name = "tx_loadsetup"
        Me.tx_loadsetup.Size = New System.Drawing.Size(15, 26)
        Me.tx_loadsetup.TabIndex = 40
        Me.tx_loadsetup.Visible = False
        '
        'tx_loadsoftware
        '
        Me.tx_loadsoftware.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_loadsoftware.Location = New System.Drawing.Point(349, 531)
        Me.tx_loadsoftware.Name = "tx_loadsoftware"
        Me.tx_loadsoftware.Size = New System.Drawing.Size(15, 26)
        Me.tx_loadsoftware.TabIndex = 41
        Me.tx_loadsoftware.Visible = False
        '
        'ti_update
        '
        Me.ti_update.Interval = 500
        '
        'tx_datelimit
        '
        Me.tx_datelimit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_datelimit.Location = New System.Drawing.Point(391, 531)
        Me.tx_datelimit.Name = "tx_datelimit"
        Me.tx_datelimit.Size = New System.Drawing.Size(15, 26)
        Me.tx_datelimit.TabIndex = 42
        Me.tx_datelimit.Visible = False
        '
        'tx_numberlimit
        '
        Me.tx_numberlimit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_numberlimit.Location = New System.Drawing.Point(412, 531)
        Me.tx_numberlimit.Name = "tx_numberlimit"
        Me.tx_numberlimit.Size = New System.Drawing.Size(15, 26)
        Me.tx_numberlimit.TabIndex = 43
        Me.tx_numberlimit.Visible = False
        '
        'catolog
        '
        Me.catolog.Location = New System.Drawing.Point(25, 414)
        Me.catolog.Multiline = True
        Me.catolog.Name = "catolog"
        Me.catolog.Size = New System.Drawing.Size(28, 17)
        Me.catolog.TabIndex = 44
        Me.catolog.Visible = False
        '
        'cb_remember_account
        '
        Me.cb_remember_account.AutoSize = True
        Me.cb_remember_account.Checked = True
        Me.cb_remember_account.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_remember_account.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.cb_remember_account.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cb_remember_account.Location = New System.Drawing.Point(197, 234)
        Me.cb_remember_account.Name = "cb_remember_account"
        Me.cb_remember_account.Size = New System.Drawing.Size(261, 40)
        Me.cb_remember_account.TabIndex = 67
        Me.cb_remember_account.Text = "Ghi nhớ lần sau"
        Me.cb_remember_account.UseVisualStyleBackColor = True
        '
        'tx_ms_chuoi
        '
        Me.tx_ms_chuoi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_ms_chuoi.Location = New System.Drawing.Point(433, 531)
        Me.tx_ms_chuoi.Name = "tx_ms_chuoi"
        Me.tx_ms_chuoi.Size = New System.Drawing.Size(15, 26)
        Me.tx_ms_chuoi.TabIndex = 68
        Me.tx_ms_chuoi.Visible = False
        '
        'lbl_name1
        '
        Me.lbl_name1.AutoSize = True
        Me.lbl_name1.Location = New System.Drawing.Point(21, 458)
        Me.lbl_name1.Name = "lbl_name1"
        Me.lbl_name1.Size = New System.Drawing.Size(41, 13)
        Me.lbl_name1.TabIndex = 69
        Me.lbl_name1.Text = "Name1"
        '
        'lbl_diachi
        '
        Me.lbl_diachi.AutoSize = True
        Me.lbl_diachi.Location = New System.Drawing.Point(21, 519)
        Me.lbl_diachi.Name = "lbl_diachi"
        Me.lbl_diachi.Size = New System.Drawing.Size(40, 13)
        Me.lbl_diachi.TabIndex = 70
        Me.lbl_diachi.Text = "Dia chi"
        '
        'lbl_hotline
        '
        Me.lbl_hotline.AutoSize = True
        Me.lbl_hotline.Location = New System.Drawing.Point(21, 535)
        Me.lbl_hotline.Name = "lbl_hotline"
        Me.lbl_hotline.Size = New System.Drawing.Size(40, 13)
        Me.lbl_hotline.TabIndex = 71
        Me.lbl_hotline.Text = "Hotline"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(88, 458)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(65, 50)
        Me.PictureBox1.TabIndex = 72
        Me.PictureBox1.TabStop = False
        '
        'lbl_name2
        '
        Me.lbl_name2.AutoSize = True
        Me.lbl_name2.Location = New System.Drawing.Point(21, 471)
        Me.lbl_name2.Name = "lbl_name2"
        Me.lbl_name2.Size = New System.Drawing.Size(41, 13)
        Me.lbl_name2.TabIndex = 73
        Me.lbl_name2.Text = "Name2"
        '
        'lbl_mst
        '
        Me.lbl_mst.AutoSize = True
        Me.lbl_mst.Location = New System.Drawing.Point(21, 484)
        Me.lbl_mst.Name = "lbl_mst"
        Me.lbl_mst.Size = New System.Drawing.Size(30, 13)
        Me.lbl_mst.TabIndex = 74
        Me.lbl_mst.Text = "MST"
        '
        'lbl_bank
        '
        Me.lbl_bank.AutoSize = True
        Me.lbl_bank.Location = New System.Drawing.Point(21, 497)
        Me.lbl_bank.Name = "lbl_bank"
        Me.lbl_bank.Size = New System.Drawing.Size(32, 13)
        Me.lbl_bank.TabIndex = 75
        Me.lbl_bank.Text = "Bank"
        '
        'tx_pr_machine
        '
        Me.tx_pr_machine.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_pr_machine.Location = New System.Drawing.Point(475, 531)
        Me.tx_pr_machine.Name = "tx_pr_machine"
        Me.tx_pr_machine.Size = New System.Drawing.Size(15, 26)
        Me.tx_pr_machine.TabIndex = 100
        Me.tx_pr_machine.Visible = False
        '
        'tx_pr_paper
        '
        Me.tx_pr_paper.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_pr_paper.Location = New System.Drawing.Point(454, 531)
        Me.tx_pr_paper.Name = "tx_pr_paper"
        Me.tx_pr_paper.Size = New System.Drawing.Size(15, 26)
        Me.tx_pr_paper.TabIndex = 99
        Me.tx_pr_paper.Visible = False
        '
        'tx_pr_3
        '
        Me.tx_pr_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_pr_3.Location = New System.Drawing.Point(559, 531)
        Me.tx_pr_3.Name = "tx_pr_3"
        Me.tx_pr_3.Size = New System.Drawing.Size(15, 26)
        Me.tx_pr_3.TabIndex = 98
        Me.tx_pr_3.Visible = False
        '
        'tx_pr_2
        '
        Me.tx_pr_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_pr_2.Location = New System.Drawing.Point(538, 531)
        Me.tx_pr_2.Name = "tx_pr_2"
        Me.tx_pr_2.Size = New System.Drawing.Size(15, 26)
        Me.tx_pr_2.TabIndex = 97
        Me.tx_pr_2.Visible = False
        '
        'tx_pr_1
        '
        Me.tx_pr_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_pr_1.Location = New System.Drawing.Point(517, 531)
        Me.tx_pr_1.Name = "tx_pr_1"
        Me.tx_pr_1.Size = New System.Drawing.Size(15, 26)
        Me.tx_pr_1.TabIndex = 96
        Me.tx_pr_1.Visible = False
        '
        'tx_pr_language
        '
        Me.tx_pr_language.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_pr_language.Location = New System.Drawing.Point(496, 531)
        Me.tx_pr_language.Name = "tx_pr_language"
        Me.tx_pr_language.Size = New System.Drawing.Size(15, 26)
        Me.tx_pr_language.TabIndex = 95
        Me.tx_pr_language.Text = "0"
        Me.tx_pr_language.Visible = False
        '
        'tx_cancelbill
        '
        Me.tx_cancelbill.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_cancelbill.Location = New System.Drawing.Point(218, 451)
        Me.tx_cancelbill.Name = "tx_cancelbill"
        Me.tx_cancelbill.Size = New System.Drawing.Size(15, 26)
        Me.tx_cancelbill.TabIndex = 103
        Me.tx_cancelbill.Text = "1"
        Me.tx_cancelbill.Visible = False
        '
        'tx_savehistory
        '
        Me.tx_savehistory.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_savehistory.Location = New System.Drawing.Point(197, 451)
        Me.tx_savehistory.Name = "tx_savehistory"
        Me.tx_savehistory.Size = New System.Drawing.Size(15, 26)
        Me.tx_savehistory.TabIndex = 102
        Me.tx_savehistory.Text = "0"
        Me.tx_savehistory.Visible = False
        '
        'tx_reopen
        '
        Me.tx_reopen.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_reopen.Location = New System.Drawing.Point(176, 451)
        Me.tx_reopen.Name = "tx_reopen"
        Me.tx_reopen.Size = New System.Drawing.Size(15, 26)
        Me.tx_reopen.TabIndex = 101
        Me.tx_reopen.Text = "1"
        Me.tx_reopen.Visible = False
        '
        'tx_buy
        '
        Me.tx_buy.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tx_buy.Location = New System.Drawing.Point(370, 531)
        Me.tx_buy.Name = "tx_buy"
        Me.tx_buy.Size = New System.Drawing.Size(15, 26)
        Me.tx_buy.TabIndex = 104
        Me.tx_buy.Text = "0"
        Me.tx_buy.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(190, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(464, 42)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "Đăng nhập DraveDex"
        '
        'Form1
        '
        Me.AcceptButton = Me.bt_dangnhap
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.bt_thoat
        Me.ClientSize = New System.Drawing.Size(888, 279)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tx_buy)
        Me.Controls.Add(Me.tx_cancelbill)
        Me.Controls.Add(Me.tx_savehistory)
        Me.Controls.Add(Me.tx_reopen)
        Me.Controls.Add(Me.tx_pr_machine)
        Me.Controls.Add(Me.tx_pr_paper)
        Me.Controls.Add(Me.tx_pr_3)
        Me.Controls.Add(Me.tx_pr_2)
        Me.Controls.Add(Me.tx_pr_1)
        Me.Controls.Add(Me.tx_pr_language)
        Me.Controls.Add(Me.lbl_bank)
        Me.Controls.Add(Me.lbl_mst)
        Me.Controls.Add(Me.lbl_name2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lbl_hotline)
        Me.Controls.Add(Me.lbl_diachi)
        Me.Controls.Add(Me.lbl_name1)
        Me.Controls.Add(Me.tx_ms_chuoi)
        Me.Controls.Add(Me.cb_remember_account)
        Me.Controls.Add(Me.catolog)
        Me.Controls.Add(Me.tx_numberlimit)
        Me.Controls.Add(Me.tx_datelimit)
        Me.Controls.Add(Me.tx_loadsoftware)
        Me.Controls.Add(Me.tx_loadsetup)
        Me.Controls.Add(Me.tx_version_new)
        Me.Controls.Add(Me.tx_version)
        Me.Controls.Add(Me.tx_xem_bill)
        Me.Controls.Add(Me.tx_xem_tc)
        Me.Controls.Add(Me.tx_ms_company)
        Me.Controls.Add(Me.bt_dang_ky)
        Me.Controls.Add(Me.tx_qlcaidat)
        Me.Controls.Add(Me.tx_qltaikhoan)
        Me.Controls.Add(Me.tx_qlphieuin)
        Me.Controls.Add(Me.tx_qlhang)
        Me.Controls.Add(Me.tx_qlkhachhang)
        Me.Controls.Add(Me.tx_qlbanhang)
        Me.Controls.Add(Me.bt_dong_bo_data)
        Me.Controls.Add(Me.tx_ip)
        Me.Controls.Add(Me.cb_LAN)
        Me.Controls.Add(Me.tx_name_login)
        Me.Controls.Add(Me.tx_ms_login)
        Me.Controls.Add(Me.tx_pass_login)
        Me.Controls.Add(Me.tx_taikhoan_login)
        Me.Controls.Add(Me.tx_sql)
        Me.Controls.Add(Me.tx_admin_login)
        Me.Controls.Add(Me.bt_thoat)
        Me.Controls.Add(Me.bt_dangnhap)
        Me.Controls.Add(Me.tx_pass)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tx_taikhoan)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Đăng nhập - DraveDex"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tx_sql As System.Windows.Forms.TextBox
    Friend WithEvents tx_admin_login As System.Windows.Forms.TextBox
    Friend WithEvents bt_thoat As System.Windows.Forms.Button
    Friend WithEvents bt_dangnhap As System.Windows.Forms.Button
    Friend WithEvents tx_pass As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tx_taikhoan As System.Windows.Forms.TextBox
    Friend WithEvents tx_taikhoan_login As System.Windows.Forms.TextBox
    Friend WithEvents tx_pass_login As System.Windows.Forms.TextBox
    Friend WithEvents tx_ms_login As System.Windows.Forms.TextBox
    Friend WithEvents tx_name_login As System.Windows.Forms.TextBox
    Friend WithEvents cb_LAN As System.Windows.Forms.CheckBox
    Friend WithEvents tx_ip As System.Windows.Forms.TextBox
    Friend WithEvents bt_dong_bo_data As System.Windows.Forms.Button
    Friend WithEvents tx_qlcaidat As System.Windows.Forms.TextBox
    Friend WithEvents tx_qltaikhoan As System.Windows.Forms.TextBox
    Friend WithEvents tx_qlphieuin As System.Windows.Forms.TextBox
    Friend WithEvents tx_qlhang As System.Windows.Forms.TextBox
    Friend WithEvents tx_qlkhachhang As System.Windows.Forms.TextBox
    Friend WithEvents tx_qlbanhang As System.Windows.Forms.TextBox
    Friend WithEvents bt_dang_ky As System.Windows.Forms.Button
    Friend WithEvents tx_ms_company As System.Windows.Forms.TextBox
    Friend WithEvents tx_xem_tc As System.Windows.Forms.TextBox
    Friend WithEvents tx_xem_bill As System.Windows.Forms.TextBox
    Friend WithEvents tx_version As System.Windows.Forms.TextBox
    Friend WithEvents tx_version_new As System.Windows.Forms.TextBox
    Friend WithEvents tx_loadsetup As System.Windows.Forms.TextBox
    Friend WithEvents tx_loadsoftware As System.Windows.Forms.TextBox
    Friend WithEvents ti_update As System.Windows.Forms.Timer
    Friend WithEvents tx_datelimit As System.Windows.Forms.TextBox
    Friend WithEvents tx_numberlimit As System.Windows.Forms.TextBox
    Friend WithEvents catolog As System.Windows.Forms.TextBox
    Friend WithEvents cb_remember_account As System.Windows.Forms.CheckBox
    Friend WithEvents tx_ms_chuoi As System.Windows.Forms.TextBox
    Friend WithEvents lbl_name1 As System.Windows.Forms.Label
    Friend WithEvents lbl_diachi As System.Windows.Forms.Label
    Friend WithEvents lbl_hotline As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_name2 As System.Windows.Forms.Label
    Friend WithEvents lbl_mst As System.Windows.Forms.Label
    Friend WithEvents lbl_bank As System.Windows.Forms.Label
    Friend WithEvents tx_pr_machine As System.Windows.Forms.TextBox
    Friend WithEvents tx_pr_paper As System.Windows.Forms.TextBox
    Friend WithEvents tx_pr_3 As System.Windows.Forms.TextBox
    Friend WithEvents tx_pr_2 As System.Windows.Forms.TextBox
    Friend WithEvents tx_pr_1 As System.Windows.Forms.TextBox
    Friend WithEvents tx_pr_language As System.Windows.Forms.TextBox
    Friend WithEvents tx_cancelbill As System.Windows.Forms.TextBox
    Friend WithEvents tx_savehistory As System.Windows.Forms.TextBox
    Friend WithEvents tx_reopen As System.Windows.Forms.TextBox
    Friend WithEvents tx_buy As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
