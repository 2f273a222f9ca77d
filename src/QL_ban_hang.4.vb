' Lists the current business day's bills in grv_bill with a total row, opens a chosen bill for
' read-only review, reads stock-alert limits and fills the income/expense grid. Every loader
' builds or reads its SQL text, fills a DataTable through the shared sqlCnn and sqlAdap fields,
' and then copies the rows into a grid or text boxes. The query text for bills and for
' income/expense is kept in label captions, and each loader runs it from there. Several timer
' ticks stop their own timer and then call a loader, so each load runs once per timer start. The
' menu handlers open other forms, or bring them back if they are already shown.
Imports System.Data.SqlClient

Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Image
Imports System.Drawing
Imports System.Linq
Imports System.Text.Encoding

Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Partial Public Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks the database server for the current time, so the bill window follows the server clock
    ''' and not the workstation clock. It then lists bills from 06:00 on one day up to 06:00 on the
    ''' next. Afterwards it totals the list through tong_bill.
    ''' </summary>
    Private Sub Load_bill()
        Try
            sqlStr = "Select getdate()"
            sqlCnn = New SqlConnection(sqlconec)
            sqlCmd = New SqlCommand(sqlStr, sqlCnn)
            sqlCnn.Open()
            ti_sever = CDate(sqlCmd.ExecuteScalar)

            ' Both branches build the same business-day window. At 14:30 on day D, the window is
            ' batdau >= D 06:00 and < D+1 06:00. At 02:00 on day D+1, it is < D+1 06:00 and >= D
            ' 06:00, so the bills stay on the previous business day until 06:00.
            If ti_sever.Hour >= 6 Then 'view trong ngày từ 6h -> 6h 
                chuoi_date_bill = " batdau >='" & Format(ti_sever, "MM/dd/yyyy") & " 06:00:00'"
                ' ti_sever is overwritten here, so after this block it holds the window's other
                ' boundary and no longer holds the current server time.
                ti_sever = ti_sever.AddDays(1)
                chuoi_date_bill = chuoi_date_bill & " and batdau <'" & Format(ti_sever, "MM/dd/yyyy") & " 06:00:00' "
            Else
                chuoi_date_bill = " batdau <'" & Format(ti_sever, "MM/dd/yyyy") & " 06:00:00'"
                ti_sever = ti_sever.AddDays(-1)
                chuoi_date_bill = chuoi_date_bill & " and batdau >='" & Format(ti_sever, "MM/dd/yyyy") & " 06:00:00' "
            End If

            ' When tx_xem_bill is "0", only bills with the logged-in user's ms_nv are listed. Any
            ' other value lists every staff member's bills in the window.
            If Form1.tx_xem_bill.Text = "0" Then
                ' Single quotes in the user-supplied values are doubled so each value stays inside
                ' its SQL string literal. The filter billhuy <> 2 leaves out bills with status 2.
                lbl_query_bill.Text = "Select * from bill1 where ms_company=N'" & Form1.tx_ms_company.Text.Replace("'", "''") & "'"
                lbl_query_bill.Text &= " and" & chuoi_date_bill
                lbl_query_bill.Text &= " and ms_chuoi=N'" & Form1.tx_ms_chuoi.Text.Replace("'", "''") & "' and billhuy <>2"
                ' The 6h window above is the only date limit, so bills from both sides of
                ' midnight inside it are listed.
                lbl_query_bill.Text &= " and ms_nv ='" & Form1.tx_ms_login.Text.Replace("'", "''") & "' order by ms desc"
            Else
                lbl_query_bill.Text = "Select * from bill1 where ms_company=N'" & Form1.tx_ms_company.Text.Replace("'", "''") & "'"
                lbl_query_bill.Text &= " and" & chuoi_date_bill
                lbl_query_bill.Text &= " and ms_chuoi=N'" & Form1.tx_ms_chuoi.Text.Replace("'", "''") & "' and billhuy <>2"
                lbl_query_bill.Text &= " order by ms desc"
                'load toàn bộ nhân viên trong ngày
            End If

            ' The query is read back from the label caption, so the caption always holds the SQL
            ' that was last run.
            sqlStr = lbl_query_bill.Text
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)

            ' Grid rows are added by index, so row i of the grid lines up with row i of dt only
            ' because the grid is cleared first.
            grv_bill.Rows.Clear()
            Dim dt As New DataTable
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    grv_bill.Rows.Add()
                    ' Format with an empty pattern gives the value's general text, which is then
                    ' treated as a number in the comparisons below.
                    sothuc1 = Format(dt.Rows(i).Item("tien"), "")
                    sothuc2 = Format(dt.Rows(i).Item("tien_gio"), "")
                    sothuc3 = Format(dt.Rows(i).Item("tien_phuthu"), "")
                    sothuc4 = Format(dt.Rows(i).Item("tien_giamgia"), "")
                    tien_tratruoc = Format(dt.Rows(i).Item("tien_tratruoc"), "")
                    tong4 = Format(dt.Rows(i).Item("tongtien"), "")

                    grv_bill.Rows(i).Cells(0).Value = dt.Rows(i).Item("ms")
                    grv_bill.Rows(i).Cells(1).Value = dt.Rows(i).Item("name_ban")
                    grv_bill.Rows(i).Cells(2).Value = dt.Rows(i).Item("nv")
                    ' Amounts above 999 get thousands grouping, so 1500000 shows as 1,500,000 (the
                    ' separator depends on the culture). Smaller amounts are shown as they are,
                    ' because the "#,#" pattern turns 0 into an empty string.
                    If sothuc1 > 999 Then
                        grv_bill.Rows(i).Cells(3).Value = Format(sothuc1, "#,#")
                    Else
                        grv_bill.Rows(i).Cells(3).Value = sothuc1
                    End If
                    If sothuc2 > 999 Then
                        grv_bill.Rows(i).Cells(4).Value = Format(sothuc2, "#,#")
                    Else
                        grv_bill.Rows(i).Cells(4).Value = sothuc2
                    End If
                    If sothuc3 > 999 Then
                        grv_bill.Rows(i).Cells(5).Value = Format(sothuc3, "#,#")
                    Else
                        grv_bill.Rows(i).Cells(5).Value = sothuc3
                    End If
                    If sothuc4 > 999 Then
                        grv_bill.Rows(i).Cells(6).Value = Format(sothuc4, "#,#")
                    Else
                        grv_bill.Rows(i).Cells(6).Value = sothuc4
                    End If
                    If tien_tratruoc > 999 Then
                        grv_bill.Rows(i).Cells(7).Value = Format(tien_tratruoc, "#,#")
                    Else
                        grv_bill.Rows(i).Cells(7).Value = tien_tratruoc
                    End If

                    If tong4 > 999 Then
                        grv_bill.Rows(i).Cells(8).Value = Format(tong4, "#,#")
                    Else
                        grv_bill.Rows(i).Cells(8).Value = tong4
                    End If

                    ' The start time is shown with the time first and then the date. The end time
                    ' below gets the same layout from a single format pattern.
                    Dim ngay_bd As Date = dt.Rows(i).Item("batdau")
                    grv_bill.Rows(i).Cells(9).Value = ngay_bd.ToString("HH:mm:ss") & " - " & Format(ngay_bd, "dd/MM/yyyy")
                    Dim ngay_kt As Date = dt.Rows(i).Item("ketthuc")
                    grv_bill.Rows(i).Cells(10).Value = Format(ngay_kt, "HH:mm:ss - dd/MM/yyyy")
                Next
                ' The total is written only when at least one bill was found. With an empty result
                ' the grid keeps no total.
                tong_bill()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Adds up column 8 (tongtien) of every grid row except the last one and writes the sum into
    ''' the last row. Rows with a blank ms cell are skipped. It reuses the shared sothuc1 field as
    ''' the running sum, which is safe here because Load_bill calls it only after its own row loop
    ''' has finished.
    ''' </summary>
    Private Sub tong_bill()

        sothuc1 = 0
        sothuc2 = 0
        sothuc3 = 0

        ' The loop stops at Count - 2, so the last row, which is the total row, is never added
        ' into its own sum.
        For i3 = 0 To grv_bill.Rows.Count - 2
            If (grv_bill.Rows(i3).Cells(0).FormattedValue) <> "" Then
                If grv_bill.Rows(i3).Cells(8).Value.ToString <> "" Then
                    ' The cell holds the text that Load_bill displayed, possibly with grouping,
                    ' and it is parsed back into a number here. For example, 1,200 and 800 give
                    ' sothuc1 = 2000, shown as 2,000.
                    tong1 = Format(grv_bill.Rows(i3).Cells(8).Value.ToString, "")
                    sothuc1 = sothuc1 + tong1
                End If
            End If
        Next
        If sothuc1 > 999 Then
            grv_bill.Rows(grv_bill.Rows.Count - 1).Cells(8).Value = Format(sothuc1, "#,#")
        Else
            grv_bill.Rows(grv_bill.Rows.Count - 1).Cells(8).Value = sothuc1
        End If
        ' The total is drawn in bold green Arial 13 so it stands out from the bill rows.
        grv_bill.Rows(grv_bill.Rows.Count - 1).Cells(8).Style.Font = New Font("Arial", 13, FontStyle.Bold)
        grv_bill.Rows(grv_bill.Rows.Count - 1).Cells(8).Style.ForeColor = Color.Green
    End Sub
    ''' <summary>
    ''' The timer is stopped before loading, so the menu-group load runs once per timer start and
    ''' not on every interval.
    ''' </summary>
    Private Sub ti_load_nhom_Tick(sender As Object, e As EventArgs) Handles ti_load_nhom.Tick
        ti_load_nhom.Stop()
        Load_nhom_menu()
    End Sub

    Private Sub ti_load_bill_Tick(sender As Object, e As EventArgs) Handles ti_load_bill.Tick
        ti_load_bill.Stop()
        Load_bill()
    End Sub
    ''' <summary>
    ''' Shows the form if it is hidden; if it is already visible, it is restored from minimized and
    ''' focused so no second copy is opened. The other menu handlers follow the same pattern.
    ''' </summary>
    Private Sub mm_info_account_Click(sender As Object, e As EventArgs) Handles mm_info_account.Click
        If Info_account.Visible = False Then
            Info_account.Show()
        Else
            Info_account.WindowState = FormWindowState.Normal
            Info_account.Focus()
        End If
    End Sub

    Private Sub mm_taikhoan_phanquyen_Click(sender As Object, e As EventArgs) Handles mm_taikhoan_phanquyen.Click
        If Person_admin.Visible = False Then
            Person_admin.Show()
        Else
            Person_admin.WindowState = FormWindowState.Normal
            Person_admin.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Unlike the account and settings forms, the receipt and voucher forms hide this form before
    ''' they open.
    ''' </summary>
    Private Sub mm_bnbh_Click(sender As Object, e As EventArgs) Handles mm_bnbh.Click
        Me.Hide()
        If pr_bien_nhan_bao_hanh.Visible = False Then
            pr_bien_nhan_bao_hanh.Show()
        Else
            pr_bien_nhan_bao_hanh.WindowState = FormWindowState.Normal
            pr_bien_nhan_bao_hanh.Focus()
        End If
    End Sub
    Private Sub mm_psc_Click(sender As Object, e As EventArgs) Handles mm_psc.Click
        Me.Hide()
        If pr_sua_chua.Visible = False Then
            pr_sua_chua.Show()
        Else
            pr_sua_chua.WindowState = FormWindowState.Normal
            pr_sua_chua.Focus()
        End If
    End Sub
    Private Sub mm_pt_Click(sender As Object, e As EventArgs) Handles mm_pt.Click
        Me.Hide()
        If pr_phieu_thu.Visible = False Then
            pr_phieu_thu.Show()
        Else
            pr_phieu_thu.WindowState = FormWindowState.Normal
            pr_phieu_thu.Focus()
        End If
    End Sub
    Private Sub mm_pc_Click(sender As Object, e As EventArgs) Handles mm_pc.Click
        Me.Hide()
        If pr_phieu_chi.Visible = False Then
            pr_phieu_chi.Show()
        Else
            pr_phieu_chi.WindowState = FormWindowState.Normal
            pr_phieu_chi.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a bill row opens it for review. Rows with a blank ms, such as the total row,
    ''' are ignored. Users whose tx_admin_login is "4" only get lbl_ms_bill set and do not get the
    ''' review tab.
    ''' </summary>
    Private Sub grv_bill_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles grv_bill.MouseDoubleClick
        Try
            Dim vitri As Integer = grv_bill.CurrentRow.Index
            If Not grv_bill.Rows(vitri).Cells(0).Value.ToString = "" Then
                lbl_ms_bill.Text = grv_bill.Rows(vitri).Cells(0).Value.ToString
                If Form1.tx_admin_login.Text <> "4" Then
                    TabControl1.SelectedTab = TabPage4
                    view_ban()
                    Load_cus()

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads the bill whose ms matches lbl_ms_bill and shows its amounts and times on the review
    ''' tab. It disables every editing button and leaves only printing enabled. Load_bill_ban runs
    ''' after the Finally block, so the bill's items are reloaded even when this lookup fails or
    ''' finds nothing.
    ''' </summary>
    Private Sub view_ban()
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlStr = "Select top 1 * from bill1 where ms=N'" & lbl_ms_bill.Text.Replace("'", "''") & "'"
            ' dt is a shared field, so it is cleared first to keep rows from an earlier load out
            ' of this result.
            dt.Clear()

            sqlCnn.Open()
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then

                bolen = False
                lbl_ms_ban_chon.Text = dt.Rows(0).Item("ms").ToString()
                lbl_banchon.Text = "Xem lại " & dt.Rows(0).Item("name_ban").ToString()
                lbl_banchon2.Text = lbl_banchon.Text
                sothuc2 = Format(dt.Rows(0).Item("tien_gio").ToString(), "")
                sothuc3 = Format(dt.Rows(0).Item("tien_phuthu").ToString(), "")
                sothuc4 = Format(dt.Rows(0).Item("tien_giamgia").ToString(), "")

                tong5 = Format(dt.Rows(0).Item("tongtien").ToString(), "")
                If sothuc2 > 999 Then
                    tx_tien_gio.Text = Format(sothuc2, "#,#")
                Else
                    tx_tien_gio.Text = sothuc2
                End If
                If sothuc3 > 999 Then
                    tx_phu_thu.Text = Format(sothuc3, "#,#")
                Else
                    tx_phu_thu.Text = sothuc3
                End If
                If sothuc4 > 999 Then
                    tx_tien_giam.Text = Format(sothuc4, "#,#")
                Else
                    tx_tien_giam.Text = sothuc4
                End If

                ' kh_dua is the total in thousands; a tong5 of 125500 gives 125.5. Totals of 999
                ' or less set it to 0, and 0 is shown without a pattern so the box does not go
                ' blank.
                If tong5 > 999 Then
                    tx_tong_tien.Text = Format(tong5, "#,#")
                    kh_dua = tong5 / 1000
                Else
                    tx_tong_tien.Text = tong5
                    kh_dua = 0
                End If
                If kh_dua <> 0 Then
                    tx_kh_dua.Text = Format(kh_dua, "#,#.#")
                Else
                    tx_kh_dua.Text = kh_dua
                End If
                ' Change due is reset to 0 because a reviewed bill has no new payment entered.
                tx_thoi_lai.Text = "0"

                vitri = dt.Rows(0).Item("vt_ban").ToString()
                ti_batdau = dt.Rows(0).Item("batdau")
                lbl_gio_batdau.Text = ti_batdau.ToString("HH:mm:ss") & " - " & Format(ti_batdau, "dd/MM/yyyy")
                ti_ketthuc = dt.Rows(0).Item("ketthuc")
                lbl_gioketthuc.Text = ti_ketthuc.ToString("HH:mm:ss") & " - " & Format(ti_ketthuc, "dd/MM/yyyy")
                ' tinh_tien_gio runs after ti_batdau and ti_ketthuc are loaded from the bill, so
                ' it works on this bill's times.
                tinh_tien_gio()

                bt_batdau.Enabled = False
                bt_huyban.Enabled = False
                bt_ketthuc.Enabled = False
                bt_add_mon.Enabled = False
                bt_chuyen_ban.Enabled = False

                bt_gop_ban.Enabled = False
                bt_tach_ban.Enabled = False

                bt_dat_sl.Enabled = False
                bt_them_sl.Enabled = False
                bt_giam_sl.Enabled = False
                bt_remove_mon_bill.Enabled = False
                bt_xuat_phieu_in.Enabled = True
                bt_tong_tien.Enabled = False
                ' The bolen_review flag makes lock_reviewer_text run only on the first review and
                ' not on every later double-click.
                If bolen_review = False Then
                    bolen_review = True
                    lock_reviewer_text()
                End If

            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
        Load_bill_ban()

    End Sub
    Private Sub mm_thong_tin_cong_ty_Click(sender As Object, e As EventArgs) Handles mm_thong_tin_cong_ty.Click
        If Info_company.Visible = False Then
            Info_company.Show()
        Else
            Info_company.WindowState = FormWindowState.Normal
            Info_company.Focus()
        End If
    End Sub
    Private Sub mm_alert_sl_hang_Click(sender As Object, e As EventArgs) Handles mm_alert_sl_hang.Click
        If Set_alert_sl_hang.Visible = False Then
            Set_alert_sl_hang.Show()
        Else
            Set_alert_sl_hang.WindowState = FormWindowState.Normal
            Set_alert_sl_hang.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Reads the stock-alert settings for the current company and chain. A status of "0" turns
    ''' alerts off, and any other value turns them on. limit_full and limit_empty become the high
    ''' and low limits. When no row exists, the previous flag and limits are kept.
    ''' </summary>
    Private Sub load_alert()
        sqlStr = "Select top 1 * from limit_alert where ms_company=N'" & Form1.tx_ms_company.Text.Replace("'", "''") & "'"
        sqlStr &= " and ms_chuoi=N'" & Form1.tx_ms_chuoi.Text.Replace("'", "''") & "'"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                If dt.Rows(0).Item("status").ToString() = "0" Then
                    bole_alert = False
                Else
                    bole_alert = True
                End If
                alert_hight = Format(dt.Rows(0).Item("limit_full").ToString(), "")
                alert_low = Format(dt.Rows(0).Item("limit_empty").ToString(), "")

            End If

        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' load_alert runs first, so the alert flag and limits are current before the two fast menu
    ''' loads that follow.
    ''' </summary>
    Private Sub ti_alert_hang_Tick(sender As Object, e As EventArgs) Handles ti_alert_hang.Tick
        ti_alert_hang.Stop()
        load_alert()
        Load_menu_nhom_click_fast()
        Load_menu_nhom_kho_click_fast()
    End Sub

    ''' <summary>
    ''' Switches to TabPage2 before opening the bill search form.
    ''' </summary>
    Private Sub mm_tim_bill_Click(sender As Object, e As EventArgs) Handles mm_tim_bill.Click
        TabControl1.SelectedTab = TabPage2
        If Search_bill.Visible = False Then
            Search_bill.Show()
        Else
            Search_bill.WindowState = FormWindowState.Normal
            Search_bill.Focus()
        End If
    End Sub

    Private Sub mm_vip_Click(sender As Object, e As EventArgs) Handles mm_vip.Click
        If Vip_cus.Visible = False Then
            Vip_cus.Show()
        Else
            Vip_cus.WindowState = FormWindowState.Normal
            Vip_cus.Focus()
        End If
    End Sub

    Private Sub mm_print_Click(sender As Object, e As EventArgs) Handles mm_print.Click
        If Set_print.Visible = False Then
            Set_print.Show()
        Else
            Set_print.WindowState = FormWindowState.Normal
            Set_print.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Runs the SQL stored in lbl_query_thuchi and fills gr_thuchi with one row per receipt or
    ''' payment: quantities, prices, amounts, balance and kind. It then totals the grid through
    ''' tong_thuchi. The local ti_batdau hides the form-level field of the same name, so the review
    ''' times are left untouched.
    ''' </summary>
    Private Sub Load_thuchi()
        Dim ti_batdau As Date
        Dim slthu As Double = 0
        Dim giathu As Double = 0
        Dim tongthu As Double = 0
        Dim slchi As Double = 0
        Dim giachi As Double = 0
        Dim tongchi As Double = 0
        Dim conlai As Double = 0
        sqlStr = lbl_query_thuchi.Text
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        gr_thuchi.Rows.Clear()
        ' The shared dt is cleared so that rows from an earlier query are not copied again.
        dt.Clear()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    gr_thuchi.Rows.Add()
                    slthu = Format(dt.Rows(i).Item("thu_sl"), "")
                    giathu = Format(dt.Rows(i).Item("thu_gia"), "")
                    tongthu = Format(dt.Rows(i).Item("thu_thanhtien"), "")
                    slchi = Format(dt.Rows(i).Item("chi_sl"), "")
                    giachi = Format(dt.Rows(i).Item("chi_gia"), "")
                    tongchi = Format(dt.Rows(i).Item("chi_thanhtien"), "")
                    conlai = Format(dt.Rows(i).Item("ton"), "")
                    gr_thuchi.Rows(i).Cells(0).Value = dt.Rows(i).Item("ms")
                    ti_batdau = dt.Rows(i).Item("thoigian")
                    gr_thuchi.Rows(i).Cells(1).Value = Format(ti_batdau, "dd/MM/yyyy")
                    gr_thuchi.Rows(i).Cells(2).Value = dt.Rows(i).Item("diengiai")
                    ' Quantities are shown without grouping; only prices, amounts and the balance
                    ' are grouped.
                    gr_thuchi.Rows(i).Cells(3).Value = slthu
                    If giathu > 999 Then
                        gr_thuchi.Rows(i).Cells(4).Value = Format(giathu, "#,#")
                    Else
                        gr_thuchi.Rows(i).Cells(4).Value = giathu
                    End If
                    If tongthu > 999 Then
                        gr_thuchi.Rows(i).Cells(5).Value = Format(tongthu, "#,#")
                    Else
                        gr_thuchi.Rows(i).Cells(5).Value = tongthu
                    End If
                    gr_thuchi.Rows(i).Cells(6).Value = slchi
                    If giachi > 999 Then
                        gr_thuchi.Rows(i).Cells(7).Value = Format(giachi, "#,#")
                    Else
                        gr_thuchi.Rows(i).Cells(7).Value = giachi
                    End If
                    If tongchi > 999 Then
                        gr_thuchi.Rows(i).Cells(8).Value = Format(tongchi, "#,#")
                    Else
                        gr_thuchi.Rows(i).Cells(8).Value = tongchi
                    End If
                    ' The balance can be negative, so both limits are tested; -2500 shows as
                    ' -2,500. Values between -999 and 999 are shown raw, because "#,#" would turn
                    ' 0 into an empty string.
                    If conlai > 999 Or conlai < -999 Then
                        gr_thuchi.Rows(i).Cells(9).Value = Format(conlai, "#,#")
                    Else
                        gr_thuchi.Rows(i).Cells(9).Value = conlai
                    End If
                    gr_thuchi.Rows(i).Cells(10).Value = dt.Rows(i).Item("kind")
                Next
                ' Totals are written only when rows were returned.
                tong_thuchi()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

End Class
