' Adjusts the quantity of a line on the selected table's bill, removes a line, and prints the
' payment slip. The quantity buttons place the new quantity, new line total and a signed change in
' shared fields, then update_bill_detail writes bill_detail1, can log reductions to mon_delete,
' and moves stock in hang or, for recipe items, in nguyenlieu. Removal follows the same path for
' the line's whole quantity, then deletes the grid row and selects another line. Both paths end by
' reloading the bill and recomputing the time charge and total. The selected row index, table code
' and item code are all read from labels, so every handler depends on those labels being set
' first.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Drawing.Printing
Imports System.Media
Imports System.Drawing.Imaging
Imports System.Data.OleDb
Partial Public Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses tong4 (new quantity), tong5 (new line total) and sl_mon_goi_thuc (signed change), all
    ''' of which the caller must set first. Stock is reduced by the signed change, so a positive
    ''' change consumes stock and a negative one returns it.
    ''' </summary>
    Private Sub update_bill_detail()
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        ' Any exception is caught and ignored, and no transaction wraps the statements, so
        ' whatever already ran stays applied.
        Try
            Dim i, j As Integer
            sqlStr = "Update bill_detail1 set soluong=@soluong,tonggia=@tonggia "
            sqlStr &= "where ms_ban=@ms_ban "
            sqlStr &= "and ms_mon=@ms_mon"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@soluong", tong4)
            sqlCmd.Parameters.AddWithValue("@tonggia", tong5)
            sqlCmd.Parameters.AddWithValue("@ms_ban", lbl_ms_ban_chon.Text)
            sqlCmd.Parameters.AddWithValue("@ms_mon", lbl_ms_mon_chon_ban.Text)
            sqlCnn.Open()
            i = sqlCmd.ExecuteNonQuery
            ' The grid, history and stock are touched only when a bill_detail1 row for this table
            ' and item matched; with no match nothing else happens.
            If i > 0 Then
                ' The "#,#.#" pattern renders zero as an empty string, so a zero quantity is
                ' stored as the raw number to keep it visible.
                If tong4 > 0 Then
                    gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(6).Value = Format(tong4, "#,#.#")
                Else
                    gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(6).Value = tong4
                End If
                ' Totals up to 999 need no grouping and are stored raw, which also keeps a zero
                ' visible; 12000 is shown as "12,000" with the culture's group separator.
                If tong5 > 999 Then
                    gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(7).Value = Format(tong5, "#,#")
                Else
                    gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(7).Value = tong5
                End If

                ' A reduction is logged only when both the Form1 setting and bolen_billhuy are "1"
                ' and the change is negative, meaning the quantity went down.
                If Form1.tx_savehistory.Text = "1" And bolen_billhuy = "1" Then
                    If sl_mon_goi_thuc < 0 Then
                        Dim dongia, sl_mon_goi_thuc1, tonggia1 As Double
                        ' The unit price comes from grid cell 5, and the change is made positive
                        ' before logging. For example, going from 5 to 3 at 20000 logs soluong 2
                        ' and tonggia 40000.
                        dongia = CDbl(Format(gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(5).Value.ToString, ""))
                        sl_mon_goi_thuc1 = -1 * sl_mon_goi_thuc
                        tonggia1 = dongia * sl_mon_goi_thuc1

                        sqlStr = "Insert into mon_delete (ms_ban,nameban,ms_mon,"
                        sqlStr &= "mon,dongia,soluong,tonggia,namenv,datedelete,ms_company,ms_chuoi) "

                        'lấy thông tin cần đưa vào hệ thống
                        sqlStr &= "Values(@ms_ban,"
                        sqlStr &= "@nameban,"
                        sqlStr &= "@ms_mon,"
                        sqlStr &= "@mon,"
                        sqlStr &= "@dongia,@soluong,@tonggia,"
                        sqlStr &= "@namenv,"
                        ' The deletion time comes from the database server's clock.
                        sqlStr &= "GetDate(),"
                        sqlStr &= "@ms_company,@ms_chuoi)"
                        sqlCmd.CommandText = sqlStr
                        sqlCmd.CommandType = CommandType.Text
                        sqlCmd.Parameters.Clear()
                        sqlCmd.Parameters.AddWithValue("@ms_ban", lbl_ms_ban_chon.Text)
                        sqlCmd.Parameters.AddWithValue("@nameban", lbl_banchon.Text)
                        sqlCmd.Parameters.AddWithValue("@ms_mon", lbl_ms_mon_chon_ban.Text)
                        sqlCmd.Parameters.AddWithValue("@mon", lbl_mon_change.Text)
                        sqlCmd.Parameters.AddWithValue("@dongia", CStr(dongia))
                        sqlCmd.Parameters.AddWithValue("@soluong", CStr(sl_mon_goi_thuc1))
                        sqlCmd.Parameters.AddWithValue("@tonggia", CStr(tonggia1))
                        sqlCmd.Parameters.AddWithValue("@namenv", lbl_nguoi_quan_ly.Text)
                        sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                        sqlCmd.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
                        i = sqlCmd.ExecuteNonQuery
                    End If
                End If
                '////xu ly nguyen lieu cua mon an/////
                If gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(9).Value.ToString = "1" Then
                    sqlStr = "Select mshang,msnl,soluongnl from congthuc where mshang = @mshang"
                    dt.Clear()
                    sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
                    sqlAdap.SelectCommand.Parameters.AddWithValue("@mshang", lbl_ms_mon_chon_ban.Text)
                    ' The adapter runs on the connection that is already open. dt is shared, so it
                    ' is cleared first to keep rows from an earlier fill from repeating.
                    sqlAdap.Fill(dt)
                    If dt.Rows.Count > 0 Then
                        For j = 0 To dt.Rows.Count - 1
                            sothuc1 = CDbl(Format(dt.Rows(j).Item("soluongnl").ToString, ""))
                            sqlStr = "Update nguyenlieu set soluong = soluong - (@soluong) where ms=@ms"
                            sqlCmd.CommandText = sqlStr
                            sqlCmd.CommandType = CommandType.Text
                            sqlCmd.Parameters.Clear()
                            ' Each ingredient drops by change × recipe amount. Adding 3 portions
                            ' whose recipe uses 0.2 subtracts 0.6, while a change of -2 adds 0.4
                            ' back.
                            sqlCmd.Parameters.AddWithValue("@soluong", sl_mon_goi_thuc * sothuc1)
                            sqlCmd.Parameters.AddWithValue("@ms", dt.Rows(j).Item("msnl").ToString)
                            i = sqlCmd.ExecuteNonQuery
                        Next
                    End If
                Else
                    'sql tru so luong cua giấy (hàng hóa)
                    sqlStr = "Update hang set soluong = soluong - (@soluong) where ms=@ms"
                    ' A non-recipe item reduces its own row in hang, keyed by the item code, by
                    ' the signed change.
                    sqlCmd.CommandText = sqlStr
                    sqlCmd.CommandType = CommandType.Text
                    sqlCmd.Parameters.Clear()
                    sqlCmd.Parameters.AddWithValue("@soluong", sl_mon_goi_thuc)
                    sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_mon_chon_ban.Text)
                    i = sqlCmd.ExecuteNonQuery
                End If
                ' Reloading the bill and recomputing the time charge and total keeps the displayed
                ' sums in line with the stored rows.
                Load_bill_ban()
                Call tinh_tien_gio()
                tinh_tong_tien()
            End If

        Catch ex As Exception
        Finally
            ' Closes and disposes the objects used in this call whether or not an error occurred.
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Adds the typed amount to the selected line. With unit price 20000, current quantity 2 and 3
    ''' typed, the change is 3, the new quantity 5, the total 100000, and 3 units of stock are
    ''' consumed.
    ''' </summary>
    Private Sub bt_them_sl_Click(sender As System.Object, e As System.EventArgs) Handles bt_them_sl.Click
        ' An empty box does nothing. Text that is not numeric makes CDbl throw, and that exception
        ' is swallowed.
        If tx_sl_them.Text <> "" Then
            Try
                sothuc1 = CDbl(Format(gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(5).Value.ToString, ""))
                sothuc2 = CDbl(Format(gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(6).Value.ToString, ""))
                sothuc3 = CDbl(Format(tx_sl_them.Text, ""))
                sl_mon_goi_thuc = sothuc3
                tong4 = sothuc2 + sothuc3
                tong5 = sothuc1 * tong4
                update_bill_detail()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub bt_giam_sl_Click(sender As System.Object, e As System.EventArgs) Handles bt_giam_sl.Click
        If tx_sl_them.Text <> "" Then
            Try
                sothuc1 = CDbl(Format(gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(5).Value.ToString, ""))
                sothuc2 = CDbl(Format(gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(6).Value.ToString, ""))
                sothuc3 = CDbl(Format(tx_sl_them.Text, ""))
                ' A reduction must leave more than zero, so typing the whole quantity or more
                ' exits without a change. Removing a line entirely goes through the remove button.
                If sothuc3 >= sothuc2 Then
                    Exit Sub
                End If
                ' A negative change makes update_bill_detail return the stock and log the
                ' reduction. For example, 5 minus 2 gives a change of -2 and a new quantity of 3.
                sl_mon_goi_thuc = -1 * sothuc3
                tong4 = sothuc2 - sothuc3
                tong5 = sothuc1 * tong4
                update_bill_detail()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub bt_remove_mon_bill_Click(sender As System.Object, e As System.EventArgs) Handles bt_remove_mon_bill.Click
        ' "0" in the item-code label means no line is selected. This handler sets it itself when
        ' no line is left to select.
        If lbl_ms_mon_chon_ban.Text = "0" Then
            Exit Sub
        End If
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            Dim i, j As Integer
            ' The quantity is read before the delete, because the grid row is removed later and
            ' this value drives both the history record and the stock return.
            sl_mon_goi_thuc = CDbl(Format(gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(6).Value.ToString, ""))
            sqlStr = "Delete from bill_detail1 where ms_ban=@ms_ban"
            sqlStr &= " and ms_mon=@ms_mon"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms_ban", lbl_ms_ban_chon.Text)
            sqlCmd.Parameters.AddWithValue("@ms_mon", lbl_ms_mon_chon_ban.Text)
            sqlCnn.Open()
            i = sqlCmd.ExecuteNonQuery
            If i > 0 Then
                If Form1.tx_savehistory.Text = "1" And bolen_billhuy = "1" Then

                    Dim dongia, tonggia As Double
                    dongia = CDbl(Format(gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(5).Value.ToString, ""))
                    ' The logged total is the line total shown in cell 7, not a recomputed one.
                    tonggia = CDbl(Format(gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(7).Value.ToString, ""))

                    sqlStr = "Insert into mon_delete (ms_ban,nameban,ms_mon,"
                    sqlStr &= "mon,dongia,soluong,tonggia,namenv,datedelete,ms_company,ms_chuoi) "

                    'lấy thông tin cần đưa vào hệ thống
                    sqlStr &= "Values(@ms_ban,"
                    sqlStr &= "@nameban,"
                    sqlStr &= "@ms_mon,"
                    sqlStr &= "@mon,"
                    sqlStr &= "@dongia,@soluong,@tonggia,"
                    sqlStr &= "@namenv,"
                    sqlStr &= "GetDate(),"
                    sqlStr &= "@ms_company,@ms_chuoi)"
                    sqlCmd.CommandText = sqlStr
                    sqlCmd.CommandType = CommandType.Text
                    sqlCmd.Parameters.Clear()
                    sqlCmd.Parameters.AddWithValue("@ms_ban", lbl_ms_ban_chon.Text)
                    sqlCmd.Parameters.AddWithValue("@nameban", lbl_banchon.Text)
                    sqlCmd.Parameters.AddWithValue("@ms_mon", lbl_ms_mon_chon_ban.Text)
                    sqlCmd.Parameters.AddWithValue("@mon", lbl_mon_change.Text)
                    sqlCmd.Parameters.AddWithValue("@dongia", CStr(dongia))
                    sqlCmd.Parameters.AddWithValue("@soluong", CStr(sl_mon_goi_thuc))
                    sqlCmd.Parameters.AddWithValue("@tonggia", CStr(tonggia))
                    sqlCmd.Parameters.AddWithValue("@namenv", lbl_nguoi_quan_ly.Text)
                    sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                    sqlCmd.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
                    i = sqlCmd.ExecuteNonQuery
                End If
                'xu ly nguyen lieu
                If gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(9).Value.ToString = "1" Then
                    sqlStr = "Select mshang,msnl,soluongnl from congthuc where mshang = @mshang"
                    dt.Clear()
                    sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
                    sqlAdap.SelectCommand.Parameters.AddWithValue("@mshang", lbl_ms_mon_chon_ban.Text)
                    sqlAdap.Fill(dt)
                    If dt.Rows.Count > 0 Then
                        For j = 0 To dt.Rows.Count - 1
                            sothuc1 = CDbl(Format(dt.Rows(j).Item("soluongnl").ToString, ""))
                            ' Removal returns the full quantity, so each ingredient gets back
                            ' quantity × recipe amount; 4 portions at 0.25 returns 1.
                            sqlStr = "Update nguyenlieu set soluong = soluong + (@soluong) where ms=@ms"
                            sqlCmd.CommandText = sqlStr
                            sqlCmd.CommandType = CommandType.Text
                            sqlCmd.Parameters.Clear()
                            sqlCmd.Parameters.AddWithValue("@soluong", sl_mon_goi_thuc * sothuc1)
                            sqlCmd.Parameters.AddWithValue("@ms", dt.Rows(j).Item("msnl").ToString)
                            i = sqlCmd.ExecuteNonQuery
                        Next
                    End If
                Else
                    ' A non-recipe item gets its whole quantity added back to hang.
                    sqlStr = "Update hang set soluong = soluong + (@soluong) where ms=@ms"
                    sqlCmd.CommandText = sqlStr
                    sqlCmd.CommandType = CommandType.Text
                    sqlCmd.Parameters.Clear()
                    sqlCmd.Parameters.AddWithValue("@soluong", sl_mon_goi_thuc)
                    sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_mon_chon_ban.Text)
                    i = sqlCmd.ExecuteNonQuery
                End If
                'sua so luong mon hien thi
                gr_menu_goi.Rows.RemoveAt(CInt(lbl_row_bill.Text))
                ' Numbers column 0 from 1 for every row except the last, then selects the last
                ' numbered row so the next button press acts on a real line. With 4 rows left,
                ' rows 0–2 become 1–3 and row 2 is selected.
                If gr_menu_goi.Rows.Count > 1 Then
                    Dim num_rows As Integer
                    For i = 0 To gr_menu_goi.Rows.Count - 2
                        gr_menu_goi.Rows(i).Cells(0).Value = i + 1
                    Next
                    num_rows = gr_menu_goi.Rows.Count - 2
                    If gr_menu_goi.Rows(num_rows).Cells(0).Value.ToString <> "" Then
                        lbl_row_bill.Text = num_rows
                        lbl_mon_change.Text = gr_menu_goi.Rows(num_rows).Cells(3).Value.ToString
                        lbl_ms_mon_chon_ban.Text = gr_menu_goi.Rows(num_rows).Cells(8).Value.ToString
                    End If
                Else
                    ' With one row or fewer left, there is no line to act on, and "0" makes the
                    ' next remove click exit early.
                    lbl_ms_mon_chon_ban.Text = "0"
                End If
                Load_bill_ban()
                Call tinh_tien_gio()
                tinh_tong_tien()
            End If

        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the slip titles before printing. In review mode it prints as is. Otherwise, when bolen
    ''' is set, it first recomputes the time charge and total and calls finish_table, so the slip
    ''' shows current figures.
    ''' </summary>
    Private Sub bt_xuat_phieu_in_Click(sender As System.Object, e As System.EventArgs) Handles bt_xuat_phieu_in.Click
        title_bill = "PHIẾU THANH TOÁN"
        title_tongtien = "Tổng tiền thanh toán"
        If bolen_review Then
            in_bill()
        Else
            If bolen Then
                Call tinh_tien_gio()
                tinh_tong_tien()
                finish_table()
                in_bill()
            Else
                in_bill()
            End If
        End If
    End Sub

End Class
