Imports System.Data.SqlClient
Imports System.Net.Sockets
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Threading
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Partial Public Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the item-search result grid and handles several smaller jobs of the sales form:
    ''' splitting item names for narrow receipts, reading the server clock, throttled licence
    ''' checks, numeric key filtering and resuming a paused table bill. The SQL helpers share the
    ''' form-level sqlStr, sqlCnn, sqlCmd and sqlAdap fields, so each one builds its own connection,
    ''' reassigns the command and disposes them in Finally before the next caller runs.
    ''' Load_mon_search takes its SQL text from hidden labels, fills item rows, an optional "Thực
    ''' nhận" paid row and a bold "Tạm tính" totals row, then enables the print button on Search_mon
    ''' only when items were found.
    ''' </summary>
    Private Sub Load_mon_search()
        gr_search_mon.Columns(3).Visible = False
        gr_search_mon.Columns(4).Visible = False
        gr_search_mon.Columns(5).Visible = False
        sqlStr = lbl_query_mon_search.Text
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        gr_search_mon.Rows.Clear()

        Dim dt As DataTable
        Dim dt1 As DataTable
        dt = New DataTable
        dt1 = New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)

            ' The bill query runs only when its label holds text; when it does not, dt1 stays
            ' empty and the totals layout below uses the shorter offsets. If the query returns no
            ' rows, dt1.Rows(0) throws and the Catch clears the grid.
            If lbl_query_bill_for_mon_search.Text <> "" Then
                sqlAdap.SelectCommand.CommandText = lbl_query_bill_for_mon_search.Text
                sqlAdap.Fill(dt1)
                gr_search_mon.Rows.Add()
                Dim tong_tien_bill, chua_tra_bill, tra_bill As Double
                tong_tien_bill = Format(dt1.Rows(0).Item("tongtien"), "")
                chua_tra_bill = Format(dt1.Rows(0).Item("chuatra"), "")
                tra_bill = Format(dt1.Rows(0).Item("tra"), "")
                gr_search_mon.Rows(gr_search_mon.Rows.Count - 1).Cells(0).Style.Font = New Font("Arial", 14, FontStyle.Bold)
                gr_search_mon.Rows(gr_search_mon.Rows.Count - 1).Cells(2).Style.Font = New Font("Arial", 14, FontStyle.Bold)
                gr_search_mon.Rows(gr_search_mon.Rows.Count - 1).Cells(0).Value = "Thực nhận"
                gr_search_mon.Rows(gr_search_mon.Rows.Count - 1).Cells(2).Style.ForeColor = Color.Green
                gr_search_mon.Rows(gr_search_mon.Rows.Count - 1).Cells(2).Value = Format(tra_bill, "#,#")
            End If


            If dt.Rows.Count > 0 Then
                Dim i, vitriluutong1, ii, index As Integer
                For i = 0 To dt.Rows.Count - 1
                    gr_search_mon.Rows.Add()
                    sothuc1 = Format(dt.Rows(i).Item("soluong"), "")
                    sothuc2 = Format(dt.Rows(i).Item("tonggia"), "")
                    gr_search_mon.Rows(i).Cells(0).Value = dt.Rows(i).Item("mon")
                    ' Quantities and prices above 999 get thousands separators, while smaller
                    ' values are stored as plain numbers.
                    If sothuc1 > 999 Then
                        gr_search_mon.Rows(i).Cells(1).Value = Format(sothuc1, "#,#")
                    Else
                        gr_search_mon.Rows(i).Cells(1).Value = sothuc1
                    End If
                    If sothuc2 > 999 Then
                        gr_search_mon.Rows(i).Cells(2).Value = Format(sothuc2, "#,#")
                    Else
                        gr_search_mon.Rows(i).Cells(2).Value = sothuc2
                    End If
                Next i
                sothuc1 = 0
                sothuc2 = 0

                ' ii bounds the summing loop and index picks the totals row from the end. With no
                ' bill row and Count = 5, rows 0 to 3 are summed and row 4 gets the totals; with a
                ' bill row, ii = 3 and index = 2, so summing stops at Count - 3 and the totals go
                ' into row Count - 2.
                ii = 2
                index = 1
                If dt1.Rows.Count > 0 Then
                    ii = 3
                    index = 2
                End If
                For vitriluutong1 = 0 To gr_search_mon.Rows.Count - ii
                    ' Rows whose first cell is empty are skipped. The cell text is read back and
                    ' converted, so the sum is taken from what the grid shows rather than from dt.
                    If gr_search_mon.Rows(vitriluutong1).Cells(0).FormattedValue <> "" Then
                        If gr_search_mon.Rows(vitriluutong1).Cells(1).Value.ToString <> "" Then
                            tong1 = Format(gr_search_mon.Rows(vitriluutong1).Cells(1).Value.ToString, "")
                            sothuc1 = sothuc1 + tong1
                        End If
                        If gr_search_mon.Rows(vitriluutong1).Cells(2).Value.ToString <> "" Then
                            tong2 = Format(gr_search_mon.Rows(vitriluutong1).Cells(2).Value.ToString, "")
                            sothuc2 = sothuc2 + tong2
                        End If
                    End If
                Next vitriluutong1
                If sothuc1 > 999 Then
                    gr_search_mon.Rows(gr_search_mon.Rows.Count - index).Cells(1).Value = Format(sothuc1, "#,#")
                Else
                    gr_search_mon.Rows(gr_search_mon.Rows.Count - index).Cells(1).Value = sothuc1
                End If
                If sothuc2 > 999 Then
                    gr_search_mon.Rows(gr_search_mon.Rows.Count - index).Cells(2).Value = Format(sothuc2, "#,#")
                Else
                    gr_search_mon.Rows(gr_search_mon.Rows.Count - index).Cells(2).Value = sothuc2
                End If
                gr_search_mon.Rows(gr_search_mon.Rows.Count - index).Cells(0).Style.Font = New Font("Arial", 14, FontStyle.Bold)
                gr_search_mon.Rows(gr_search_mon.Rows.Count - index).Cells(1).Style.Font = New Font("Arial", 14, FontStyle.Bold)
                gr_search_mon.Rows(gr_search_mon.Rows.Count - index).Cells(2).Style.Font = New Font("Arial", 14, FontStyle.Bold)
                gr_search_mon.Rows(gr_search_mon.Rows.Count - index).Cells(0).Value = "Tạm tính"
                gr_search_mon.Rows(gr_search_mon.Rows.Count - index).Cells(1).Style.ForeColor = Color.Green
                gr_search_mon.Rows(gr_search_mon.Rows.Count - index).Cells(2).Style.ForeColor = Color.Red
                Search_mon.bt_in_ra.Enabled = True
            Else
                Search_mon.bt_in_ra.Enabled = False
            End If
        Catch ex As Exception
            gr_search_mon.Rows.Clear()
            Search_mon.bt_in_ra.Enabled = False
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Splits a name into tenin1 and tenin2 for a 13-character line. It looks for a space at
    ''' positions 13 down to 8 and breaks at the first one found. For "Cafe sua da nong them", the
    ''' space at 11 gives "Cafe sua da" and "nong them". With no space in that range, it cuts hard
    ''' at 13.
    ''' </summary>
    Private Sub check_tenin58(ByVal teninnhap As String)
        Dim bien_check As String
        Dim number_for_substring As Integer
        Dim bolen As Boolean = True
        If teninnhap.Length <= 13 Then
            tenin1 = teninnhap
            tenin2 = ""
            Exit Sub
        End If
        number_for_substring = 13
        For i As Integer = 0 To 5
            number_for_substring = 13 - i
            ' Once a break is found, bolen stops later iterations from overwriting it with an
            ' earlier space.
            If bolen = True Then
                bien_check = teninnhap.Substring(number_for_substring, 1)
                If bien_check = " " Then
                    tenin1 = teninnhap.Substring(0, number_for_substring)
                    ' The length is the total length minus the first part minus the dropped space,
                    ' so tenin2 runs to the end of the name.
                    tenin2 = teninnhap.Substring(number_for_substring + 1, teninnhap.Length - (tenin1.Length + 1))
                    bolen = False
                End If
            End If
        Next
        If bolen = True Then
            tenin1 = teninnhap.Substring(0, 13)
            tenin2 = teninnhap.Substring(13, teninnhap.Length - tenin1.Length)
        End If
    End Sub
    ''' <summary>
    ''' Same splitting as check_tenin58 but for 19-character lines: spaces are searched at positions
    ''' 19 down to 12, and the hard cut is at 19.
    ''' </summary>
    Private Sub check_tenin80(ByVal teninnhap As String)
        Dim bien_check As String
        Dim number_for_substring As Integer
        Dim bolen As Boolean = True
        If teninnhap.Length <= 19 Then
            tenin1 = teninnhap
            tenin2 = ""
            Exit Sub
        End If
        number_for_substring = 19
        For i As Integer = 0 To 7
            number_for_substring = 19 - i
            If bolen = True Then
                bien_check = teninnhap.Substring(number_for_substring, 1)
                If bien_check = " " Then
                    tenin1 = teninnhap.Substring(0, number_for_substring)
                    tenin2 = teninnhap.Substring(number_for_substring + 1, teninnhap.Length - (tenin1.Length + 1))
                    bolen = False
                End If
            End If
        Next
        If bolen = True Then
            tenin1 = teninnhap.Substring(0, 19)
            tenin2 = teninnhap.Substring(19, teninnhap.Length - tenin1.Length)
        End If
    End Sub
    ''' <summary>
    ''' Opens the history window if hidden; otherwise restores it from minimized and brings it
    ''' forward.
    ''' </summary>
    Private Sub mm_savehistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_savehistory.Click

        If Savehistory.Visible = False Then
            Savehistory.Show()
        Else
            Savehistory.WindowState = FormWindowState.Normal
            Savehistory.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Stores the database server's current time in ti_ketthuc. On any error the exception is
    ''' swallowed and ti_ketthuc keeps its previous value.
    ''' </summary>
    Private Sub gettime_server()
        Try
            sqlStr = "Select getdate()"
            sqlCnn = New SqlConnection(sqlconec)
            sqlCmd = New SqlCommand(sqlStr, sqlCnn)
            sqlCnn.Open()
            ti_ketthuc = sqlCmd.ExecuteScalar
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlCnn.Dispose()
            sqlCmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Throttled account check: while the counter is 68 or less it just increments and returns
    ''' True, so from zero the database is queried on the 70th call. A row with date_limit after the
    ''' server date resets the counter and returns True. No row returns False without resetting, so
    ''' every later call queries again. Errors return True.
    ''' </summary>
    Function check_limit_used() As Boolean
        Try
            If number_check_limit_used > 68 Then
                sqlStr = "Select date_limit from taikhoan where ms=@ms and date_limit > Getdate()"

                sqlCnn = New SqlConnection(sqlconec)
                sqlCnn.Open()
                sqlCmd.Connection = sqlCnn
                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                sqlCmd.Parameters.Clear()
                sqlCmd.Parameters.AddWithValue("@ms", Form1.tx_ms_company.Text)
                Dim Reader As SqlDataReader = sqlCmd.ExecuteReader()
                sqlCmd.Parameters.Clear()
                If Reader.Read() Then
                    number_check_limit_used = 0
                    Return True
                Else
                    Return False
                End If
            Else
                number_check_limit_used = number_check_limit_used + 1
                Return True
            End If

        Catch ex As Exception
            Return True
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    Private Sub bt_ve_qlphong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ve_qlphong.Click
        TabControl1.SelectedTab = TabPage10
    End Sub

    Private Sub tx_tien_thuc_don_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_tien_thuc_don.KeyPress
        Try
            ' Asc 8 is Backspace and is always let through; apart from that, only digits and "."
            ' reach the textbox.
            If Not Asc(e.KeyChar) = 8 Then
                If Not Char.IsDigit(e.KeyChar) And Not e.KeyChar = "." Then
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub tx_tong_tien_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_tong_tien.KeyPress
        Try
            ' Same digit, dot and Backspace filter as tx_tien_thuc_don.
            If Not Asc(e.KeyChar) = 8 Then
                If Not Char.IsDigit(e.KeyChar) And Not e.KeyChar = "." Then
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub tx_thoi_lai_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_thoi_lai.KeyPress
        ' Same filter again, without the Try wrapper.
        If Not Asc(e.KeyChar) = 8 Then
            If Not Char.IsDigit(e.KeyChar) And Not e.KeyChar = "." Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub tx_sl_them_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tx_sl_them.Click
        ' bolen here is the form-level flag, not the local of the same name in the name-splitting
        ' methods. An open Set_sl is closed and shown again so it opens fresh.
        If bolen = True Then
            If Set_sl.Visible = False Then
                Set_sl.Show()
            Else
                Set_sl.Close()
                Set_sl.Show()
            End If
        End If
    End Sub

    Private Sub ti_km_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ti_km.Tick
        ' Stopping first makes the timer one-shot: Load_km runs once per Start.
        ti_km.Stop()
        Load_km()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Index 3 is the tab that needs fresh bill data each time it is selected.
        If TabControl1.SelectedIndex = 3 Then
            Load_bill()
        End If
    End Sub

    Private Sub bt_hattiep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_hattiep.Click
        ' Only after the database reset succeeds are the pause state, end-time label and button
        ' cleared. The time charge is then recomputed before the overall total.
        If hattiep() = True Then
            tamtinh_bolen = 0
            bt_hattiep.Visible = False
            lbl_gioketthuc.Text = "0 - 0"
            tinh_tien_gio()
            tinh_tong_tien()
        End If
    End Sub

    ''' <summary>
    ''' Clears the tamtinh flag on every bill1 row for the selected table's ms. It returns True only
    ''' when at least one row changed, and False when none matched or an error occurred.
    ''' </summary>
    Function hattiep() As Boolean
        Try
            sqlCnn = New SqlConnection(sqlconec)
            sqlCmd.Connection = sqlCnn
            sqlStr = "Update bill1 set tamtinh=0 where ms=@ms"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_ban_chon.Text)
            sqlCnn.Open()
            Dim count As Integer = sqlCmd.ExecuteNonQuery()
            sqlCmd.Parameters.Clear()
            If count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            ' Finally also disposes the shared sqlAdap and the form-level dt, so later users of
            ' those fields must create new instances.
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function
End Class
