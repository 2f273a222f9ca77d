' Part of a point-of-sale form: it fills a product menu grid, opens a new bill for the chosen
' table position, adds menu items to that bill while deducting stock, and recomputes the bill
' total. Methods pass state through shared form fields rather than parameters: the connection,
' command, adapter and table `dt`, the number holders `sothuc1`–`sothuc4`, and labels such as
' `lbl_ms_ban_chon` (open bill id) and `lbl_ms_dong_menu_chon` (selected menu row index). The
' start button runs `mo_ban` and then `set_for_on`. Only after that is `bolen` true, so clicking a
' menu row adds the item to the bill. Each add ends by reloading the bill and running
' `tinh_tien_gio` and then `tinh_tong_tien`.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the given query and copies each result row into `grv_menu`. It selects the first item
    ''' and shows its picture, and colours stock levels when alerts are on. Any failure is only
    ''' reported in a message box.
    ''' </summary>
    Private Sub Load_menu(ByVal sql_val As String)
        sqlStr = sql_val
        Dim row As DataGridViewRow
        Dim i As Integer
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        ' The shared table is cleared before filling so rows from an earlier query are not mixed
        ' in.
        dt.Clear()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            grv_menu.Rows.Clear()
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    ' For N records only N-1 rows are added. The code relies on the grid still
                    ' holding one row after `Rows.Clear`, such as the user-add row, so the last
                    ' record is written into it.
                    If i <> dt.Rows.Count - 1 Then
                        grv_menu.Rows.Add()
                    End If

                    ' Price and wholesale price are read into numbers first, so they can be
                    ' re-shown with group separators in cells 6 and 7.
                    sothuc1 = Format(dt.Rows(i).Item("gia"), "")
                    sothuc2 = Format(dt.Rows(i).Item("giasi"), "")

                    grv_menu.Rows(i).Cells(0).Value = dt.Rows(i).Item("ms")
                    grv_menu.Rows(i).Cells(1).Value = dt.Rows(i).Item("name")
                    grv_menu.Rows(i).Cells(2).Value = dt.Rows(i).Item("images")
                    grv_menu.Rows(i).Cells(3).Value = dt.Rows(i).Item("code_hang")
                    grv_menu.Rows(i).Cells(4).Value = dt.Rows(i).Item("code")
                    grv_menu.Rows(i).Cells(5).Value = dt.Rows(i).Item("dvt")
                    grv_menu.Rows(i).Cells(6).Value = Format(sothuc1, "#,#")
                    grv_menu.Rows(i).Cells(7).Value = Format(sothuc2, "#,#")
                    grv_menu.Rows(i).Cells(8).Value = dt.Rows(i).Item("soluong")
                    grv_menu.Rows(i).Cells(9).Value = dt.Rows(i).Item("ct")
                    ' Stock colouring applies only to items whose `ct` is not "1". Items with `ct`
                    ' = "1" have their stock tracked through ingredients in `add_mon_to_ban`.
                    ' Quantities above `alert_hight` turn green and those below `alert_low` turn
                    ' red. Values in between, or equal to either bound, keep the default colour.
                    If bole_alert = True And dt.Rows(i).Item("ct").ToString <> "1" Then
                        sothuc1 = Format(dt.Rows(i).Item("soluong"), "")
                        Select Case sothuc1
                            Case Is > alert_hight
                                grv_menu.Rows(i).DefaultCellStyle.ForeColor = Color.Green
                            Case Is < alert_low
                                grv_menu.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                        End Select
                    End If
                Next
                ' The first row becomes the current selection, so the picture box,
                ' `lbl_ms_mon_chon` and row index 0 always describe row 0 after a reload.
                If FileIO.FileSystem.FileExists(grv_menu.Rows(0).Cells(2).Value.ToString) Then
                    PictureBox1.Load(grv_menu.Rows(0).Cells(2).Value.ToString)
                    PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
                Else
                    PictureBox1.ImageLocation = ""
                End If
                lbl_ms_mon_chon.Text = grv_menu.Rows(0).Cells(0).Value.ToString
                lbl_ms_dong_menu_chon.Text = 0
            End If
            ' Every row, including the trailing one, is set to a fixed height of 45 pixels.
            If grv_menu.RowCount > 0 Then
                For i = 0 To grv_menu.RowCount - 1
                    row = grv_menu.Rows(i)
                    row.Height = 45
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Records the clicked warehouse group's name and id, then reloads the menu for it. A row with
    ''' an empty id is ignored, and any exception (such as no current row) is silently swallowed.
    ''' </summary>
    Private Sub grv_menu_nhom_kho_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grv_menu_nhom_kho.MouseClick
        Try
            Dim i As Integer
            i = grv_menu_nhom_kho.CurrentRow.Index
            If grv_menu_nhom_kho.Rows(i).Cells(0).Value.ToString <> "" Then
                lbl_name_nhom_kho.Text = grv_menu_nhom_kho.Rows(i).Cells(1).Value.ToString
                lbl_ms_nhom_kho.Text = grv_menu_nhom_kho.Rows(i).Cells(0).Value.ToString
                Load_menu_nhom_kho_click_fast()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the warehouse-group click: it stores the group's name and id, then reloads
    ''' the menu for that group. Errors are ignored.
    ''' </summary>
    Private Sub grv_menu_nhom_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grv_menu_nhom.MouseClick
        Try
            Dim i As Integer
            i = grv_menu_nhom.CurrentRow.Index
            If grv_menu_nhom.Rows(i).Cells(0).Value.ToString <> "" Then
                lbl_name_nhom.Text = grv_menu_nhom.Rows(i).Cells(1).Value.ToString
                lbl_ms_nhom.Text = grv_menu_nhom.Rows(i).Cells(0).Value.ToString
                Load_menu_nhom_click_fast()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Menu clicks only take effect while a table is open (`bolen` set by `set_for_on`). The
    ''' clicked row becomes the selected item, its picture is shown, and one unit is added to the
    ''' bill at once.
    ''' </summary>
    Private Sub grv_menu_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grv_menu.MouseClick
        If bolen = True Then
            Try
                Dim i As Integer
                i = grv_menu.CurrentRow.Index
                If grv_menu.Rows(i).Cells(0).Value.ToString <> "" Then
                    lbl_ms_mon_chon.Text = grv_menu.Rows(i).Cells(0).Value.ToString
                    lbl_ms_dong_menu_chon.Text = i
                    If FileIO.FileSystem.FileExists(grv_menu.Rows(i).Cells(2).Value.ToString) Then
                        PictureBox1.Load(grv_menu.Rows(i).Cells(2).Value.ToString)
                        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
                    Else
                        PictureBox1.ImageLocation = ""
                    End If
                    sl_mon_goi_thuc = 1
                    add_mon_to_ban()
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' `lbl_ms_ban_chon` is cleared before `mo_ban`, so a non-empty value afterwards means the bill
    ''' row was inserted and found again. Only then is the UI switched on. The prepaid amount is
    ''' reset to 0 because `mo_ban` writes it into the new bill.
    ''' </summary>
    Private Sub bt_batdau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_batdau.Click
        If check_limit_used() = True Then
            tien_tratruoc = 0
            lbl_ms_ban_chon.Text = ""
            mo_ban()
            If lbl_ms_ban_chon.Text <> "" Then
                set_for_on()
            End If
            If bolen_review = True Then
                bolen_review = False
                lock_reviewer_text()
            End If
        Else
            ' When the usage limit check fails, no bill is opened. The user is told to contact the
            ' vendor, and a web page is opened in the default browser.
            MsgBox("Vui lòng liên hệ nhà sản xuất để gian hạn !", MsgBoxStyle.Information, "Tài khoản đã hết hạn dùng !")
            Process.Start("http://www.nha-san-xuat.example")
        End If
    End Sub

    ''' <summary>
    ''' Inserts a new open bill (`trangthai` 1) for table position `vitri`, with every money column
    ''' set to 0 and the prepaid amount taken from `tien_tratruoc`. The start and end times come
    ''' from the server clock. It then reads back the open bill for the same position, company and
    ''' chain to learn its generated `ms` and start time.
    ''' </summary>
    Private Sub mo_ban()
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            Dim ex As Integer
            sqlStr = "Insert into bill1 (name_ban,nv,tien,tien_gio,tien_phuthu,tien_giamgia,tien_tratruoc,tongtien,trangthai,batdau,ketthuc,ms_nv,ms_company,vt_ban,ms_chuoi,chotca) "
            sqlStr = sqlStr & "Values(@name_ban," & _
                   "@nv,N'" & 0 & "',N'" & 0 & "',N'" & 0 & "',N'" & 0 & "',N'" & tien_tratruoc & "',N'" & 0 & "',N'" & 1 & "',"
            sqlStr = sqlStr & "GetDate(),GetDate()," & _
                    "@ms_nv,@ms_company,N'" & vitri & "',@ms_chuoi,N'" & 0 & "')"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@name_ban", Me.lbl_banchon.Text)
            sqlCmd.Parameters.AddWithValue("@nv", Me.lbl_nguoi_quan_ly.Text)
            sqlCmd.Parameters.AddWithValue("@ms_nv", Form1.tx_ms_login.Text)
            sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlCmd.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            sqlCnn.Open()
            ex = sqlCmd.ExecuteNonQuery()
            If ex > 0 Then
                ' If more than one open bill exists for this position, company and chain, the
                ' first returned row is used.
                sqlStr = "Select ms,vt_ban,trangthai,ms_company,ms_chuoi,batdau from bill1 where vt_ban = N'" & vitri & "' and trangthai = N'"
                sqlStr = sqlStr & "1" & "' and ms_company=@ms_company and ms_chuoi=@ms_chuoi"
                dt.Clear()
                sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
                sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
                sqlAdap.Fill(dt)
                If dt.Rows.Count > 0 Then
                    lbl_ms_ban_chon.Text = dt.Rows(0).Item("ms").ToString
                    ' The end time starts equal to the start time, so a time charge computed right
                    ' away covers zero duration.
                    ti_batdau = dt.Rows(0).Item("batdau")
                    ti_ketthuc = dt.Rows(0).Item("batdau")
                    lbl_gio_batdau.Text = ti_batdau.ToString("HH:mm:ss") & " - " & Format(ti_batdau, "dd/MM/yyyy")
                    bolen_billhuy = "0"
                End If
            Else
                'du lieu khong dung
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Enables the bill buttons once a table is open. The cancel-bill button is always enabled when
    ''' `tx_cancelbill` is "1". When it is "0", the button is enabled unless `bolen_billhuy` is "1".
    ''' Any other value disables it.
    ''' </summary>
    Private Sub set_for_on()
        bolen = True
        tamtinh_bolen = 0
        bt_batdau.Enabled = False
        If Form1.tx_cancelbill.Text = "1" Then
            bt_huyban.Enabled = True
        ElseIf Form1.tx_cancelbill.Text = "0" And bolen_billhuy <> "1" Then
            bt_huyban.Enabled = True
        Else
            bt_huyban.Enabled = False
        End If
        bt_ketthuc.Enabled = True
        bt_add_mon.Enabled = True
        bt_chuyen_ban.Enabled = True
        bt_gop_ban.Enabled = True
        bt_tach_ban.Enabled = True
        bt_hattiep.Visible = False
        bt_dat_sl.Enabled = True
        bt_them_sl.Enabled = True
        bt_giam_sl.Enabled = True
        bt_remove_mon_bill.Enabled = True
        bt_xuat_phieu_in.Enabled = True
        bt_tong_tien.Enabled = True
        bat_sang_ban(lbl_vi_tri_ban.Text.ToString)
    End Sub

    ''' <summary>
    ''' The toolbar button adds the currently selected menu item with quantity 1, just as a menu
    ''' click does.
    ''' </summary>
    Private Sub bt_add_mon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add_mon.Click
        sl_mon_goi_thuc = 1
        add_mon_to_ban()
    End Sub

    ''' <summary>
    ''' Adds the selected menu row to the open bill as a new detail line with quantity 1 and total
    ''' equal to its price. It lowers stock, appends the line to `gr_menu_goi`, and then refreshes
    ''' the bill and totals. An item whose name is already on the bill is refused, and the user is
    ''' told to change its quantity instead.
    ''' </summary>
    Private Sub add_mon_to_ban()
        check_add_mon()
        If bolen_check_add_mon = True Then
            MessageBox.Show("Đã có trong danh sách gọi . Vui lòng chọn món khác hoặc thay đổi số lượng!")
        Else
            sqlCnn = New SqlConnection(sqlconec)
            sqlCmd.Connection = sqlCnn
            Try
                Dim ex, i As Integer
                Dim sl_nl As Double
                ' Cell 6 holds the price with group separators, so it is converted back to a
                ' number. An empty cell counts as price 0.
                If grv_menu.Rows(lbl_ms_dong_menu_chon.Text).Cells(6).Value.ToString <> "" Then
                    sothuc1 = Format(grv_menu.Rows(lbl_ms_dong_menu_chon.Text).Cells(6).Value, "")
                Else
                    sothuc1 = 0
                End If
                sqlStr = "Insert into bill_detail1 (ms_ban,mon,dvt,dongia,soluong,tonggia,images_billdetail,ms_mon,ct) "
                sqlStr = sqlStr & "Values(@ms_ban,@mon,"
                sqlStr = sqlStr & "@dvt,"
                sqlStr = sqlStr & "N'" & sothuc1 & "',"
                sqlStr = sqlStr & "N'" & 1 & "',"
                sqlStr = sqlStr & "N'" & sothuc1 & "',"
                sqlStr = sqlStr & "@images_billdetail,"
                sqlStr = sqlStr & "@ms_mon,"
                sqlStr = sqlStr & "@ct)"
                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                sqlCmd.Parameters.Clear()
                sqlCmd.Parameters.AddWithValue("@ms_ban", lbl_ms_ban_chon.Text)
                sqlCmd.Parameters.AddWithValue("@mon", grv_menu.Rows(lbl_ms_dong_menu_chon.Text).Cells(1).Value.ToString)
                sqlCmd.Parameters.AddWithValue("@dvt", grv_menu.Rows(lbl_ms_dong_menu_chon.Text).Cells(5).Value.ToString)
                sqlCmd.Parameters.AddWithValue("@images_billdetail", grv_menu.Rows(lbl_ms_dong_menu_chon.Text).Cells(2).Value.ToString)
                sqlCmd.Parameters.AddWithValue("@ms_mon", lbl_ms_mon_chon.Text)
                sqlCmd.Parameters.AddWithValue("@ct", grv_menu.Rows(lbl_ms_dong_menu_chon.Text).Cells(9).Value.ToString)
                sqlCnn.Open()
                ex = sqlCmd.ExecuteNonQuery()
                If ex > 0 Then

                    ' Stock is only adjusted after the detail insert reports at least one affected
                    ' row. Items with `ct` = "1" deduct from `nguyenlieu` through their `congthuc`
                    ' recipe rows. Other items deduct `sl_mon_goi_thuc` from their own `hang` row.
                    If grv_menu.Rows(lbl_ms_dong_menu_chon.Text).Cells(9).Value.ToString = "1" Then
                        sqlStr = "Select mshang,msnl,soluongnl from congthuc where mshang = @mshang"
                        dt.Clear()
                        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
                        sqlAdap.SelectCommand.Parameters.AddWithValue("@mshang", lbl_ms_mon_chon.Text)
                        sqlAdap.Fill(dt)
                        If dt.Rows.Count > 0 Then
                            ' Each recipe row lowers its ingredient `msnl` by `soluongnl` once.
                            ' For example, a recipe with rows (A, 0.2) and (B, 1) lowers A by 0.2
                            ' and B by 1 for each add.
                            For i = 0 To dt.Rows.Count - 1
                                ' sl_nl holds ingredient quantities, so sothuc1 keeps the item
                                ' price read above.
                                sl_nl = Format(dt.Rows(i).Item("soluongnl").ToString, "")
                                sqlStr = "Update nguyenlieu set soluong = soluong - (@sl)" & _
                                " where ms=@ms"
                                sqlCmd.CommandText = sqlStr
                                sqlCmd.CommandType = CommandType.Text
                                sqlCmd.Parameters.Clear()
                                sqlCmd.Parameters.AddWithValue("@sl", sl_nl)
                                sqlCmd.Parameters.AddWithValue("@ms", dt.Rows(i).Item("msnl").ToString)
                                ex = sqlCmd.ExecuteNonQuery()
                            Next
                        End If
                    Else
                        sqlStr = "Update hang set soluong = soluong - (" & sl_mon_goi_thuc & ")" & _
                               " where ms=@ms"
                        sqlCmd.CommandText = sqlStr
                        sqlCmd.CommandType = CommandType.Text
                        sqlCmd.Parameters.Clear()
                        sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_mon_chon.Text)
                        ex = sqlCmd.ExecuteNonQuery()
                    End If
                    ' After `Rows.Add`, the new line sits at `Count - 2` because the last grid row
                    ' is the trailing user-add row. Cell 0 gets a 1-based ordinal, so a bill with
                    ' one item shows 1.
                    gr_menu_goi.Rows.Add()
                    gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(0).Value = gr_menu_goi.Rows.Count - 1
                    gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(2).Value = lbl_ms_ban_chon.Text
                    gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(3).Value = grv_menu.Rows(lbl_ms_dong_menu_chon.Text).Cells(1).Value.ToString
                    gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(4).Value = grv_menu.Rows(lbl_ms_dong_menu_chon.Text).Cells(5).Value.ToString
                    ' Prices above 999 are shown with group separators, for example 25000 as
                    ' "25,000". Smaller prices are shown as plain numbers.
                    If sothuc1 > 999 Then
                        gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(5).Value = Format(sothuc1, "#,#")
                        gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(7).Value = Format(sothuc1, "#,#")
                    Else
                        gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(5).Value = sothuc1
                        gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(7).Value = sothuc1
                    End If
                    gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(6).Value = "1"
                    gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(8).Value = lbl_ms_mon_chon.Text
                    gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(9).Value = grv_menu.Rows(lbl_ms_dong_menu_chon.Text).Cells(9).Value.ToString
                    ' The order matters: the bill is reloaded first, then the time charge is
                    ' computed, and only then the grand total, which reads the time-charge box.
                    Load_bill_ban()
                    tinh_tien_gio()
                    tinh_tong_tien()
                    ' The new line becomes the current bill line, so later quantity changes act on
                    ' it.
                    ex = gr_menu_goi.Rows.Count - 2
                    lbl_row_bill.Text = ex
                    lbl_mon_change.Text = gr_menu_goi.Rows(ex).Cells(3).Value.ToString
                    lbl_ms_mon_chon_ban.Text = gr_menu_goi.Rows(ex).Cells(8).Value.ToString
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                sqlCnn.Close()
                sqlCmd.Dispose()
                sqlAdap.Dispose()
                dt.Dispose()
                sqlCnn.Dispose()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Sets `bolen_check_add_mon` when the selected menu item's name matches the name in cell 3 of
    ''' any ordered line. The trailing user-add row at `Count - 1` is skipped. A grid holding only
    ''' that row means nothing has been ordered yet.
    ''' </summary>
    Private Sub check_add_mon()
        bolen_check_add_mon = False
        If gr_menu_goi.Rows.Count > 1 Then
            Dim i As Integer
            For i = 0 To gr_menu_goi.Rows.Count - 2
                If grv_menu.Rows(lbl_ms_dong_menu_chon.Text).Cells(1).Value.ToString = gr_menu_goi.Rows(i).Cells(3).Value.ToString And bolen_check_add_mon = False Then
                    bolen_check_add_mon = True
                End If
            Next
        Else
            bolen_check_add_mon = False
        End If
    End Sub

    ''' <summary>
    ''' Shows a provisional bill. It sets the provisional titles, recomputes the charges, and prints
    ''' only if `tamtinh_luu` reports the save succeeded.
    ''' </summary>
    Private Sub bt_tong_tien_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_tong_tien.Click
        If bolen = True Then
            title_bill = "PHIẾU TẠM TÍNH"
            title_tongtien = "Tổng tiền TẠM TÍNH"
            tinh_tien_gio()
            tinh_tong_tien()
            If tamtinh_luu() = True Then
                in_bill()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Computes total = menu + time charge + surcharge − discount − prepaid from the text boxes,
    ''' and re-shows each input with group separators. A box is only read when its text is longer
    ''' than three characters, so entries such as "500" count as 0.
    ''' </summary>
    Private Sub tinh_tong_tien()
        sothuc1 = 0
        sothuc2 = 0
        sothuc3 = 0
        tien_tratruoc = 0
        sothuc4 = 0
        tong4 = 0
        tong5 = 0
        If tx_tien_thuc_don.Text.Length > 3 Then
            sothuc1 = Format(tx_tien_thuc_don.Text, "")
        End If
        If tx_tien_gio.Text.Length > 3 Then
            sothuc2 = Format(tx_tien_gio.Text, "")
            tx_tien_gio.Text = Format(sothuc2, "#,#")
        End If

        If tx_phu_thu.Text.Length > 3 Then
            sothuc3 = Format(tx_phu_thu.Text, "")
            tx_phu_thu.Text = Format(sothuc3, "#,#")
        End If
        If tx_tra_truoc.Text.Length > 3 Then
            tien_tratruoc = Format(tx_tra_truoc.Text, "")
            tx_tra_truoc.Text = Format(tien_tratruoc, "#,#")
        End If
        ' A percentage promotion `gt_km` applies to the time charge only and overrides any typed
        ' discount. For example, a time charge of 50,000 with `gt_km` 10 gives a discount of
        ' 5,000.
        If gt_km > 0 Then

            sothuc4 = sothuc2 * gt_km / 100
            tx_tien_giam.Text = Format(sothuc4, "#,#")
        Else
            If tx_tien_giam.Text.Length > 3 Then
                sothuc4 = Format(tx_tien_giam.Text, "")
                tx_tien_giam.Text = Format(sothuc4, "#,#")
            End If
        End If
        ' Example: menu 120,000 + time 50,000 + surcharge 0 − discount 5,000 = 165,000. With
        ' 20,000 prepaid, 145,000 is shown.
        tong4 = sothuc1 + sothuc2 + sothuc3 - sothuc4
        tong5 = tong4 - tien_tratruoc
        ' Totals of 999 or less, including zero or negative results, are shown without formatting.
        If tong5 > 999 Then
            tx_tong_tien.Text = Format(tong5, "#,#")
        Else
            tx_tong_tien.Text = tong5
        End If
    End Sub

End Class
