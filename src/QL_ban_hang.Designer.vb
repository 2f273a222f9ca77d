Partial Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mm_ban_hang = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_creat_bill = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_re_open = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_search_sp_dv_da_ban = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_tim_bill = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_search_thuchi = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_ql_kh = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_creat_kh = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_ql_datphong = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_ql_hang = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_them_nhom = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_tao_hang_moi = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_nhom_nl = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_nl = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_nhapkho_nl = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_loc_nhapkho = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_qltk = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_info_account = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_taikhoan_phanquyen = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_phieu_in = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_pt = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_pc = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_bnbh = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_psc = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_caidat = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_thong_tin_cong_ty = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_dongia = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_khaibaophong = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_alert_sl_hang = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_vip = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_print = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_khuyenmai = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_savehistory = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_trogiup = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_hdsd = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_manufacture = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_infoversion = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_limit = New System.Windows.Forms.ToolStripMenuItem
        Me.mm_thoat = New System.Windows.Forms.ToolStripMenuItem
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.lbl_cus_tratruoc = New System.Windows.Forms.Label
        Me.lbl_ms_cus_nhanphong = New System.Windows.Forms.Label
        Me.lbl_nl_name_nhom = New System.Windows.Forms.Label
        Me.lbl_ms_nl_nhom = New System.Windows.Forms.Label
        Me.gr_nl = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.gr_nl_nhom = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.lbl_name_nhom_kho = New System.Windows.Forms.Label
        Me.lbl_ms_nhom_kho = New System.Windows.Forms.Label
        Me.lbl_name_nhom = New System.Windows.Forms.Label
        Me.lbl_ms_kh = New System.Windows.Forms.Label
        Me.lbl_ms_nhom = New System.Windows.Forms.Label
        Me.grv_menu_kho = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grv_menu_nhom_kho = New System.Windows.Forms.DataGridView
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.lbl_query_thuchi_search = New System.Windows.Forms.Label
        Me.lbl_ms_thuchi = New System.Windows.Forms.Label
        Me.lbl_query_thuchi = New System.Windows.Forms.Label
        Me.gr_thuchi = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lbl_query_bill_search = New System.Windows.Forms.Label
        Me.lbl_query_bill = New System.Windows.Forms.Label
        Me.lbl_ms_bill = New System.Windows.Forms.Label
        Me.grv_bill = New System.Windows.Forms.DataGridView
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column35 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column37 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.bt_ban_01 = New System.Windows.Forms.Button
        Me.lbl_name_ban_06 = New System.Windows.Forms.Label
        Me.lbl_name_ban_07 = New System.Windows.Forms.Label
        Me.lbl_name_ban_05 = New System.Windows.Forms.Label
        Me.lbl_name_ban_08 = New System.Windows.Forms.Label
        Me.lbl_name_ban_04 = New System.Windows.Forms.Label
        Me.lbl_name_ban_03 = New System.Windows.Forms.Label
        Me.lbl_name_ban_02 = New System.Windows.Forms.Label
        Me.lbl_name_ban_01 = New System.Windows.Forms.Label
        Me.bt_ban_08 = New System.Windows.Forms.Button
        Me.bt_ban_07 = New System.Windows.Forms.Button
        Me.bt_ban_06 = New System.Windows.Forms.Button
        Me.bt_ban_05 = New System.Windows.Forms.Button
        Me.bt_ban_04 = New System.Windows.Forms.Button
        Me.bt_ban_03 = New System.Windows.Forms.Button
        Me.bt_ban_02 = New System.Windows.Forms.Button
        Me.bt_ban_09 = New System.Windows.Forms.Button
        Me.lbl_name_ban_09 = New System.Windows.Forms.Label
        Me.lbl_name_ban_10 = New System.Windows.Forms.Label
        Me.lbl_name_ban_11 = New System.Windows.Forms.Label
        Me.lbl_name_ban_12 = New System.Windows.Forms.Label
        Me.bt_ban_11 = New System.Windows.Forms.Button
        Me.bt_ban_10 = New System.Windows.Forms.Button
        Me.bt_ban_12 = New System.Windows.Forms.Button
        Me.bt_ban_14 = New System.Windows.Forms.Button
        Me.bt_ban_16 = New System.Windows.Forms.Button
        Me.bt_ban_15 = New System.Windows.Forms.Button
        Me.bt_ban_13 = New System.Windows.Forms.Button
        Me.lbl_name_ban_13 = New System.Windows.Forms.Label
        Me.lbl_name_ban_14 = New System.Windows.Forms.Label
        Me.lbl_name_ban_15 = New System.Windows.Forms.Label
        Me.lbl_name_ban_16 = New System.Windows.Forms.Label
        Me.bt_ban_18 = New System.Windows.Forms.Button
        Me.bt_ban_17 = New System.Windows.Forms.Button
        Me.bt_ban_19 = New System.Windows.Forms.Button
        Me.bt_ban_20 = New System.Windows.Forms.Button
        Me.lbl_name_ban_17 = New System.Windows.Forms.Label
        Me.lbl_name_ban_18 = New System.Windows.Forms.Label
        Me.lbl_name_ban_19 = New System.Windows.Forms.Label
        Me.lbl_name_ban_20 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.bt_ban_21 = New System.Windows.Forms.Button
        Me.bt_ban_22 = New System.Windows.Forms.Button
        Me.bt_ban_23 = New System.Windows.Forms.Button
        Me.bt_ban_24 = New System.Windows.Forms.Button
        Me.lbl_name_ban_21 = New System.Windows.Forms.Label
        Me.lbl_name_ban_22 = New System.Windows.Forms.Label
        Me.lbl_name_ban_23 = New System.Windows.Forms.Label
        Me.lbl_name_ban_24 = New System.Windows.Forms.Label
        Me.bt_ban_25 = New System.Windows.Forms.Button
        Me.bt_ban_26 = New System.Windows.Forms.Button
        Me.bt_ban_27 = New System.Windows.Forms.Button
        Me.bt_ban_28 = New System.Windows.Forms.Button
        Me.lbl_name_ban_25 = New System.Windows.Forms.Label
        Me.lbl_name_ban_26 = New System.Windows.Forms.Label
        Me.lbl_name_ban_27 = New System.Windows.Forms.Label
        Me.lbl_name_ban_28 = New System.Windows.Forms.Label
        Me.lbl_name_ban_36 = New System.Windows.Forms.Label
        Me.bt_ban_29 = New System.Windows.Forms.Button
        Me.bt_ban_30 = New System.Windows.Forms.Button
        Me.bt_ban_31 = New System.Windows.Forms.Button
        Me.bt_ban_32 = New System.Windows.Forms.Button
        Me.lbl_name_ban_29 = New System.Windows.Forms.Label
        Me.lbl_name_ban_30 = New System.Windows.Forms.Label
        Me.lbl_name_ban_31 = New System.Windows.Forms.Label
        Me.lbl_name_ban_32 = New System.Windows.Forms.Label
        Me.bt_ban_33 = New System.Windows.Forms.Button
        Me.bt_ban_34 = New System.Windows.Forms.Button
        Me.bt_ban_35 = New System.Windows.Forms.Button
        Me.bt_ban_36 = New System.Windows.Forms.Button
        Me.lbl_name_ban_33 = New System.Windows.Forms.Label
        Me.lbl_name_ban_40 = New System.Windows.Forms.Label
        Me.lbl_name_ban_34 = New System.Windows.Forms.Label
        Me.lbl_name_ban_39 = New System.Windows.Forms.Label
        Me.lbl_name_ban_35 = New System.Windows.Forms.Label
        Me.lbl_name_ban_38 = New System.Windows.Forms.Label
        Me.bt_ban_38 = New System.Windows.Forms.Button
        Me.lbl_name_ban_37 = New System.Windows.Forms.Label
        Me.bt_ban_37 = New System.Windows.Forms.Button
        Me.bt_ban_40 = New System.Windows.Forms.Button
        Me.bt_ban_39 = New System.Windows.Forms.Button
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.lbl_name_ban_60 = New System.Windows.Forms.Label
        Me.lbl_name_ban_59 = New System.Windows.Forms.Label
        Me.lbl_name_ban_58 = New System.Windows.Forms.Label
        Me.lbl_name_ban_57 = New System.Windows.Forms.Label
        Me.lbl_name_ban_56 = New System.Windows.Forms.Label
        Me.lbl_name_ban_55 = New System.Windows.Forms.Label
        Me.bt_ban_60 = New System.Windows.Forms.Button
        Me.bt_ban_59 = New System.Windows.Forms.Button
        Me.bt_ban_58 = New System.Windows.Forms.Button
        Me.bt_ban_57 = New System.Windows.Forms.Button
        Me.bt_ban_56 = New System.Windows.Forms.Button
        Me.bt_ban_55 = New System.Windows.Forms.Button
        Me.bt_ban_41 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.bt_ban_42 = New System.Windows.Forms.Button
        Me.lbl_name_ban_54 = New System.Windows.Forms.Label
        Me.bt_ban_43 = New System.Windows.Forms.Button
        Me.lbl_name_ban_53 = New System.Windows.Forms.Label
        Me.bt_ban_44 = New System.Windows.Forms.Button
        Me.bt_ban_54 = New System.Windows.Forms.Button
        Me.lbl_name_ban_41 = New System.Windows.Forms.Label
        Me.bt_ban_53 = New System.Windows.Forms.Button
        Me.lbl_name_ban_42 = New System.Windows.Forms.Label
        Me.lbl_name_ban_52 = New System.Windows.Forms.Label
        Me.lbl_name_ban_43 = New System.Windows.Forms.Label
        Me.lbl_name_ban_51 = New System.Windows.Forms.Label
        Me.lbl_name_ban_44 = New System.Windows.Forms.Label
        Me.lbl_name_ban_50 = New System.Windows.Forms.Label
        Me.bt_ban_45 = New System.Windows.Forms.Button
        Me.lbl_name_ban_49 = New System.Windows.Forms.Label
        Me.bt_ban_46 = New System.Windows.Forms.Button
        Me.bt_ban_52 = New System.Windows.Forms.Button
        Me.bt_ban_47 = New System.Windows.Forms.Button
        Me.bt_ban_51 = New System.Windows.Forms.Button
        Me.bt_ban_48 = New System.Windows.Forms.Button
        Me.bt_ban_50 = New System.Windows.Forms.Button
        Me.lbl_name_ban_45 = New System.Windows.Forms.Label
        Me.bt_ban_49 = New System.Windows.Forms.Button
        Me.lbl_name_ban_46 = New System.Windows.Forms.Label
        Me.lbl_name_ban_48 = New System.Windows.Forms.Label
        Me.lbl_name_ban_47 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.grv_menu = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column31 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column32 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column36 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grv_menu_nhom = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grv_menu_nhom_load = New System.Windows.Forms.DataGridView
        Me.grv_menu_load = New System.Windows.Forms.DataGridView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.bt_ve_qlphong = New System.Windows.Forms.Button
        Me.gr_ds_khach = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cb_langue = New System.Windows.Forms.ComboBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lbl_mon_chon_add = New System.Windows.Forms.Label
        Me.bt_add_mon = New System.Windows.Forms.Button
        Me.lbl_ms_mon_chon_ban = New System.Windows.Forms.Label
        Me.lbl_banchon2 = New System.Windows.Forms.Label
        Me.lbl_ms_mon_chon = New System.Windows.Forms.Label
        Me.lbl_ms_dong_menu_chon = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lbl_vi_tri_ban_tam2 = New System.Windows.Forms.Label
        Me.lbl_vi_tri_ban_tam = New System.Windows.Forms.Label
        Me.lbl_vi_tri_ban = New System.Windows.Forms.Label
        Me.bt_tach_ban = New System.Windows.Forms.Button
        Me.bt_chuyen_ban = New System.Windows.Forms.Button
        Me.bt_gop_ban = New System.Windows.Forms.Button
        Me.lbl_banchon = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.bt_ketthuc = New System.Windows.Forms.Button
        Me.bt_huyban = New System.Windows.Forms.Button
        Me.bt_batdau = New System.Windows.Forms.Button
        Me.lbl_gioketthuc = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbl_nguoi_quan_ly = New System.Windows.Forms.Label
        Me.lbl_gio_batdau = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_ms_ban_chon = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.gr_menu_goi = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column33 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column34 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tx_sl_them = New System.Windows.Forms.TextBox
        Me.bt_dat_sl = New System.Windows.Forms.Button
        Me.bt_remove_mon_bill = New System.Windows.Forms.Button
        Me.bt_giam_sl = New System.Windows.Forms.Button
        Me.bt_them_sl = New System.Windows.Forms.Button
        Me.lbl_row_bill = New System.Windows.Forms.Label
        Me.lbl_ms_mon_bill = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbl_mon_change = New System.Windows.Forms.Label
        Me.grv_dagoi_load = New System.Windows.Forms.DataGridView
        Me.gr_phong = New System.Windows.Forms.DataGridView
        Me.gr_kindphong = New System.Windows.Forms.DataGridView
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.bt_hattiep = New System.Windows.Forms.Button
        Me.bt_tong_tien = New System.Windows.Forms.Button
        Me.tx_tien_thuc_don = New System.Windows.Forms.TextBox
        Me.tx_kh_dua = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.tx_thoi_lai = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.tx_tra_truoc = New System.Windows.Forms.TextBox
        Me.bt_xuat_phieu_in = New System.Windows.Forms.Button
        Me.lbl_pr_machine = New System.Windows.Forms.Label
        Me.lbl_pr_paper = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.tx_tien_gio = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tx_tong_tien = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tx_tien_giam = New System.Windows.Forms.TextBox
        Me.tx_phu_thu = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.lbl_ms_nhapkho = New System.Windows.Forms.Label
        Me.lbl_query_nhapkho = New System.Windows.Forms.Label
        Me.gr_nhapkho = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tab_sp_dv_da_ban = New System.Windows.Forms.TabPage
        Me.gr_search_mon = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column38 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column39 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column40 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lbl_query_mon_delete = New System.Windows.Forms.Label
        Me.lbl_query_bill_for_mon_search = New System.Windows.Forms.Label
        Me.lbl_query_mon_search = New System.Windows.Forms.Label
        Me.ti_load_nhom = New System.Windows.Forms.Timer(Me.components)
        Me.ti_load_hang = New System.Windows.Forms.Timer(Me.components)
        Me.ti_load_bill = New System.Windows.Forms.Timer(Me.components)
        Me.ti_alert_hang = New System.Windows.Forms.Timer(Me.components)
        Me.ti_load_thuchi = New System.Windows.Forms.Timer(Me.components)
        Me.ti_load_bill_ban = New System.Windows.Forms.Timer(Me.components)
        Me.ti_bat_sang = New System.Windows.Forms.Timer(Me.components)
        Me.ti_tat_sang = New System.Windows.Forms.Timer(Me.components)
        Me.ti_load_onlybill = New System.Windows.Forms.Timer(Me.components)
        Me.ti_load_bill_search = New System.Windows.Forms.Timer(Me.components)
        Me.ti_load_thuchi_search = New System.Windows.Forms.Timer(Me.components)
        Me.ti_load_nl_nhom = New System.Windows.Forms.Timer(Me.components)
        Me.ti_load_nhapkho = New System.Windows.Forms.Timer(Me.components)
        Me.ti_load_kindphong = New System.Windows.Forms.Timer(Me.components)
        Me.ti_nhanphong = New System.Windows.Forms.Timer(Me.components)
        Me.ti_load_mon_search = New System.Windows.Forms.Timer(Me.components)
        Me.ti_km = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        CType(Me.gr_nl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gr_nl_nhom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.grv_menu_kho, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grv_menu_nhom_kho, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.gr_thuchi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.grv_bill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage10.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.grv_menu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grv_menu_nhom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grv_menu_nhom_load, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grv_menu_load, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.gr_ds_khach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.gr_menu_goi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grv_dagoi_load, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gr_phong, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gr_kindphong, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        CType(Me.gr_nhapkho, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_sp_dv_da_ban.SuspendLayout()
        CType(Me.gr_search_mon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mm_ban_hang, Me.mm_ql_kh, Me.mm_ql_hang, Me.mm_qltk, Me.mm_phieu_in, Me.mm_caidat, Me.mm_trogiup, Me.mm_thoat})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1047, 30)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mm_ban_hang
        '
        Me.mm_ban_hang.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mm_creat_bill, Me.mm_re_open, Me.mm_search_sp_dv_da_ban, Me.mm_tim_bill, Me.mm_search_thuchi})
        Me.mm_ban_hang.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_ban_hang.ForeColor = System.Drawing.Color.Green
        Me.mm_ban_hang.Image = My.Resources.Resources.sales
        Me.mm_ban_hang.Name = "mm_ban_hang"
        Me.mm_ban_hang.Size = New System.Drawing.Size(148, 26)
        Me.mm_ban_hang.Text = "QL Karaoke"
        '
        'mm_creat_bill
        '
        Me.mm_creat_bill.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_creat_bill.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.mm_creat_bill.Image = My.Resources.Resources.bill
        Me.mm_creat_bill.Name = "mm_creat_bill"
        Me.mm_creat_bill.Size = New System.Drawing.Size(309, 26)
        Me.mm_creat_bill.Text = "Tạo đơn hàng (F1)"
        Me.mm_creat_bill.Visible = False
        '
        'mm_re_open
        '
        Me.mm_re_open.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_re_open.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.mm_re_open.Image = My.Resources.Resources.reopen
        Me.mm_re_open.Name = "mm_re_open"
        Me.mm_re_open.Size = New System.Drawing.Size(309, 26)
        Me.mm_re_open.Text = "Mở lại phòng vừa đóng"
        '
        'mm_search_sp_dv_da_ban
        '
        Me.mm_search_sp_dv_da_ban.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_search_sp_dv_da_ban.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.mm_search_sp_dv_da_ban.Image = My.Resources.Resources.seach
        Me.mm_search_sp_dv_da_ban.Name = "mm_search_sp_dv_da_ban"
        Me.mm_search_sp_dv_da_ban.Size = New System.Drawing.Size(309, 26)
        Me.mm_search_sp_dv_da_ban.Text = "Lọc SP dịch vụ đã bán (F1)"
        '
        'mm_tim_bill
        '
        Me.mm_tim_bill.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_tim_bill.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.mm_tim_bill.Image = My.Resources.Resources.seach
        Me.mm_tim_bill.Name = "mm_tim_bill"
        Me.mm_tim_bill.Size = New System.Drawing.Size(309, 26)
        Me.mm_tim_bill.Text = "Lọc Bill đơn hàng (F2)"
        '
        'mm_search_thuchi
        '
        Me.mm_search_thuchi.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_search_thuchi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.mm_search_thuchi.Image = My.Resources.Resources.seach
        Me.mm_search_thuchi.Name = "mm_search_thuchi"
        Me.mm_search_thuchi.Size = New System.Drawing.Size(309, 26)
        Me.mm_search_thuchi.Text = "Lọc thu chi (F3)"
        '
        'mm_ql_kh
        '
        Me.mm_ql_kh.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mm_creat_kh, Me.mm_ql_datphong})
        Me.mm_ql_kh.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_ql_kh.ForeColor = System.Drawing.Color.Blue
        Me.mm_ql_kh.Image = My.Resources.Resources.customer_1
        Me.mm_ql_kh.Name = "mm_ql_kh"
        Me.mm_ql_kh.Size = New System.Drawing.Size(179, 26)
        Me.mm_ql_kh.Text = "QL khách hàng"
        '
        'mm_creat_kh
        '
        Me.mm_creat_kh.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_creat_kh.ForeColor = System.Drawing.Color.Blue
        Me.mm_creat_kh.Image = My.Resources.Resources.add_customer_1
        Me.mm_creat_kh.Name = "mm_creat_kh"
        Me.mm_creat_kh.Size = New System.Drawing.Size(296, 26)
        Me.mm_creat_kh.Text = "Thông tin khách hàng"
        '
        'mm_ql_datphong
        '
        Me.mm_ql_datphong.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_ql_datphong.ForeColor = System.Drawing.Color.Blue
        Me.mm_ql_datphong.Image = My.Resources.Resources.Pen_3_icon
        Me.mm_ql_datphong.Name = "mm_ql_datphong"
        Me.mm_ql_datphong.Size = New System.Drawing.Size(296, 26)
        Me.mm_ql_datphong.Text = "Quản lý đặt phòng/dịch vụ"
        '
        'mm_ql_hang
        '
        Me.mm_ql_hang.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mm_them_nhom, Me.mm_tao_hang_moi, Me.mm_nhom_nl, Me.mm_nl, Me.mm_nhapkho_nl, Me.mm_loc_nhapkho})
        Me.mm_ql_hang.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_ql_hang.ForeColor = System.Drawing.Color.Blue
        Me.mm_ql_hang.Image = My.Resources.Resources.goods
        Me.mm_ql_hang.Name = "mm_ql_hang"
        Me.mm_ql_hang.Size = New System.Drawing.Size(202, 26)
        Me.mm_ql_hang.Text = "QL hàng (dịch vụ)"
        '
        'mm_them_nhom
        '
        Me.mm_them_nhom.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_them_nhom.ForeColor = System.Drawing.Color.Blue
        Me.mm_them_nhom.Image = My.Resources.Resources.add_group
        Me.mm_them_nhom.Name = "mm_them_nhom"
        Me.mm_them_nhom.Size = New System.Drawing.Size(317, 26)
        Me.mm_them_nhom.Text = "Nhóm menu SP dịch vụ (F5)"
        '
        'mm_tao_hang_moi
        '
        Me.mm_tao_hang_moi.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_tao_hang_moi.ForeColor = System.Drawing.Color.Blue
        Me.mm_tao_hang_moi.Image = My.Resources.Resources.add_goods
        Me.mm_tao_hang_moi.Name = "mm_tao_hang_moi"
        Me.mm_tao_hang_moi.Size = New System.Drawing.Size(317, 26)
        Me.mm_tao_hang_moi.Text = "Menu SP dịch vụ (F6)"
        '
        'mm_nhom_nl
        '
        Me.mm_nhom_nl.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_nhom_nl.ForeColor = System.Drawing.Color.Blue
        Me.mm_nhom_nl.Image = My.Resources.Resources.add_group
        Me.mm_nhom_nl.Name = "mm_nhom_nl"
        Me.mm_nhom_nl.Size = New System.Drawing.Size(317, 26)
        Me.mm_nhom_nl.Text = "Nhóm nguyên liệu"
        '
        'mm_nl
        '
        Me.mm_nl.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_nl.ForeColor = System.Drawing.Color.Blue
        Me.mm_nl.Image = My.Resources.Resources.add_goods
        Me.mm_nl.Name = "mm_nl"
        Me.mm_nl.Size = New System.Drawing.Size(317, 26)
        Me.mm_nl.Text = "Nguyên liệu"
        '
        'mm_nhapkho_nl
        '
        Me.mm_nhapkho_nl.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_nhapkho_nl.ForeColor = System.Drawing.Color.Blue
        Me.mm_nhapkho_nl.Image = My.Resources.Resources.add_home
        Me.mm_nhapkho_nl.Name = "mm_nhapkho_nl"
        Me.mm_nhapkho_nl.Size = New System.Drawing.Size(317, 26)
        Me.mm_nhapkho_nl.Text = "Nhập kho nguyên liệu (F7)"
        '
        'mm_loc_nhapkho
        '
        Me.mm_loc_nhapkho.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_loc_nhapkho.ForeColor = System.Drawing.Color.Blue
        Me.mm_loc_nhapkho.Image = My.Resources.Resources.seach
        Me.mm_loc_nhapkho.Name = "mm_loc_nhapkho"
        Me.mm_loc_nhapkho.Size = New System.Drawing.Size(317, 26)
        Me.mm_loc_nhapkho.Text = "Lọc danh sách nhập kho"
        '
        'mm_qltk
        '
        Me.mm_qltk.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mm_info_account, Me.mm_taikhoan_phanquyen})
        Me.mm_qltk.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_qltk.ForeColor = System.Drawing.Color.Blue
        Me.mm_qltk.Image = My.Resources.Resources.human
        Me.mm_qltk.Name = "mm_qltk"
        Me.mm_qltk.Size = New System.Drawing.Size(199, 26)
        Me.mm_qltk.Text = "Quản lý tài khoản"
        '
        'mm_info_account
        '
        Me.mm_info_account.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_info_account.ForeColor = System.Drawing.Color.Blue
        Me.mm_info_account.Image = My.Resources.Resources.account
        Me.mm_info_account.Name = "mm_info_account"
        Me.mm_info_account.Size = New System.Drawing.Size(287, 26)
        Me.mm_info_account.Text = "Thông tin tài khoản"
        '
        'mm_taikhoan_phanquyen
        '
        Me.mm_taikhoan_phanquyen.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_taikhoan_phanquyen.ForeColor = System.Drawing.Color.Blue
        Me.mm_taikhoan_phanquyen.Image = My.Resources.Resources.person
        Me.mm_taikhoan_phanquyen.Name = "mm_taikhoan_phanquyen"
        Me.mm_taikhoan_phanquyen.Size = New System.Drawing.Size(287, 26)
        Me.mm_taikhoan_phanquyen.Text = "Tài khoản và phân quyền"
        '
        'mm_phieu_in
        '
        Me.mm_phieu_in.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mm_pt, Me.mm_pc, Me.mm_bnbh, Me.mm_psc})
        Me.mm_phieu_in.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_phieu_in.Image = My.Resources.Resources.bill_count_1
        Me.mm_phieu_in.Name = "mm_phieu_in"
        Me.mm_phieu_in.Size = New System.Drawing.Size(113, 26)
        Me.mm_phieu_in.Text = "Phiếu in"
        '
        'mm_pt
        '
        Me.mm_pt.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_pt.Image = My.Resources.Resources.Printer_1
        Me.mm_pt.Name = "mm_pt"
        Me.mm_pt.Size = New System.Drawing.Size(245, 26)
        Me.mm_pt.Text = "Phiếu thu"
        '
        'mm_pc
        '
        Me.mm_pc.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_pc.Image = My.Resources.Resources.Printer_1
        Me.mm_pc.Name = "mm_pc"
        Me.mm_pc.Size = New System.Drawing.Size(245, 26)
        Me.mm_pc.Text = "Phiếu chi"
        '
        'mm_bnbh
        '
        Me.mm_bnbh.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_bnbh.Image = My.Resources.Resources.Printer_1
        Me.mm_bnbh.Name = "mm_bnbh"
        Me.mm_bnbh.Size = New System.Drawing.Size(245, 26)
        Me.mm_bnbh.Text = "Biên nhận bảo hành"
        Me.mm_bnbh.Visible = False
        '
        'mm_psc
        '
        Me.mm_psc.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_psc.Image = My.Resources.Resources.Printer_1
        Me.mm_psc.Name = "mm_psc"
        Me.mm_psc.Size = New System.Drawing.Size(245, 26)
        Me.mm_psc.Text = "Phiếu sửa chữa"
        Me.mm_psc.Visible = False
        '
        'mm_caidat
        '
        Me.mm_caidat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mm_thong_tin_cong_ty, Me.mm_dongia, Me.mm_khaibaophong, Me.mm_alert_sl_hang, Me.mm_vip, Me.mm_print, Me.mm_khuyenmai, Me.mm_savehistory})
        Me.mm_caidat.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_caidat.Image = My.Resources.Resources.setting_icon
        Me.mm_caidat.Name = "mm_caidat"
        Me.mm_caidat.Size = New System.Drawing.Size(102, 26)
        Me.mm_caidat.Text = "Cài đặt"
        '
        'mm_thong_tin_cong_ty
        '
        Me.mm_thong_tin_cong_ty.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_thong_tin_cong_ty.Image = My.Resources.Resources.factory
        Me.mm_thong_tin_cong_ty.Name = "mm_thong_tin_cong_ty"
        Me.mm_thong_tin_cong_ty.Size = New System.Drawing.Size(308, 26)
        Me.mm_thong_tin_cong_ty.Text = "Thông tin Karaoke của bạn"
        '
        'mm_dongia
        '
        Me.mm_dongia.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_dongia.Image = My.Resources.Resources.setting
        Me.mm_dongia.Name = "mm_dongia"
        Me.mm_dongia.Size = New System.Drawing.Size(308, 26)
        Me.mm_dongia.Text = "Loại phòng và đơn giá"
        '
        'mm_khaibaophong
        '
        Me.mm_khaibaophong.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_khaibaophong.Image = My.Resources.Resources.setting
        Me.mm_khaibaophong.Name = "mm_khaibaophong"
        Me.mm_khaibaophong.Size = New System.Drawing.Size(308, 26)
        Me.mm_khaibaophong.Text = "Khai báo phòng"
        '
        'mm_alert_sl_hang
        '
        Me.mm_alert_sl_hang.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_alert_sl_hang.Image = My.Resources.Resources.alert
        Me.mm_alert_sl_hang.Name = "mm_alert_sl_hang"
        Me.mm_alert_sl_hang.Size = New System.Drawing.Size(308, 26)
        Me.mm_alert_sl_hang.Text = "Mức thông báo lượng hàng"
        '
        'mm_vip
        '
        Me.mm_vip.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_vip.Image = My.Resources.Resources.vip
        Me.mm_vip.Name = "mm_vip"
        Me.mm_vip.Size = New System.Drawing.Size(308, 26)
        Me.mm_vip.Text = "VIP khách hàng"
        Me.mm_vip.Visible = False
        '
        'mm_print
        '
        Me.mm_print.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_print.Image = My.Resources.Resources.letter
        Me.mm_print.Name = "mm_print"
        Me.mm_print.Size = New System.Drawing.Size(308, 26)
        Me.mm_print.Text = "Khổ giấy in hóa đơn"
        '
        'mm_khuyenmai
        '
        Me.mm_khuyenmai.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_khuyenmai.Image = My.Resources.Resources.khuyen_mai
        Me.mm_khuyenmai.Name = "mm_khuyenmai"
        Me.mm_khuyenmai.Size = New System.Drawing.Size(308, 26)
        Me.mm_khuyenmai.Text = "Khuyến mãi giảm giá"
        '
        'mm_savehistory
        '
        Me.mm_savehistory.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_savehistory.Image = My.Resources.Resources.savehistory
        Me.mm_savehistory.Name = "mm_savehistory"
        Me.mm_savehistory.Size = New System.Drawing.Size(308, 26)
        Me.mm_savehistory.Text = "Lịch sử xóa bill - xóa món"
        '
        'mm_trogiup
        '
        Me.mm_trogiup.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mm_hdsd, Me.mm_manufacture, Me.mm_infoversion, Me.mm_limit})
        Me.mm_trogiup.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_trogiup.Image = My.Resources.Resources.help
        Me.mm_trogiup.Name = "mm_trogiup"
        Me.mm_trogiup.Size = New System.Drawing.Size(118, 26)
        Me.mm_trogiup.Text = "Trợ giúp"
        '
        'mm_hdsd
        '
        Me.mm_hdsd.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_hdsd.Name = "mm_hdsd"
        Me.mm_hdsd.Size = New System.Drawing.Size(250, 26)
        Me.mm_hdsd.Text = "Hướng dẫn sử dụng"
        '
        'mm_manufacture
        '
        Me.mm_manufacture.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_manufacture.Name = "mm_manufacture"
        Me.mm_manufacture.Size = New System.Drawing.Size(250, 26)
        Me.mm_manufacture.Text = "Nhà cung cấp"
        '
        'mm_infoversion
        '
        Me.mm_infoversion.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_infoversion.Name = "mm_infoversion"
        Me.mm_infoversion.Size = New System.Drawing.Size(250, 26)
        Me.mm_infoversion.Text = "Phiên bản"
        '
        'mm_limit
        '
        Me.mm_limit.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_limit.Name = "mm_limit"
        Me.mm_limit.Size = New System.Drawing.Size(250, 26)
        Me.mm_limit.Text = "Hạn sử dụng"
        '
        'mm_thoat
        '
        Me.mm_thoat.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mm_thoat.ForeColor = System.Drawing.Color.Red
        Me.mm_thoat.Image = My.Resources.Resources.exit_1
        Me.mm_thoat.Name = "mm_thoat"
        Me.mm_thoat.Size = New System.Drawing.Size(92, 26)
        Me.mm_thoat.Text = "Thoát"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.tab_sp_dv_da_ban)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(10, 34)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1030, 628)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.lbl_cus_tratruoc)
        Me.TabPage8.Controls.Add(Me.lbl_ms_cus_nhanphong)
        Me.TabPage8.Controls.Add(Me.lbl_nl_name_nhom)
        Me.TabPage8.Controls.Add(Me.lbl_ms_nl_nhom)
        Me.TabPage8.Controls.Add(Me.gr_nl)
        Me.TabPage8.Controls.Add(Me.gr_nl_nhom)
        Me.TabPage8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage8.Location = New System.Drawing.Point(4, 31)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(1022, 593)
        Me.TabPage8.TabIndex = 4
        Me.TabPage8.Text = "Kho nguyên liệu"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'lbl_cus_tratruoc
        '
        Me.lbl_cus_tratruoc.AutoSize = True
        Me.lbl_cus_tratruoc.Location = New System.Drawing.Point(151, 72)
        Me.lbl_cus_tratruoc.Name = "lbl_cus_tratruoc"
        Me.lbl_cus_tratruoc.Size = New System.Drawing.Size(29, 18)
        Me.lbl_cus_tratruoc.TabIndex = 15
        Me.lbl_cus_tratruoc.Text = "ms"
        Me.lbl_cus_tratruoc.Visible = False
        '
        'lbl_ms_cus_nhanphong
        '
        Me.lbl_ms_cus_nhanphong.AutoSize = True
        Me.lbl_ms_cus_nhanphong.Location = New System.Drawing.Point(107, 72)
        Me.lbl_ms_cus_nhanphong.Name = "lbl_ms_cus_nhanphong"
        Me.lbl_ms_cus_nhanphong.Size = New System.Drawing.Size(29, 18)
        Me.lbl_ms_cus_nhanphong.TabIndex = 14
        Me.lbl_ms_cus_nhanphong.Text = "ms"
        Me.lbl_ms_cus_nhanphong.Visible = False
        '
        'lbl_nl_name_nhom
        '
        Me.lbl_nl_name_nhom.AutoSize = True
        Me.lbl_nl_name_nhom.Location = New System.Drawing.Point(73, 41)
        Me.lbl_nl_name_nhom.Name = "lbl_nl_name_nhom"
        Me.lbl_nl_name_nhom.Size = New System.Drawing.Size(29, 18)
        Me.lbl_nl_name_nhom.TabIndex = 13
        Me.lbl_nl_name_nhom.Text = "ms"
        Me.lbl_nl_name_nhom.Visible = False
        '
        'lbl_ms_nl_nhom
        '
        Me.lbl_ms_nl_nhom.AutoSize = True
        Me.lbl_ms_nl_nhom.Location = New System.Drawing.Point(38, 41)
        Me.lbl_ms_nl_nhom.Name = "lbl_ms_nl_nhom"
        Me.lbl_ms_nl_nhom.Size = New System.Drawing.Size(29, 18)
        Me.lbl_ms_nl_nhom.TabIndex = 12
        Me.lbl_ms_nl_nhom.Text = "ms"
        Me.lbl_ms_nl_nhom.Visible = False
        '
        'gr_nl
        '
        Me.gr_nl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gr_nl.BackgroundColor = System.Drawing.Color.White
        Me.gr_nl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gr_nl.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn30, Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32, Me.Column18})
        Me.gr_nl.Location = New System.Drawing.Point(285, 6)
        Me.gr_nl.Name = "gr_nl"
        Me.gr_nl.ReadOnly = True
        Me.gr_nl.RowHeadersVisible = False
        Me.gr_nl.Size = New System.Drawing.Size(731, 581)
        Me.gr_nl.TabIndex = 7
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "Ms"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.Visible = False
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "Tên nguyên liệu"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.Width = 240
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "Ảnh"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.Visible = False
        Me.DataGridViewTextBoxColumn26.Width = 90
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.HeaderText = "Mã"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.Width = 120
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.HeaderText = "ĐVT"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.HeaderText = "Giá mua"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        Me.DataGridViewTextBoxColumn30.Width = 130
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.HeaderText = "Hao (%)"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.HeaderText = "SL thực"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        '
        'Column18
        '
        Me.Column18.HeaderText = "SL nhập"
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        '
        'gr_nl_nhom
        '
        Me.gr_nl_nhom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gr_nl_nhom.BackgroundColor = System.Drawing.Color.White
        Me.gr_nl_nhom.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gr_nl_nhom.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23})
        Me.gr_nl_nhom.Location = New System.Drawing.Point(6, 6)
        Me.gr_nl_nhom.Name = "gr_nl_nhom"
        Me.gr_nl_nhom.ReadOnly = True
        Me.gr_nl_nhom.RowHeadersVisible = False
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
