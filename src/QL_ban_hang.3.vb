Imports System.Drawing.Printing
Partial Public Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handlers bind to these two print documents through Handles clauses, so
    ''' printing can be started on either one and its events caught by this form.
    ''' </summary>
    Private WithEvents print_now_k80 As New PrintDocument
    Private WithEvents print_now_k57 As New PrintDocument

    ''' <summary>
    ''' Overriding CreateParams lets the extra class style be applied when the window handle is
    ''' created, not afterwards.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim myCp As CreateParams = MyBase.CreateParams
            ' The CP_NOCLOSE_BUTTON bit is ORed in, so every style bit already set by the base
            ' class is kept.
            myCp.ClassStyle = myCp.ClassStyle Or CP_NOCLOSE_BUTTON
            Return myCp
        End Get
    End Property

    ''' <summary>
    ''' Load runs the setup in a fixed order: it reads the connection string from Form1 before any
    ''' loader runs, then hides or disables menus by the Form1 flags, and only then fills the grids
    ''' that depend on those flags.
    ''' </summary>
    Private Sub QL_ban_hang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Phần mềm quản lý Karaoke và chuỗi Karaoke - DraveDex " & Form1.tx_version.Text
        TabControl1.SelectedTab = TabPage4
        grv_menu_kho.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grv_menu_kho.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grv_menu_kho.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        gr_thuchi.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        gr_thuchi.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        gr_thuchi.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        grv_bill.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grv_bill.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        grv_bill.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        gr_nl.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        gr_nl.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        gr_nl.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' The connection string must be copied into sqlconec here, because each loader below opens
        ' a new SqlConnection from it.
        cb_langue.SelectedIndex = 0
        sqlconec = Form1.tx_sql.Text
        lbl_ms_nhom.Text = ""
        lbl_name_nhom.Text = ""
        lbl_ms_nl_nhom.Text = ""
        lbl_nl_name_nhom.Text = ""
        lbl_ms_kh.Text = ""
        lbl_ms_bill.Text = ""
        lbl_vi_tri_ban.Text = "1"
        lbl_ms_ban_chon.Text = "0"
        Call load_alert()
        Call Load_nhom_menu()
        Load_nl_nhom()
        ' Each Form1 flag is compared as text; only the exact value "0" disables or hides the
        ' feature, and any other value leaves it on.
        If Form1.tx_qlbanhang.Text = "0" Then
            mm_creat_bill.Enabled = False
        End If
        If Form1.tx_qlkhachhang.Text = "0" Then
            mm_ql_kh.Enabled = False
        End If
        If Form1.tx_qlhang.Text = "0" Then
            mm_ql_hang.Enabled = False
            TabControl1.TabPages.Remove(TabPage9)
        Else
            ' The stock-in query is only built and loaded when the flag allows it, and it is kept
            ' in a label so Load_nhapkho can rerun the same query later. It limits rows to this
            ' chain and to the current month and year of batdau.
            lbl_query_nhapkho.Text = "Select * from nhap where ms_chuoi=N'" & Form1.tx_ms_chuoi.Text & "'"
            lbl_query_nhapkho.Text &= " and month(batdau)=month(getdate()) and year(batdau)=year(getdate())"
            Call Load_nhapkho()
        End If
        If Form1.tx_qltaikhoan.Text = "0" Then
            mm_taikhoan_phanquyen.Enabled = False
        End If
        If Form1.tx_qlphieuin.Text = "0" Then
            mm_phieu_in.Enabled = False
        End If
        If Form1.tx_qlcaidat.Text = "0" Then
            mm_caidat.Enabled = False
        End If
        If Form1.tx_reopen.Text = "0" Then
            mm_re_open.Visible = False
        End If
        ' Both branches limit rows to today by comparing dd/mm/yyyy strings (style 103) of
        ' thoigian and GETDATE(); with the flag at "0", only rows whose ms_nv is the logged-in
        ' user are kept.
        If Form1.tx_xem_tc.Text = "0" Then
            lbl_query_thuchi.Text = "Select * from thuchi where ms_company=N'" & Form1.tx_ms_company.Text & "'"
            lbl_query_thuchi.Text &= " and ms_chuoi=N'" & Form1.tx_ms_chuoi.Text & "' and ms_nv=N'" & Form1.tx_ms_login.Text & "'"
            lbl_query_thuchi.Text &= " and CONVERT(VARCHAR(10),thoigian,103) = CONVERT(VARCHAR(10),GETDATE(),103) order by ms asc"
            Call Load_thuchi()
        Else
            lbl_query_thuchi.Text = "Select * from thuchi where ms_company=N'" & Form1.tx_ms_company.Text & "'"
            lbl_query_thuchi.Text &= " and ms_chuoi=N'" & Form1.tx_ms_chuoi.Text & "'"
            lbl_query_thuchi.Text &= " and CONVERT(VARCHAR(10),thoigian,103) = CONVERT(VARCHAR(10),GETDATE(),103) order by ms asc"
            Call Load_thuchi()
        End If
        lbl_nguoi_quan_ly.Text = Form1.tx_name_login.Text
        lbl_gio_batdau.Text = "0 - 0"
        lbl_gioketthuc.Text = "0 - 0"
        ' The table controls start idle: only bt_batdau is enabled, so a session must be started
        ' before items are added or tables are moved, merged or split.
        bolen = False
        bt_batdau.Enabled = True
        bt_huyban.Enabled = False
        bt_ketthuc.Enabled = False
        bt_add_mon.Enabled = False
        bt_chuyen_ban.Enabled = False
        bt_gop_ban.Enabled = False
        bt_tach_ban.Enabled = False
        Call Load_menu_all_store("Select * from hang where ms_company=N'" & Form1.tx_ms_company.Text & "' and ms_chuoi=N'" & Form1.tx_ms_chuoi.Text & "' order by nhom asc")
        Call Load_menu_nhom_click_fast()
        Call Load_set_print()
        Call Load_km()
        Call Load_kind_phong()
        Call turn_on_start()
        Call Load_bill()
    End Sub
    ''' <summary>
    ''' The menu handlers share one pattern: if the form is not visible it is shown; otherwise it is
    ''' restored from minimized and given focus, so a second click never opens a duplicate.
    ''' </summary>
    Private Sub mm_tao_hang_moi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_tao_hang_moi.Click
        TabControl1.SelectedTab = TabPage1
        If Tao_hang_moi.Visible = False Then
            Tao_hang_moi.Show()
        Else
            Tao_hang_moi.WindowState = FormWindowState.Normal
            Tao_hang_moi.Focus()
        End If
    End Sub
    Private Sub mm_them_nhom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_them_nhom.Click
        TabControl1.SelectedTab = TabPage1
        If Them_nhom_hang.Visible = False Then
            Them_nhom_hang.Show()
        Else
            Them_nhom_hang.WindowState = FormWindowState.Normal
            Them_nhom_hang.Focus()
        End If
    End Sub
    Private Sub mm_thoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_thoat.Click
        If Ketthucca.Visible = False Then
            Ketthucca.Show()
        Else
            Ketthucca.WindowState = FormWindowState.Normal
            Ketthucca.Focus()
        End If
    End Sub
    Private Sub mm_creat_kh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_creat_kh.Click
        ' lbl_ms_kh is set to "0" even when Creat_khach is already open.
        lbl_ms_kh.Text = "0"
        If Creat_khach.Visible = False Then
            Creat_khach.Show()
        Else
            Creat_khach.WindowState = FormWindowState.Normal
            Creat_khach.Focus()
        End If
    End Sub

    Private Sub mm_creat_bill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_creat_bill.Click
        ' By contrast, the customer and bill labels are cleared only when Creat_bill is opened
        ' fresh, so a bill form that is already open keeps its context.
        If Creat_bill.Visible = False Then
            lbl_ms_kh.Text = ""
            lbl_ms_bill.Text = ""
            Creat_bill.Show()
        Else
            Creat_bill.WindowState = FormWindowState.Normal
            Creat_bill.Focus()
        End If
    End Sub


    ''' <summary>
    ''' The company code is passed as a parameter here, unlike the string-built queries in Load.
    ''' </summary>
    Private Sub Load_nhom_menu()
        sqlStr = "Select * from nhomhang where ms_company=@ms_company"
        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlAdap = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        ' Both grids are cleared first, so row index a matches the DataTable row in each grid;
        ' rows from an earlier call would shift them.
        grv_menu_nhom_kho.Rows.Clear()
        grv_menu_nhom.Rows.Clear()
        Dim dt1 As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt1)
            ' With no rows, both grids stay empty and the kho labels keep their previous text.
            If dt1.Rows.Count > 0 Then
                For a = 0 To dt1.Rows.Count - 1
                    grv_menu_nhom_kho.Rows.Add()
                    grv_menu_nhom.Rows.Add()
                    grv_menu_nhom_kho.Rows(a).Cells(0).Value = dt1.Rows(a).Item("msnhom")
                    grv_menu_nhom_kho.Rows(a).Cells(1).Value = dt1.Rows(a).Item("tennhom")
                    grv_menu_nhom.Rows(a).Cells(0).Value = dt1.Rows(a).Item("msnhom")
                    grv_menu_nhom.Rows(a).Cells(1).Value = dt1.Rows(a).Item("tennhom")
                    ' The labels always take row 0, so after the loop they show the first group.
                    lbl_name_nhom_kho.Text = grv_menu_nhom_kho.Rows(0).Cells(1).Value.ToString
                    lbl_ms_nhom_kho.Text = grv_menu_nhom_kho.Rows(0).Cells(0).Value.ToString
                    Dim b As DataGridViewRow = grv_menu_nhom.Rows(a)
                    ' Only the rows of grv_menu_nhom get the 40-pixel height; the kho grid keeps
                    ' its default.
                    b.Height = 40
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Finally closes and disposes the connection and adapter on both success and error.
            ' After an error, any rows already added stay in the grids.
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    Private Sub Load_nhapkho()
        Dim ti_batdau As Date
        sqlStr = lbl_query_nhapkho.Text
        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlAdap = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
        gr_nhapkho.Rows.Clear()
        ' dt is a shared table; Clear drops its old rows so Fill does not add to the previous
        ' result.
        dt.Clear()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                For a = 0 To dt.Rows.Count - 1
                    gr_nhapkho.Rows.Add()
                    ' Format with an empty pattern turns the amount into text, which is then
                    ' converted back to a number on assignment to sothuc1.
                    sothuc1 = Format(dt.Rows(a).Item("tongtien"), "")
                    gr_nhapkho.Rows(a).Cells(0).Value = dt.Rows(a).Item("ms")
                    gr_nhapkho.Rows(a).Cells(1).Value = dt.Rows(a).Item("nv")
                    ' Amounts over 999 get group separators, for example 1500000 shows as
                    ' "1,500,000"; smaller ones are stored as the number.
                    If sothuc1 > 999 Then
                        gr_nhapkho.Rows(a).Cells(2).Value = Format(sothuc1, "#,#")
                    Else
                        gr_nhapkho.Rows(a).Cells(2).Value = sothuc1
                    End If
                    ti_batdau = dt.Rows(a).Item("batdau")
                    gr_nhapkho.Rows(a).Cells(3).Value = ti_batdau.ToString("HH:mm:ss") & " - " & Format(ti_batdau, "dd/MM/yyyy")
                Next
                sothuc1 = 0
                ' The total sums column 2 of every row except the last and skips rows whose column
                ' 0 is empty. Formatted text such as "1,200" is parsed back through Format before
                ' it is added.
                For b = 0 To gr_nhapkho.Rows.Count - 2
                    If gr_nhapkho.Rows(b).Cells(0).FormattedValue <> "" Then
                        If gr_nhapkho.Rows(b).Cells(2).Value.ToString <> "" Then
                            tong1 = Format(gr_nhapkho.Rows(b).Cells(2).Value.ToString, "")
                            sothuc1 = sothuc1 + tong1
                        End If
                    End If
                Next
                ' The total goes into the last row, so rows of 500 and 1,200 give 1700, shown as
                ' "1,700" in bold green.
                If sothuc1 > 999 Then
                    gr_nhapkho.Rows(gr_nhapkho.Rows.Count - 1).Cells(2).Value = Format(sothuc1, "#,#")
                Else
                    gr_nhapkho.Rows(gr_nhapkho.Rows.Count - 1).Cells(2).Value = sothuc1
                End If
                gr_nhapkho.Rows(gr_nhapkho.Rows.Count - 1).Cells(2).Style.Font = New Font("Arial", 13, FontStyle.Bold)
                gr_nhapkho.Rows(gr_nhapkho.Rows.Count - 1).Cells(2).Style.ForeColor = Color.Green
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

End Class
