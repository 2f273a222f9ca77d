' Closes or provisionally totals a table's bill, reloads a bill into the form, and handles price
' and quantity edits in the ordered-items grid. The amounts travel in form fields
' (sothuc1–sothuc4, tong4, tong5, tien_tratruoc): load_ban_chon_call fills them from bill1, the
' grid handlers recompute them, and finish_table or tamtinh_luu write them back, keyed by
' lbl_ms_ban_chon. The grid handlers first record the row being edited in lbl_row_bill on click or
' begin-edit, and CellEndEdit relies on that row. Each database method opens a new SqlConnection
' but reuses the shared sqlCmd, sqlAdap and dt fields, so these calls must run one at a time.
Imports System.Data.SqlClient
Partial Public Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    '---
    '-----------------------------------------
    Private Sub finish_table()
        Try
            ' A negative thoilai means the customer has not paid in full: tra becomes kh_dua and
            ' chuatra keeps the negative thoilai, e.g. kh_dua 100000, thoilai -20000 gives tra
            ' 100000 and chuatra -20000; otherwise tra is tong5 and chuatra is 0.
            Dim co_bien, tratruoc As Double
            If thoilai < 0 Then
                tratruoc = kh_dua
                co_bien = thoilai
            Else
                tratruoc = tong5
                co_bien = 0
            End If
            sqlCnn = New SqlConnection(sqlconec)
            sqlCmd.Connection = sqlCnn
            ' The amounts go into the statement as their string form and only the bill key is a
            ' parameter; trangthai=0 closes the bill and ketthuc takes the server's Getdate().
            sqlStr = "Update bill1 set tien=" & sothuc1 & ","
            sqlStr += "tien_gio=" & sothuc2 & ",tien_phuthu=" & sothuc3 & ",tien_giamgia=" & sothuc4 & ","
            sqlStr += "tien_tratruoc=" & tien_tratruoc & ",tongtien=" & tong4 & ","
            sqlStr += "trangthai=0,ketthuc=Getdate(),tra=" & tratruoc & ",chuatra=" & co_bien & " where ms=@ms"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            ' sqlCmd is shared with the other methods, so its old parameters are cleared before
            ' @ms is added.
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_ban_chon.Text)
            sqlCnn.Open()
            Dim i As Integer = sqlCmd.ExecuteNonQuery
            ' The table light is turned off and the buttons reset only when a row matched; if
            ' nothing was updated, the screen is left as it was.
            If i > 0 Then
                tat_sang_ban(lbl_vi_tri_ban.Text.ToString)
                bolen = False
                bt_batdau.Enabled = True
                bt_huyban.Enabled = False
                bt_ketthuc.Enabled = False
                bt_add_mon.Enabled = False
                bt_chuyen_ban.Enabled = False
                bt_gop_ban.Enabled = False
                bt_tach_ban.Enabled = False
                ' The label shows the form's ti_ketthuc as "HH:mm:ss - dd/MM/yyyy", not the
                ' Getdate() value stored in the row.
                lbl_gioketthuc.Text = ti_ketthuc.ToString("HH:mm:ss") & " - " & Format(ti_ketthuc, "dd/MM/yyyy")
                bt_hattiep.Visible = False
            End If
        Catch ex As Exception
        Finally
            ' Cleanup runs on success and on error, and it also disposes the shared adapter and
            ' DataTable that this method does not use.
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the same amounts as finish_table, but sets tamtinh=1 instead of trangthai=0, so the
    ''' bill stays open. Returns True only when a row was updated; returns False when no row matched
    ''' or any exception occurred.
    ''' </summary>
    Function tamtinh_luu() As Boolean
        Try
            Dim co_bien, tratruoc As Double
            If thoilai < 0 Then
                tratruoc = kh_dua
                co_bien = thoilai
            Else
                tratruoc = tong5
                co_bien = 0
            End If
            sqlCnn = New SqlConnection(sqlconec)
            sqlCmd.Connection = sqlCnn
            sqlStr = "Update bill1 set tien=" & sothuc1 & ","
            sqlStr += "tien_gio=" & sothuc2 & ",tien_phuthu=" & sothuc3 & ",tien_giamgia=" & sothuc4 & ","
            sqlStr += "tien_tratruoc=" & tien_tratruoc & ",tongtien=" & tong4 & ","
            sqlStr += "tamtinh=1,ketthuc=Getdate(),tra=" & tratruoc & ",chuatra=" & co_bien & " where ms=@ms"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_ban_chon.Text)
            sqlCnn.Open()
            Dim i As Integer = sqlCmd.ExecuteNonQuery
            If i > 0 Then
                lbl_gioketthuc.Text = ti_ketthuc.ToString("HH:mm:ss") & " - " & Format(ti_ketthuc, "dd/MM/yyyy")
                ' tamtinh_bolen=1 and the visible bt_hattiep mark the provisional state; bt_huyban
                ' stays enabled only when Form1.tx_cancelbill holds "1".
                tamtinh_bolen = 1
                bt_hattiep.Visible = True
                If Form1.tx_cancelbill.Text <> "1" Then
                    bt_huyban.Enabled = False
                End If
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
        '-----
    End Function
    Private Sub mm_re_open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_re_open.Click
        ' Switches to TabPage4, then either shows Re_open or brings the open window back to normal
        ' size and focus.
        TabControl1.SelectedTab = TabPage4
        If Not Re_open.Visible Then
            Re_open.Show()
        Else
            Re_open.WindowState = FormWindowState.Normal
            Re_open.Focus()
        End If
    End Sub
    Private Sub ti_load_bill_ban_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ti_load_bill_ban.Tick
        ' The timer stops itself first, so each Start triggers exactly one reload.
        ti_load_bill_ban.Stop()
        load_ban_chon_call()
    End Sub
    ''' <summary>
    ''' Reads the selected bill's row into the amount fields, text boxes, start time and billhuy
    ''' flag. It then lights the table and either reloads the grid or clears it, depending on bolen.
    ''' </summary>
    Private Sub load_ban_chon_call()
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn

        Try
            sqlStr = "Select top 1 * from bill1 where ms = @ms"
            ' dt is a shared field, so it is cleared first; otherwise Fill would add to rows left
            ' from an earlier query.
            dt.Clear()
            sqlCnn.Open()
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", lbl_ms_ban_chon.Text)
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                ' A NULL amount column is read as 0.
                sothuc2 = Format(If(IsDBNull(dt.Rows(0)("tien_gio")), "0", dt.Rows(0)("tien_gio").ToString), "")
                sothuc3 = Format(If(IsDBNull(dt.Rows(0)("tien_phuthu")), "0", dt.Rows(0)("tien_phuthu").ToString), "")
                sothuc4 = Format(If(IsDBNull(dt.Rows(0)("tien_giamgia")), "0", dt.Rows(0)("tien_giamgia").ToString), "")
                tong4 = Format(If(IsDBNull(dt.Rows(0)("tongtien")), "0", dt.Rows(0)("tongtien").ToString), "")
                '-------------------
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
                If tong4 > 999 Then
                    tx_tong_tien.Text = Format(tong4, "#,#")
                Else
                    tx_tong_tien.Text = tong4
                End If
                '------------------
                ti_batdau = dt.Rows(0)("batdau")
                lbl_gio_batdau.Text = ti_batdau.ToString("HH:mm:ss") & " - " & Format(ti_batdau, "dd/MM/yyyy")
                ' bolen is set to True only when a row is found; with no row it keeps its earlier
                ' value, which still drives the grid decision below.
                bolen_billhuy = dt.Rows(0)("billhuy")
                bolen = True
            End If
            ' The table is lit whether or not a bill row was found.
            bat_sang_ban(lbl_vi_tri_ban.Text.ToString)
            If bolen_review Then
                ' bolen_review is a one-shot flag, cleared before lock_reviewer_text runs.
                bolen_review = False
                lock_reviewer_text()
            End If
        Catch ex As Exception
            ' Unlike the save methods, read errors here are shown to the user.
            MessageBox.Show(ex.Message)
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try

        ' The grid is reloaded only after Finally has closed the shared connection; set_for_on
        ' runs on every path.
        If bolen Then
            Load_bill_ban()
        Else
            gr_menu_goi.Rows.Clear()
        End If
        set_for_on()
    End Sub
    Private Sub bt_chuyen_ban_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_chuyen_ban.Click
        If Not Move_ban.Visible Then
            Move_ban.Show()
        Else
            Move_ban.WindowState = FormWindowState.Normal
            Move_ban.Focus()
        End If
        ' The source fields are copied after Show, so they are refreshed whether Move_ban was just
        ' opened or already open.
        Move_ban.tx_vitri_from.Text = lbl_vi_tri_ban.Text
        Move_ban.lbl_ms_bill.Text = lbl_ms_ban_chon.Text
        Move_ban.lbl_ban_from.Text = lbl_banchon.Text
    End Sub
    Private Sub ti_bat_sang_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ti_bat_sang.Tick
        ' Each timer stops itself and fires once. ti_bat_sang lights the position in
        ' lbl_vi_tri_ban_tam2, and ti_tat_sang turns off lbl_vi_tri_ban_tam.
        ti_bat_sang.Stop()
        bolen = True
        bat_sang_ban(lbl_vi_tri_ban_tam2.Text.ToString)
    End Sub
    Private Sub ti_tat_sang_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ti_tat_sang.Tick
        ti_tat_sang.Stop()
        bolen = False
        tat_sang_ban(lbl_vi_tri_ban_tam.Text.ToString)
    End Sub
    '-----------------------
    Private Sub bt_gop_ban_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_gop_ban.Click
        If Not Add_ban.Visible Then
            Add_ban.Show()
        Else
            Add_ban.WindowState = FormWindowState.Normal
            Add_ban.Focus()
        End If
        ' The source position comes from vitri, not from lbl_vi_tri_ban as in bt_chuyen_ban_Click.
        Add_ban.tx_vitri_from.Text = vitri
        Add_ban.lbl_ms_bill.Text = lbl_ms_ban_chon.Text
        Add_ban.lbl_ban_from.Text = lbl_banchon.Text
    End Sub

    Private Sub bt_tach_ban_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_tach_ban.Click
        If Not Share_ban.Visible Then
            Share_ban.Show()
        Else
            Share_ban.WindowState = FormWindowState.Normal
            Share_ban.Focus()
        End If
        ' Share_ban receives only the position, with no bill key or table name.
        Share_ban.tx_vitri_from.Text = vitri
    End Sub
    '-----Cac su kien tu DOI menu goi/bo menu goi--
    Private Sub ti_load_onlybill_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ti_load_onlybill.Tick
        ' Stops before calling load_ban_chon, so one Start means one load.
        ti_load_onlybill.Stop()
        load_ban_chon()
    End Sub

    ''' <summary>
    ''' Handles a finished edit of the unit price in column 5. Any character other than a digit,
    ''' comma or dot resets the cell to 0 and exits. When the price differs from gia_default, the
    ''' line amount (price × column 6 quantity) goes to column 7 and is saved, and the totals are
    ''' recomputed. For example, 25000 × 3 gives 75000, shown as "75,000".
    ''' </summary>
    Private Sub gr_menu_goi_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gr_menu_goi.CellEndEdit
        Dim sothuc As String

        Try
            ' Edits in other columns are ignored.
            If e.ColumnIndex = 5 Then
                If gr_menu_goi.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString <> "" Then
                    sothuc = gr_menu_goi.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
                    For Each c As Char In sothuc
                        If Not Char.IsDigit(c) And Not c = ","c And Not c = "."c Then
                            sothuc1 = 0
                            gr_menu_goi.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = sothuc1
                            MessageBox.Show("Chỉ được nhập số!")
                            Exit Sub
                        Else
                            ' This block runs once for every valid character, reparsing and
                            ' reformatting the whole cell each time.
                            Try
                                ' The edited row is read through lbl_row_bill, which the
                                ' MouseClick handler sets. It must point at the same row as
                                ' e.RowIndex; CellBeginEdit also sets it for the edited row.
                                sothuc1 = Format(gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(5).Value.ToString, "")
                                If sothuc1 <> 0 Then
                                    ' "#,#.#" groups thousands and keeps at most one decimal; 0 is
                                    ' written as is because this pattern would leave the cell
                                    ' blank.
                                    gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(5).Value = Format(sothuc1, "#,#.#")
                                Else
                                    gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(5).Value = sothuc1
                                End If
                            Catch ex As Exception
                                sothuc1 = 0
                                gr_menu_goi.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = sothuc1
                                MessageBox.Show("Chỉ được nhập số!")
                            End Try
                        End If
                    Next
                Else
                    ' An empty cell becomes 0 and still reaches the price-change check below.
                    sothuc1 = 0
                    gr_menu_goi.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = sothuc1
                End If
                ' gia_default holds the price captured before the edit, so an unchanged price
                ' causes no database write.
                If sothuc1 <> gia_default Then
                    sothuc2 = Format(gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(6).Value.ToString, "")
                    tong5 = sothuc1 * sothuc2
                    If tong5 <> 0 Then
                        gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(7).Value = Format(tong5, "#,#.#")
                    Else
                        gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(7).Value = tong5
                    End If
                    update_giaban_menugoi()
                    tonggia()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub gr_menu_goi_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles gr_menu_goi.CellBeginEdit
        ' Any failure here, such as a cell with no value, leaves the earlier row, item and price
        ' values in place.
        Try
            ' Stores the row index, the column 3 text, the column 8 item key and the pre-edit
            ' price.
            lbl_row_bill.Text = e.RowIndex
            lbl_mon_change.Text = gr_menu_goi.Rows(e.RowIndex).Cells(3).Value.ToString
            lbl_ms_mon_chon_ban.Text = gr_menu_goi.Rows(e.RowIndex).Cells(8).Value.ToString
            gia_default = Format(gr_menu_goi.Rows(e.RowIndex).Cells(5).Value.ToString, "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub gr_menu_goi_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr_menu_goi.MouseClick
        Try
            ' Captures the same row values as CellBeginEdit, using the grid's current row.
            Dim row As Integer = gr_menu_goi.CurrentRow.Index
            lbl_row_bill.Text = row
            lbl_mon_change.Text = gr_menu_goi.Rows(row).Cells(3).Value.ToString
            lbl_ms_mon_chon_ban.Text = gr_menu_goi.Rows(row).Cells(8).Value.ToString
            gia_default = Format(gr_menu_goi.Rows(row).Cells(5).Value.ToString, "")

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sums column 7 of every row except the last, counting only rows whose column 2 shows text.
    ''' The total goes into the last row and tx_tien_thuc_don, then tinh_tong_tien runs. tong4 and
    ''' sothuc3 serve as scratch here, replacing the values load_ban_chon_call read.
    ''' </summary>
    Private Sub tonggia()
        tong4 = 0
        ' Stopping at Rows.Count - 2 keeps the last row out of the sum because that row holds the
        ' total.
        For i As Integer = 0 To gr_menu_goi.Rows.Count - 2
            If gr_menu_goi.Rows(i).Cells(2).FormattedValue <> "" Then
                sothuc3 = Format(gr_menu_goi.Rows(i).Cells(7).Value, "")
                tong4 += sothuc3
            End If
        Next

        If tong4 <> 0 Then
            gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 1).Cells(7).Value = Format(tong4, "#,#.#")
        Else
            gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 1).Cells(7).Value = tong4
        End If

        ' The text box gets the last row's cell: formatted text, or 0 when the total is zero.
        tx_tien_thuc_don.Text = gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 1).Cells(7).Value
        tinh_tong_tien()
    End Sub
    ''' <summary>
    ''' Writes sothuc1 as dongia and tong5 as tonggia to every bill_detail1 row that matches both
    ''' the current bill and item key. The affected-row count is not checked.
    ''' </summary>
    Private Sub update_giaban_menugoi()
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlStr = "Update bill_detail1 set dongia=" & sothuc1 & ",tonggia=" & tong5 & " "
            sqlStr += "where ms_ban=@ms_ban "
            sqlStr += "and ms_mon=@ms_mon"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms_ban", lbl_ms_ban_chon.Text)
            sqlCmd.Parameters.AddWithValue("@ms_mon", lbl_ms_mon_chon_ban.Text)
            sqlCnn.Open()
            Dim i As Integer = sqlCmd.ExecuteNonQuery
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes a line from a typed quantity. sothuc1 is the row's price, sothuc2 its current
    ''' quantity and tong4 the new quantity; sl_mon_goi_thuc is the change and tong5 the new amount.
    ''' For example, price 20000 with quantity going from 2 to 5 gives sl_mon_goi_thuc 3 and tong5
    ''' 100000, which update_bill_detail then uses.
    ''' </summary>
    Private Sub bt_dat_sl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dat_sl.Click
        If tx_sl_them.Text <> "" Then
            Try
                sothuc1 = Format(gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(5).Value.ToString, "")
                sothuc2 = Format(gr_menu_goi.Rows(CInt(lbl_row_bill.Text)).Cells(6).Value.ToString, "")
                tong4 = Format(tx_sl_them.Text, "")
                sl_mon_goi_thuc = tong4 - sothuc2
                tong5 = sothuc1 * tong4
                update_bill_detail()
            Catch ex As Exception
                MessageBox.Show(ex.Message)

            End Try
        End If
    End Sub

End Class
