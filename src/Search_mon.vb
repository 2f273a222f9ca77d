' Filters sold or cancelled products by a date-and-hour window, product and chain, and prints or
' deletes the results. The load handler reads the connection string and login level from Form1,
' fills the chain and product combos, and sets the default day window from the server clock.
' Searching builds SQL text only: it writes the query into labels on QL_ban_hang and starts that
' form's timer. Printing reads QL_ban_hang.gr_search_mon, whose last row holds the total, and
' draws it on a K57, K80 or A4 layout. The wrap helpers split long names into the shared
' tenin1/tenin2 fields, which each page handler draws right after calling them.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Public Class Search_mon
    ''' <summary>
    ''' Shared query text, reused in turn by Load_chuoi, Load_mon and gettime_server_setday.
    ''' </summary>
    Dim sqlStr As String = ""
    ''' <summary>
    ''' The connection, command and adapter fields are replaced with new instances inside each data
    ''' method, so the instances created here only matter until the first call.
    ''' </summary>
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    ''' <summary>
    ''' Product list bound to cb_mon. Load_mon clears and refills it in place, so the combo keeps
    ''' the same table object.
    ''' </summary>
    Dim dt As New DataTable
    Dim sqlconec As String
    ''' <summary>
    ''' Revenue-summary query built by Get_info_search. It is blanked in QL_ban_hang when a single
    ''' product is filtered.
    ''' </summary>
    Dim query_bill As String = ""
    Dim sothuc1, sothuc2, sothuc3, tong1 As Double
    ''' <summary>
    ''' Output of check_tenin, check_tenin58 and check_tenin80. tenin1 is the first printed line of
    ''' a name and tenin2 is the overflow line, or "" when the name fits on one line.
    ''' </summary>
    Dim tenin1 As String = "", tenin2 As String = ""
    ''' <summary>
    ''' Server clock value read by gettime_server_setday to choose the default date range.
    ''' </summary>
    Dim ti_sever As Date
    ''' <summary>
    ''' One PrintDocument per paper layout. Each has its own PrintPage handler below, and
    ''' print_search picks which one to print.
    ''' </summary>
    Private WithEvents print_now_k80, print_now_k57, print_doanhthu_A4 As New Printing.PrintDocument
    Private Sub Search_mon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every query needs the connection string, so this line must run before Load_chuoi,
        ' Load_mon and gettime_server_setday.
        sqlconec = Form1.tx_sql.Text
        cb_kind_mon.SelectedIndex = 0
        ' Only login level "2" may switch to cancelled items. Everyone else stays on index 0, the
        ' sold-items search.
        If Form1.tx_admin_login.Text <> "2" Then
            cb_kind_mon.Enabled = False
        End If
        Load_chuoi()
        Load_mon()
        ' Both hour combos start at the same index, so the default window begins and ends at the
        ' same hour. The end hour gets one extra hour in the query builders.
        cb_gio1.SelectedIndex = 6
        cb_gio2.SelectedIndex = 6
        ' Runs after the combos are set, because it moves the date pickers to cover the current
        ' business day.
        gettime_server_setday()
        load_name_printer()
    End Sub
    ''' <summary>
    ''' Fills the printer combo with the installed printers and preselects the printer and paper
    ''' size saved on Form1.
    ''' </summary>
    Private Sub load_name_printer()
        Dim oneprinter As String
        For Each oneprinter In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            cb_print1.Items.Add(oneprinter)
        Next
        ' Setting Text to a name that is not in the list leaves SelectedIndex at -1, which
        ' triggers the fallback to the system default printer.
        cb_print1.Text = Form1.tx_pr_1.Text
        If cb_print1.SelectedIndex < 0 Then
            Dim ps As New System.Drawing.Printing.PrinterSettings
            cb_print1.Text = ps.PrinterName
        End If
        ' The saved paper value is text and is converted implicitly to the index: 0 K57, 1 A5, 2
        ' K80, 3 A4, as mapped in print_search.
        cb_kho_giay.SelectedIndex = Form1.tx_pr_paper.Text
    End Sub
    ''' <summary>
    ''' Binds the chain combo. Level "2" sees every chain of the company. Other users see only their
    ''' own chain, and the chain filter is forced on and locked.
    ''' </summary>
    Private Sub Load_chuoi()
        If Form1.tx_admin_login.Text = "2" Then
            sqlStr = "Select * from info_company where ms_company=@ms_company"
        Else
            sqlStr = "Select * from info_company where ms_company=@ms_company"
            sqlStr = sqlStr & " and ms=@ms_chuoi"
            cb_chuoi.Checked = True
            cb_chuoi.Enabled = False
        End If
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        ' Both parameters are always added. The admin query text references only @ms_company.
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Dim ds As DataSet = New DataSet
        Try
            sqlCnn.Open()
            ' Any failure is swallowed, which leaves combx_chuoi unbound and its SelectedValue
            ' Nothing for the query builders.
            sqlAdap.Fill(ds)
            combx_chuoi.DataSource = ds.Tables(0)
            combx_chuoi.ValueMember = "ms"
            combx_chuoi.DisplayMember = "name1"
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the products of the current company and chain, sorted by name, into cb_mon for the
    ''' product filter.
    ''' </summary>
    Private Sub Load_mon()
        sqlStr = "Select ms,name from hang where ms_company=@ms_company and ms_chuoi=@ms_chuoi"
        sqlStr = sqlStr & " order by name"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        dt.Clear()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            ' The combo is bound only when rows exist. With no products it keeps any earlier
            ' binding or stays empty.
            If dt.Rows.Count > 0 Then
                cb_mon.DataSource = dt
                cb_mon.ValueMember = "ms"
                cb_mon.DisplayMember = "name"
            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Index 0 builds the sold-items query and index 1 the cancelled-items query. Both only write
    ''' SQL text into QL_ban_hang labels, and that form's timer is started afterwards for either
    ''' kind.
    ''' </summary>
    Private Sub bt_tim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_tim.Click
        ' Tìm théo ngày
        If cb_kind_mon.SelectedIndex = 0 Then
            'sp dịch vụ đã bán
            Get_info_search()
        Else
            'sp dịch vụ bi hủy or bớt khỏi bill
            Get_info_mon_huy()
        End If
        '-------------------------------------------------------------------
        QL_ban_hang.ti_load_mon_search.Start()
    End Sub
    ''' <summary>
    ''' Builds the cancelled-item listing from mon_delete, newest first by ms, and stores the query
    ''' text in QL_ban_hang.lbl_query_mon_delete.
    ''' </summary>
    Private Sub Get_info_mon_huy()
        Dim ti As Date = pi_1.Value.Date
        Dim ti2 As Date = pi_2.Value.Date
        ' Hour combo text is converted implicitly. For example, dates 1 and 2 with hours "6" and
        ' "6" give a start of 06:00 on day 1 and an end of 07:00 on day 2. The +1 makes the chosen
        ' end hour inclusive, because the comparison below is strict.
        ti = ti.AddHours(cb_gio1.Text)
        ti2 = ti2.AddHours(cb_gio2.Text + 1)
        ' Dates are embedded as month-first text inside quotes, so the database server converts
        ' them back to date values.
        Dim ti_query_start As String = Format(ti, "MM/dd/yyyy HH:mm:ss")
        Dim ti_query_end As String = Format(ti2, "MM/dd/yyyy HH:mm:ss")
        '-----
        Dim strsql As String = "Select mon,soluong,tonggia,nameban,namenv,datedelete "
        ' Each value placed inside quotes goes through sql_literal, which doubles any single
        ' quote.
        strsql = strsql & "from mon_delete where ms_company=N'" & sql_literal(Form1.tx_ms_company.Text) & "'"
        If cb_date.Checked = True Then
            strsql = strsql & " and datedelete >='" & ti_query_start & "'"
            strsql = strsql & " and datedelete <'" & ti_query_end & "'"
        End If
        If cb_nv.Checked = True Then
            ' The product filter uses cb_mon.SelectedValue, which is the product ms because of the
            ' ValueMember set in Load_mon.
            strsql = strsql & " and ms_mon ='" & sql_literal(cb_mon.SelectedValue) & "'"
        End If
        If cb_chuoi.Checked = True Then
            strsql = strsql & " and ms_chuoi ='" & sql_literal(combx_chuoi.SelectedValue) & "'"
        End If
        strsql = strsql & " order by ms desc"
        QL_ban_hang.lbl_query_mon_delete.Text = strsql 'ddanh sách sp dịch vụ đã huy
    End Sub
    ''' <summary>
    ''' Builds two queries. strsql sums quantity and amount per product name over the joined bill
    ''' lines, and query_bill sums the bill totals. Both share the date and chain filters, but only
    ''' strsql takes the product filter.
    ''' </summary>
    Private Sub Get_info_search()
        Dim ti As Date = pi_1.Value.Date
        Dim ti2 As Date = pi_2.Value.Date
        ti = ti.AddHours(cb_gio1.Text)
        ti2 = ti2.AddHours(cb_gio2.Text + 1)
        Dim ti_query_start As String = Format(ti, "MM/dd/yyyy HH:mm:ss")
        Dim ti_query_end As String = Format(ti2, "MM/dd/yyyy HH:mm:ss")
        '-----
        query_bill = "Select sum(tien) as tien,sum(tien_gio) as tien_gio,sum(tien_phuthu) as tien_phuthu,"
        query_bill = query_bill & "sum(tien_giamgia) as tien_giamgia,sum(tongtien) as tongtien,"
        query_bill = query_bill & "sum(tra) as tra,sum(chuatra) as chuatra "
        ' Bills with billhuy equal to 2 are left out of the totals.
        query_bill = query_bill & "from bill1 where ms_company=N'" & sql_literal(Form1.tx_ms_company.Text) & "' and billhuy <>2"

        Dim strsql As String = "Select d.mon,sum(d.soluong) as soluong,sum(d.tonggia) as tonggia "
        strsql = strsql & "from bill1 b JOIN bill_detail1 d on b.ms = d.ms_ban "
        ' Every optional clause ends with " and". The fixed " ms_company > 0" at the end closes
        ' the chain, so the WHERE clause stays valid whatever combination of boxes is checked.
        strsql = strsql & "where ms_company=N'" & sql_literal(Form1.tx_ms_company.Text) & "' and"
        Dim b_hoa_don As Boolean = False
        If cb_date.Checked = True Then
            strsql = strsql & " batdau >='" & ti_query_start & "'"
            strsql = strsql & " and batdau <'" & ti_query_end & "' and"
            '-----
            query_bill = query_bill & " and batdau >='" & ti_query_start & "'"
            query_bill = query_bill & " and batdau <'" & ti_query_end & "'"
        End If
        If cb_nv.Checked = True Then
            strsql = strsql & " ms_mon ='" & sql_literal(cb_mon.SelectedValue) & "' and"
        End If
        If cb_chuoi.Checked = True Then
            strsql = strsql & " ms_chuoi ='" & sql_literal(combx_chuoi.SelectedValue) & "' and"
            query_bill = query_bill & " and ms_chuoi ='" & sql_literal(combx_chuoi.SelectedValue) & "'"
        End If
        ' With no boxes checked, the result reads "where ms_company=N'x' and ms_company > 0 GROUP
        ' BY d.mon order by d.mon".
        strsql = strsql & " ms_company > 0 GROUP BY d.mon order by d.mon"
        '------------- Lay tong doanh thu
        ' tách riêng dòng này ra, ko truy vấn tổng thể cùng danh sách sp dịch vụ
        QL_ban_hang.lbl_query_mon_search.Text = strsql 'ddanh sách sp dịch vụ
        ' When a single product is filtered, the bill summary would not match that product, so an
        ' empty query text is handed over instead.
        If cb_nv.Checked = True Then
            QL_ban_hang.lbl_query_bill_for_mon_search.Text = ""
        Else
            QL_ban_hang.lbl_query_bill_for_mon_search.Text = query_bill
        End If
    End Sub
    Private Sub bt_in_ra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_in_ra.Click
        ' The grid's last row is the total row, so printing needs at least one product row plus
        ' that total.
        If QL_ban_hang.gr_search_mon.RowCount > 1 Then
            print_search()
        End If
    End Sub
    ''' <summary>
    ''' Points all three documents at the chosen printer with 5-unit top and left margins, then
    ''' prints the layout that matches the paper index. A5 only shows a message, and any printing
    ''' exception is swallowed.
    ''' </summary>
    Private Sub print_search()
        Try
            Dim pageSettings1 As New System.Drawing.Printing.PageSettings
            pageSettings1.Margins.Top = 5
            pageSettings1.Margins.Left = 5
            print_now_k57.PrinterSettings.PrinterName = cb_print1.Text
            print_now_k80.PrinterSettings.PrinterName = cb_print1.Text
            print_doanhthu_A4.PrinterSettings.PrinterName = cb_print1.Text
            If cb_kho_giay.SelectedIndex = 0 Then
                'K57 (57mm)
                print_now_k57.DefaultPageSettings = pageSettings1
                print_now_k57.Print()
            ElseIf cb_kho_giay.SelectedIndex = 1 Then
                'A5 (148 x 210mm)
                MessageBox.Show("Khổ giấy in A5 không hỗ trợ, bạn vui lòng chọn khổ giấy khác!")
            ElseIf cb_kho_giay.SelectedIndex = 2 Then
                'K80 (80mm)
                print_now_k80.DefaultPageSettings = pageSettings1
                print_now_k80.Print()
            ElseIf cb_kho_giay.SelectedIndex = 3 Then
                'A4 (210 x 297mm)
                print_doanhthu_A4.DefaultPageSettings = pageSettings1
                print_doanhthu_A4.Print()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Older printing path that reads printer and paper straight from Form1 text instead of this
    ''' form's combos. Any paper value other than "0" prints the K80 layout.
    ''' </summary>
    Private Sub print_search_old()
        Try
            Dim psize As New System.Drawing.Printing.PaperSize("K57 (210 x 57 mm)", 210, 57)
            Dim ps1 As New System.Drawing.Printing.PageSettings
            ps1.Margins.Top = 5
            ps1.Margins.Left = 5
            ' An empty saved printer name falls back to the system default printer.
            If Form1.tx_pr_1.Text <> "" Then
                print_now_k57.PrinterSettings.PrinterName = Form1.tx_pr_1.Text
                print_now_k80.PrinterSettings.PrinterName = Form1.tx_pr_1.Text
            Else
                Dim ps As New System.Drawing.Printing.PrinterSettings
                print_now_k57.PrinterSettings.PrinterName = ps.PrinterName
                print_now_k80.PrinterSettings.PrinterName = ps.PrinterName
            End If
            If Form1.tx_pr_paper.Text = "0" Then
                'K57 (57mm)
                If Form1.tx_pr_language.Text = "0" Then
                    print_now_k57.DefaultPageSettings = ps1
                    print_now_k57.Print()
                Else
                    print_now_k57.DefaultPageSettings = ps1
                    print_now_k57.Print()
                End If

            Else
                'K80 (80mm)
                If Form1.tx_pr_language.Text = "0" Then
                    print_now_k80.DefaultPageSettings = ps1
                    print_now_k80.Print()
                Else
                    print_now_k80.DefaultPageSettings = ps1
                    print_now_k80.Print()
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' K57 layout. x columns are i0=0 for the name, i1=90 for quantity and i2=130 for amount.
    ''' dis_vertical is the running y position, advanced after each line is drawn.
    ''' </summary>
    Private Sub print_now_k57_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles print_now_k57.PrintPage
        'khi doc giay k57-212  
        Dim newfont As Font = New Font("Arial", 12, FontStyle.Bold)
        Dim newfont1 As Font = New Font("Arial", 9) 'Font for all of header after bill code
        Dim newfont2 As Font = New Font("Arial", 9, FontStyle.Bold) 'headerd bill and tip
        Dim newfont3 As Font = New Font("Arial", 11, FontStyle.Bold)
        Dim newfont4 As Font = New Font("Arial", 13, FontStyle.Bold)
        Dim newfont5 As Font = New Font("Arial", 9, FontStyle.Italic)
        '--------------------
        Dim ti As Date = pi_1.Value.Date
        Dim ti2 As Date = pi_2.Value.Date
        ' The printed range shows dates only, so the hours used in the query do not appear on
        ' paper.
        Dim ti_query_start As String = Format(ti, "dd/MM/yyyy")
        Dim ti_query_end As String = Format(ti2, "dd/MM/yyyy")
        '--------------------
        Dim i0 As Integer = 0
        Dim i1 As Integer = 90
        Dim i2 As Integer = 130
        Dim i3 As Integer = 170
        Dim dis_vertical As Integer = 0
        Dim styleBrush As StringFormat = New StringFormat()
        styleBrush.Alignment = StringAlignment.Center
        '--------------------------
        If (FileIO.FileSystem.FileExists(Form1.PictureBox1.ImageLocation.ToString) = True) Then
            Dim img1 As Image = System.Drawing.Image.FromFile(Form1.PictureBox1.ImageLocation.ToString)
            e.Graphics.DrawImage(img1, 49, 5, 79, 79)
            img1.Dispose()
            ' A 79-pixel logo takes 90 pixels of height. Without a logo, the header text starts at
            ' y=11.
            dis_vertical += 90
        Else
            dis_vertical += 11
        End If
        '------------------
        e.Graphics.DrawString(Form1.lbl_name1.Text, newfont, Brushes.Black, i0, dis_vertical)
        dis_vertical += 22
        e.Graphics.DrawString(Form1.lbl_diachi.Text, newfont1, Brushes.Black, i0, dis_vertical)
        dis_vertical += 17
        e.Graphics.DrawString(Form1.lbl_hotline.Text, newfont1, Brushes.Black, i0, dis_vertical)
        '----------header bill-------------------
        dis_vertical += 27
        e.Graphics.DrawString("THỐNG KÊ DOANH THU", newfont4, Brushes.Black, i0, dis_vertical)
        '------------------------------
        dis_vertical += 30
        If cb_date.Checked = True Then
            e.Graphics.DrawString("Từ:", newfont1, Brushes.Black, 0, dis_vertical)
            e.Graphics.DrawString(ti_query_start, newfont1, Brushes.Black, 30, dis_vertical)
            dis_vertical += 20
            e.Graphics.DrawString("Đến:", newfont1, Brushes.Black, 0, dis_vertical)
            e.Graphics.DrawString(ti_query_end, newfont1, Brushes.Black, 30, dis_vertical)
        Else
            e.Graphics.DrawString("Thời gian:", newfont1, Brushes.Black, 0, dis_vertical)
            e.Graphics.DrawString("Tất cả", newfont1, Brushes.Black, 80, dis_vertical)
        End If
        '---------tạo bảng -----------
        dis_vertical += 30
        e.Graphics.DrawString("SP dịch vụ", newfont2, Brushes.Black, i0, dis_vertical)
        e.Graphics.DrawString("SL", newfont2, Brushes.Black, i1, dis_vertical)
        e.Graphics.DrawString("T.Tiền", newfont2, Brushes.Black, i2, dis_vertical)
        dis_vertical += 20
        ' Rows 0 to RowCount-2 are products. The last index is the total row, handled in the Else
        ' branch.
        For i As Integer = 0 To QL_ban_hang.gr_search_mon.RowCount - 1
            If i <> QL_ban_hang.gr_search_mon.RowCount - 1 Then
                ' The wrap helper must run before tenin1 and tenin2 are drawn, because it rewrites
                ' both shared fields for this row.
                check_tenin58(QL_ban_hang.gr_search_mon.Rows(i).Cells(0).Value)
                e.Graphics.DrawString(tenin1, newfont1, Brushes.Black, i0, dis_vertical)
                e.Graphics.DrawString(QL_ban_hang.gr_search_mon.Rows(i).Cells(1).Value, newfont1, Brushes.Black, i1, dis_vertical)
                e.Graphics.DrawString(QL_ban_hang.gr_search_mon.Rows(i).Cells(2).Value, newfont1, Brushes.Black, i2, dis_vertical)
                dis_vertical += 20
                If Not tenin2 = "" Then 'nghia la co ten tiep theo
                    ' A wrapped second line is pulled up 5 pixels, so a two-line product takes 35
                    ' pixels instead of 40.
                    dis_vertical -= 5
                    e.Graphics.DrawString(tenin2, newfont1, Brushes.Black, i0, dis_vertical)
                    dis_vertical += 20
                End If
            Else 'dong cuoi ghi tong tien
                ' A 2-pixel rule separates the products from the total, which prints only the
                ' first 13 characters of the total row's label.
                Dim p As New Pen(Color.Black, 2)
                Dim start As New Point(5, dis_vertical)
                Dim last As New Point(190, dis_vertical)
                e.Graphics.DrawLine(p, start, last)
                dis_vertical += 5
                e.Graphics.DrawString(Mid(QL_ban_hang.gr_search_mon.Rows(QL_ban_hang.gr_search_mon.RowCount - 1).Cells(0).Value, 1, 13), newfont3, Brushes.Black, i0, dis_vertical)
                e.Graphics.DrawString(QL_ban_hang.gr_search_mon.Rows(QL_ban_hang.gr_search_mon.RowCount - 1).Cells(2).Value & " VNĐ", newfont3, Brushes.Black, 90, dis_vertical)
                dis_vertical += 40
            End If
        Next
        '-------Duong ke ngang : phan giai phap------
        Dim p1 As New Pen(Color.Black, 1) 'duong ke
        Dim start1 As New Point(5, dis_vertical)
        Dim last1 As New Point(190, dis_vertical)
        e.Graphics.DrawLine(p1, start1, last1)
        dis_vertical += 5
        e.Graphics.DrawString("Giải pháp của phanmem.example", newfont5, Brushes.Black, i0, dis_vertical)
        dis_vertical += 20
        Dim start2 As New Point(5, dis_vertical)
        Dim last2 As New Point(190, dis_vertical)
        e.Graphics.DrawLine(p1, start2, last2)
    End Sub
    ''' <summary>
    ''' K80 version of the K57 layout, with a wider page, x columns i0=4, i2=190 and i3=210, rules
    ''' ending at x=270, and names wrapped at 19 characters by check_tenin80.
    ''' </summary>
    Private Sub print_now_k80_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles print_now_k80.PrintPage
        Dim newfont As Font = New Font("Arial", 12, FontStyle.Bold)
        Dim newfont1 As Font = New Font("Arial", 9) 'Font for all of header after bill code
        Dim newfont2 As Font = New Font("Arial", 9, FontStyle.Bold) 'headerd bill and tip
        Dim newfont3 As Font = New Font("Arial", 11, FontStyle.Bold) 'mon nho dau
        Dim newfont4 As Font = New Font("Arial", 13, FontStyle.Bold)
        Dim newfont5 As Font = New Font("Arial", 9, FontStyle.Italic)
        '--------------------
        Dim ti As Date = pi_1.Value.Date
        Dim ti2 As Date = pi_2.Value.Date
        Dim ti_query_start As String = Format(ti, "dd/MM/yyyy")
        Dim ti_query_end As String = Format(ti2, "dd/MM/yyyy")
        '--------------------
        Dim i0 As Integer = 4
        Dim i1 As Integer = 130
        Dim i2 As Integer = 190
        Dim i3 As Integer = 210
        Dim dis_vertical As Integer = 0
        Dim styleBrush As StringFormat = New StringFormat()
        styleBrush.Alignment = StringAlignment.Center
        '--------------------------
        If (FileIO.FileSystem.FileExists(Form1.PictureBox1.ImageLocation.ToString) = True) Then
            Dim img1 As Image = System.Drawing.Image.FromFile(Form1.PictureBox1.ImageLocation.ToString)
            e.Graphics.DrawImage(img1, 79, 5, 79, 79)
            img1.Dispose()
            dis_vertical += 90
        Else
            dis_vertical += 11
        End If
        '------------------
        e.Graphics.DrawString(Form1.lbl_name1.Text, newfont, Brushes.Black, i0, dis_vertical)
        dis_vertical += 22
        e.Graphics.DrawString(Form1.lbl_diachi.Text, newfont1, Brushes.Black, i0, dis_vertical)
        dis_vertical += 17
        e.Graphics.DrawString(Form1.lbl_hotline.Text, newfont1, Brushes.Black, i0, dis_vertical)
        '----------header bill-------------------
        dis_vertical += 27
        ' The title is drawn at a fixed x of 27 instead of i0.
        e.Graphics.DrawString("THỐNG KÊ DOANH THU", newfont4, Brushes.Black, 27, dis_vertical)
        '------------------------------
        dis_vertical += 30
        If cb_date.Checked = True Then
            e.Graphics.DrawString("Từ:", newfont1, Brushes.Black, i0, dis_vertical)
            e.Graphics.DrawString(ti_query_start, newfont1, Brushes.Black, 30, dis_vertical)
            dis_vertical += 20
            e.Graphics.DrawString("Đến:", newfont1, Brushes.Black, i0, dis_vertical)
            e.Graphics.DrawString(ti_query_end, newfont1, Brushes.Black, 30, dis_vertical)
        Else
            e.Graphics.DrawString("Thời gian:", newfont1, Brushes.Black, i0, dis_vertical)
            e.Graphics.DrawString("Tất cả", newfont1, Brushes.Black, 80, dis_vertical)
        End If
        '---------tạo bảng -----------
        dis_vertical += 30
        e.Graphics.DrawString("SP dịch vụ", newfont2, Brushes.Black, i0, dis_vertical)
        ' The header and rows use i2 and i3 for quantity and amount. The total amount is drawn at
        ' x=140.
        e.Graphics.DrawString("SL", newfont2, Brushes.Black, i2, dis_vertical)
        e.Graphics.DrawString("T.Tiền", newfont2, Brushes.Black, i3, dis_vertical)
        dis_vertical += 20
        For i As Integer = 0 To QL_ban_hang.gr_search_mon.RowCount - 1
            If i <> QL_ban_hang.gr_search_mon.RowCount - 1 Then
                check_tenin80(QL_ban_hang.gr_search_mon.Rows(i).Cells(0).Value)
                e.Graphics.DrawString(tenin1, newfont1, Brushes.Black, i0, dis_vertical)
                e.Graphics.DrawString(QL_ban_hang.gr_search_mon.Rows(i).Cells(1).Value, newfont1, Brushes.Black, i2, dis_vertical)
                e.Graphics.DrawString(QL_ban_hang.gr_search_mon.Rows(i).Cells(2).Value, newfont1, Brushes.Black, i3, dis_vertical)
                dis_vertical += 20
                If Not tenin2 = "" Then 'nghia la co ten tiep theo
                    dis_vertical -= 5
                    e.Graphics.DrawString(tenin2, newfont1, Brushes.Black, i0, dis_vertical)
                    dis_vertical += 20
                End If
            Else 'dong cuoi ghi tong tien
                Dim p As New Pen(Color.Black, 2)
                Dim start As New Point(5, dis_vertical)
                Dim last As New Point(270, dis_vertical) 'chu y
                e.Graphics.DrawLine(p, start, last)
                dis_vertical += 5
                e.Graphics.DrawString(Mid(QL_ban_hang.gr_search_mon.Rows(QL_ban_hang.gr_search_mon.RowCount - 1).Cells(0).Value, 1, 13), newfont3, Brushes.Black, i0, dis_vertical)
                e.Graphics.DrawString(QL_ban_hang.gr_search_mon.Rows(QL_ban_hang.gr_search_mon.RowCount - 1).Cells(2).Value & " VNĐ", newfont3, Brushes.Black, 140, dis_vertical)
                dis_vertical += 40
            End If
        Next
        '-------Duong ke ngang : phan giai phap------
        Dim p1 As New Pen(Color.Black, 1) 'duong ke
        Dim start1 As New Point(5, dis_vertical)
        Dim last1 As New Point(270, dis_vertical) 'chu y
        e.Graphics.DrawLine(p1, start1, last1)
        dis_vertical += 5
        e.Graphics.DrawString("Giải pháp được cung cấp bởi phanmem.example", newfont5, Brushes.Black, i0, dis_vertical)
        dis_vertical += 20
        Dim start2 As New Point(5, dis_vertical)
        Dim last2 As New Point(270, dis_vertical) 'chu y
        e.Graphics.DrawLine(p1, start2, last2)
    End Sub
    ''' <summary>
    ''' A4 table report with row numbers, ruled cells, a total row and a signature block dated from
    ''' the local clock. Names wrap at about 76 characters through check_tenin.
    ''' </summary>
    Private Sub print_doanhthu_A4_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles print_doanhthu_A4.PrintPage
        Dim newfont1 As Font = New Font("Arial", 9)
        Dim newfont2 As Font = New Font("Arial", 9, FontStyle.Bold)
        Dim newfont3 As Font = New Font("Arial", 11, FontStyle.Bold)
        Dim newfont4 As Font = New Font("Arial", 13, FontStyle.Bold)
        Dim newfont5 As Font = New Font("Arial", 9, FontStyle.Italic)
        Dim newfont6 As Font = New Font("Arial", 9, FontStyle.Bold Or FontStyle.Italic)
        Dim ti As Date = pi_1.Value.Date
        Dim ti2 As Date = pi_2.Value.Date
        Dim ti_query_start As String = Format(ti, "dd/MM/yyyy")
        Dim ti_query_end As String = Format(ti2, "dd/MM/yyyy")
        Dim i1, i2 As Integer
        'vi du: i1: 10 den 694
        i1 = 5
        i2 = 786
        Dim i3, i4, i5, i6, i7, i8, i9 As Integer
        ' Column x positions: i3 for the row number, i4=41 for the name, i6=555 for quantity and
        ' i7=635 for amount. i5, i8 and i9 are only set here.
        i3 = i1
        i4 = i1 + 36
        i5 = i1 + 500
        i6 = i1 + 550
        i7 = i1 + 630
        i8 = i1 + 680
        i9 = i1 + 770
        ' darta_now keeps the y of the table's top rule, so the vertical lines drawn after the
        ' rows can start there.
        Dim dis_vertical As Integer = 0, darta_now As Integer = 0
        Dim styleBrush As StringFormat = New StringFormat()
        styleBrush.Alignment = StringAlignment.Center
        '------Dua logo len----------------------------
        If (FileIO.FileSystem.FileExists(Form1.PictureBox1.ImageLocation.ToString) = True) Then
            Dim img1 As Image = System.Drawing.Image.FromFile(Form1.PictureBox1.ImageLocation.ToString)
            e.Graphics.DrawImage(img1, i1 + 15, 0, 90, 90)
            img1.Dispose()
        End If
        ' The text header starts at y=15 whatever happens with the logo, and is shifted right by
        ' 130 to clear the logo area.
        dis_vertical += 15
        '----------header Ten chuoi, hang, dia chi, hotline
        e.Graphics.DrawString(Form1.lbl_name1.Text, newfont2, Brushes.Black, i3 + 130, dis_vertical)
        dis_vertical += 17
        '------------------------------
        e.Graphics.DrawString(Form1.lbl_diachi.Text, newfont1, Brushes.Black, i3 + 130, dis_vertical)
        dis_vertical += 17
        e.Graphics.DrawString(Form1.lbl_hotline.Text, newfont1, Brushes.Black, i3 + 130, dis_vertical)
        '----------header bill-------------------
        dis_vertical += 36
        e.Graphics.DrawString("THỐNG KÊ DOANH THU BÁN HÀNG", newfont4, Brushes.Black, i3 + 300, dis_vertical)
        '------------------------------
        dis_vertical += 50
        If cb_date.Checked = True Then
            e.Graphics.DrawString("Từ ngày: ", newfont1, Brushes.Black, i1, dis_vertical)
            e.Graphics.DrawString(ti_query_start, newfont2, Brushes.Black, i1 + 74, dis_vertical)
            e.Graphics.DrawString("Đến ngày: ", newfont1, Brushes.Black, i1 + 420, dis_vertical)
            e.Graphics.DrawString(ti_query_end, newfont2, Brushes.Black, i1 + 490, dis_vertical)
        Else
            e.Graphics.DrawString("Thời gian: ", newfont1, Brushes.Black, i1, dis_vertical)
            e.Graphics.DrawString("Tất cả", newfont2, Brushes.Black, i1 + 74, dis_vertical)
        End If
        '---------tạo bảng -----------
        dis_vertical += 30
        Dim p1 As New Pen(Color.Black, 1.6) 'duong ke
        Dim p2 As New Pen(Color.Black, 1) 'duong ke
        Dim start As New Point(i1, dis_vertical)
        Dim last As New Point(i1 + i2, dis_vertical)
        e.Graphics.DrawLine(p1, start, last)
        ' Records the top of the table before the header row moves dis_vertical down.
        darta_now = dis_vertical
        dis_vertical += 2
        e.Graphics.DrawString("STT", newfont2, Brushes.Black, i3 + 2, dis_vertical)
        e.Graphics.DrawString("Tên hàng hóa", newfont2, Brushes.Black, i4, dis_vertical)
        e.Graphics.DrawString("Số lượng", newfont2, Brushes.Black, i6, dis_vertical)
        e.Graphics.DrawString("Tiền", newfont2, Brushes.Black, i7, dis_vertical)
        dis_vertical += 20
        ' The loop stops at RowCount-2, which leaves the last grid row for the total line below.
        For i As Integer = 0 To QL_ban_hang.gr_search_mon.RowCount - 2
            ' Each row's separator is drawn 4 pixels above its text. A wrapped name adds a full 20
            ' pixels without pulling the line up.
            start = New Point(i1, dis_vertical - 4)
            last = New Point(i1 + i2, dis_vertical - 4) 'draw duong ke giua cac dong
            e.Graphics.DrawLine(p2, start, last)
            e.Graphics.DrawString(i + 1, newfont1, Brushes.Black, i3 + 2, dis_vertical)
            check_tenin(QL_ban_hang.gr_search_mon.Rows(i).Cells(0).Value)
            e.Graphics.DrawString(tenin1, newfont1, Brushes.Black, i4, dis_vertical)
            e.Graphics.DrawString(QL_ban_hang.gr_search_mon.Rows(i).Cells(1).Value, newfont1, Brushes.Black, i6, dis_vertical)
            e.Graphics.DrawString(QL_ban_hang.gr_search_mon.Rows(i).Cells(2).Value, newfont1, Brushes.Black, i7, dis_vertical)
            dis_vertical += 20
            If Not tenin2 = "" Then 'nghia la co ten tiep theo
                e.Graphics.DrawString(tenin2, newfont1, Brushes.Black, i4, dis_vertical)
                dis_vertical += 20
            End If
        Next
        ' This rule sits above the total row. The total amount comes from Cells(2) of the grid's
        ' last row.
        start = New Point(i1, dis_vertical - 4)
        last = New Point(i1 + i2, dis_vertical - 4) 'draw duong ke giua cac dong
        e.Graphics.DrawLine(p2, start, last)
        e.Graphics.DrawString("Tổng tiền", newfont2, Brushes.Black, i4, dis_vertical)
        e.Graphics.DrawString(QL_ban_hang.gr_search_mon.Rows(QL_ban_hang.gr_search_mon.RowCount - 1).Cells(2).Value & " VNĐ", newfont2, Brushes.Black, i7, dis_vertical)
        dis_vertical += 22
        '------ ve duog ke doc--------
        start = New Point(i4, darta_now)
        last = New Point(i4, dis_vertical - 2)
        e.Graphics.DrawLine(p2, start, last)
        start = New Point(i6, darta_now)
        last = New Point(i6, dis_vertical - 2)
        e.Graphics.DrawLine(p2, start, last)
        start = New Point(i7, darta_now)
        last = New Point(i7, dis_vertical - 2)
        e.Graphics.DrawLine(p2, start, last)
        '------ ve duong ke ngang-----
        start = New Point(i1, dis_vertical - 2)
        last = New Point(i1 + i2, dis_vertical - 2)
        e.Graphics.DrawLine(p1, start, last)
        start = New Point(i1, darta_now)
        last = New Point(i1, dis_vertical - 2)
        e.Graphics.DrawLine(p1, start, last)
        start = New Point(i1 + i2, darta_now)
        last = New Point(i1 + i2, dis_vertical - 2)
        e.Graphics.DrawLine(p1, start, last)
        '------Chu ky nhan

        dis_vertical += 20
        e.Graphics.DrawString("Ngày", newfont5, Brushes.Black, i1 + 550, dis_vertical)
        e.Graphics.DrawString(Now.Day, newfont6, Brushes.Black, i1 + 585, dis_vertical)
        e.Graphics.DrawString("tháng", newfont5, Brushes.Black, i1 + 605, dis_vertical)
        ' Only the month is padded to two digits. The day is printed as it is.
        If Now.Month < 10 Then
            e.Graphics.DrawString("0" & Now.Month, newfont6, Brushes.Black, i1 + 640, dis_vertical)
        Else
            e.Graphics.DrawString(Now.Month, newfont6, Brushes.Black, i1 + 640, dis_vertical)
        End If
        e.Graphics.DrawString("năm", newfont5, Brushes.Black, i1 + 660, dis_vertical)
        e.Graphics.DrawString(Now.Year, newfont6, Brushes.Black, i1 + 690, dis_vertical)
        dis_vertical += 20
        e.Graphics.DrawString("Người lập phiếu", newfont1, Brushes.Black, i1 + 580, dis_vertical)
        dis_vertical += 60
        e.Graphics.DrawString("--------------------------", newfont1, Brushes.Black, i1 + 570, dis_vertical)
    End Sub
    Private Sub bt_dong_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Splits a name for the A4 layout. Names of 76 characters or fewer stay on one line. Longer
    ''' names break at the first space found from index 70 up to 78, and that space is dropped. If
    ''' no space is found, the name is cut hard at 76.
    ''' </summary>
    Private Sub check_tenin(ByVal teninnhap As String)
        Dim kt As Boolean = True
        Dim ch As String
        If teninnhap.Length <= 76 Then
            tenin1 = teninnhap
            tenin2 = ""
        Else
            Dim so_ky_tu As Integer = 70
            ' The scan moves forward, and the length check keeps Substring inside the string for
            ' names between 77 and 78 characters.
            For i As Integer = 70 To 78
                If kt = True AndAlso so_ky_tu < teninnhap.Length Then
                    ch = teninnhap.Substring(so_ky_tu, 1)
                    If ch = " " Then
                        tenin1 = teninnhap.Substring(0, so_ky_tu)
                        tenin2 = teninnhap.Substring(so_ky_tu + 1, teninnhap.Length - (tenin1.Length + 1))
                        kt = False
                    End If
                End If
                so_ky_tu += 1
            Next
            ' For example, an 80-character name with no space between indices 70 and 78 gives
            ' tenin1 as characters 0 to 75 and tenin2 as the last 4.
            If kt = True Then 'chưa có ký tự trống như trên, kí tự nối từ tên1 bằng tên 2
                tenin1 = teninnhap.Substring(0, 76)
                tenin2 = teninnhap.Substring(76, teninnhap.Length - tenin1.Length)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Splits a name for K57 at 13 characters. It scans backward from index 13 down to 8 for a
    ''' space, so the break lands as late as possible, and the space is removed.
    ''' </summary>
    Private Sub check_tenin58(ByVal teninnhap As String)
        Dim kt As Boolean = True
        If teninnhap.Length <= 13 Then
            tenin1 = teninnhap
            tenin2 = ""
        Else
            Dim so_ky_tu As Integer = 13
            Dim i_dem As Integer = 0
            ' For "Ca phe sua da nong" (18 characters), index 13 is a space, so tenin1 becomes "Ca
            ' phe sua da" and tenin2 becomes "nong".
            For i As Integer = 0 To 5
                so_ky_tu = 13 - i_dem
                If kt = True Then
                    Dim ch As String = teninnhap.Substring(so_ky_tu, 1)
                    If ch = " " Then
                        tenin1 = teninnhap.Substring(0, so_ky_tu)
                        tenin2 = teninnhap.Substring(so_ky_tu + 1, teninnhap.Length - (tenin1.Length + 1))
                        kt = False
                    End If
                End If
                i_dem += 1
            Next
            ' With no space in that range, the name is cut at exactly 13 characters and tenin2
            ' holds the rest.
            If kt = True Then 'chưa có ký tự trống như trên, kí tự nối từ tên1 bằng tên 2
                tenin1 = teninnhap.Substring(0, 13)
                tenin2 = teninnhap.Substring(13, teninnhap.Length - tenin1.Length)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same backward scan for K80 at 19 characters, checking indices 19 down to 12. Length is above
    ''' 19 here, so index 19 always exists.
    ''' </summary>
    Private Sub check_tenin80(ByVal teninnhap As String)
        Dim kt As Boolean = True
        If teninnhap.Length <= 19 Then
            tenin1 = teninnhap
            tenin2 = ""
        Else
            Dim so_ky_tu As Integer = 19
            Dim i_dem As Integer = 0
            For i As Integer = 0 To 7
                so_ky_tu = 19 - i_dem
                If kt = True Then
                    Dim ch As String = teninnhap.Substring(so_ky_tu, 1)
                    If ch = " " Then
                        tenin1 = teninnhap.Substring(0, so_ky_tu)
                        tenin2 = teninnhap.Substring(so_ky_tu + 1, teninnhap.Length - (tenin1.Length + 1))
                        kt = False
                    End If
                End If
                i_dem += 1
            Next
            If kt = True Then 'chưa có ký tự trống như trên, kí tự nối từ tên1 bằng tên 2
                tenin1 = teninnhap.Substring(0, 19)
                tenin2 = teninnhap.Substring(19, teninnhap.Length - tenin1.Length)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The purge button is shown only for the cancelled-items view, index 1.
    ''' </summary>
    Private Sub cb_kind_mon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_kind_mon.SelectedIndexChanged
        If cb_kind_mon.SelectedIndex = 1 Then
            bt_delete_moncancel.Visible = True
        Else
            bt_delete_moncancel.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Asks for OK before the irreversible purge of cancelled-item history.
    ''' </summary>
    Private Sub bt_delete_moncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_delete_moncancel.Click
        If MsgBox("Bạn chắc chắn xóa sạch lịch sử món bị hủy này?", MsgBoxStyle.OkCancel, "Chú ý!") = MsgBoxResult.Ok Then
            delete_mon_cancel()
        End If
    End Sub
    ''' <summary>
    ''' Deletes cancelled-item rows for the company, limited by the date window and chain when those
    ''' boxes are checked. Unlike the search, the product filter is not applied here.
    ''' </summary>
    Private Sub delete_mon_cancel()
        Dim ti As Date = pi_1.Value.Date
        Dim ti2 As Date = pi_2.Value.Date
        ti = ti.AddHours(cb_gio1.Text)
        ti2 = ti2.AddHours(cb_gio2.Text + 1)
        Dim ti_query_start As String = Format(ti, "MM/dd/yyyy HH:mm:ss")
        Dim ti_query_end As String = Format(ti2, "MM/dd/yyyy HH:mm:ss")
        '-----
        Dim strsql As String = "Delete from mon_delete where ms_company=@ms_company"
        If cb_date.Checked = True Then
            strsql = strsql & " and datedelete >=@start"
            strsql = strsql & " and datedelete <@end"
        End If
        If cb_chuoi.Checked = True Then
            strsql = strsql & " and ms_chuoi =@ms_chuoi"
        End If
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        sqlCmd.CommandText = strsql
        sqlCmd.CommandType = CommandType.Text
        ' Clearing first matters because sqlCmd is a shared field and could still hold parameters
        ' from an earlier call.
        sqlCmd.Parameters.Clear()
        sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlCmd.Parameters.AddWithValue("@start", ti_query_start)
        sqlCmd.Parameters.AddWithValue("@end", ti_query_end)
        ' All four parameters are added whatever filters are active. The chain value is converted
        ' so that a Nothing selection becomes a string.
        sqlCmd.Parameters.AddWithValue("@ms_chuoi", Convert.ToString(combx_chuoi.SelectedValue))
        sqlCnn.Open()
        Dim i11 As Integer
        i11 = sqlCmd.ExecuteNonQuery()
        sqlCnn.Close()
        ' Zero deleted rows is reported as failure, even if the statement itself succeeded.
        If i11 > 0 Then
            MessageBox.Show("Xóa sạch lịch sử món bị hủy thành công!")
        Else
            MessageBox.Show("Xóa sạch lịch sử món bị hủy thất bại!")
        End If
    End Sub
    ''' <summary>
    ''' Reads the database server's clock and sets the default window to span one business day that
    ''' rolls over at 06:00.
    ''' </summary>
    Private Sub gettime_server_setday()
        Try
            sqlStr = "Select getdate()"
            sqlCnn = New SqlConnection(sqlconec)
            sqlCmd = New SqlCommand(sqlStr, sqlCnn)
            sqlCnn.Open()
            ti_sever = sqlCmd.ExecuteScalar
            ' From 06:00 onward, the end date is pushed to the next day. Before 06:00, the start
            ' date goes back one day, so the night still counts toward the previous day.
            If ti_sever.Hour >= 6 Then
                pi_2.Value = pi_1.Value.AddDays(1)
            Else
                pi_1.Value = pi_1.Value.AddDays(-1)
            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlCnn.Dispose()
            sqlCmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Turns any value into text and doubles single quotes, for example O'Hara becomes O''Hara, so
    ''' the value stays inside the quoted SQL literal it is placed in. Nothing becomes an empty
    ''' string.
    ''' </summary>
    Private Function sql_literal(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function
End Class
