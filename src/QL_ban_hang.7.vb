' Handles table display and data loading on the sales form. It marks a table button as opened,
' loads the selected table's bill lines into the order grid with a running total, and loads the
' store's product list once from a timer. The database methods share the form-level fields sqlStr,
' sqlCnn and sqlAdap. Each method replaces these with a new connection and adapter and disposes
' them at the end, so one call must finish before another starts. Load_bill_ban reads the table
' code from lbl_ms_ban_chon, so that label must be set first. Query errors are shown in a message
' box rather than thrown to the caller.
Imports System.Data.SqlClient

Partial Public Class QL_ban_hang
    Inherits Form

    ''' <summary>
    ''' Sets the background of the one button bt_ban_NN that matches table number vi_tri to the
    ''' banmo image, and all other buttons keep their images. The string argument is compared
    ''' against integer cases, and a value with no matching case, such as one above 60, changes
    ''' nothing.
    ''' </summary>
    Private Sub bat_sang_ban(ByVal vi_tri As String)
        Select Case vi_tri
            Case 1
                bt_ban_01.BackgroundImage = My.Resources.banmo
            Case 2
                bt_ban_02.BackgroundImage = My.Resources.banmo
            Case 3
                bt_ban_03.BackgroundImage = My.Resources.banmo
            Case 4
                bt_ban_04.BackgroundImage = My.Resources.banmo
            Case 5
                bt_ban_05.BackgroundImage = My.Resources.banmo
            Case 6
                bt_ban_06.BackgroundImage = My.Resources.banmo
            Case 7
                bt_ban_07.BackgroundImage = My.Resources.banmo
            Case 8
                bt_ban_08.BackgroundImage = My.Resources.banmo
            Case 9
                bt_ban_09.BackgroundImage = My.Resources.banmo
            Case 10
                bt_ban_10.BackgroundImage = My.Resources.banmo
            Case 11
                bt_ban_11.BackgroundImage = My.Resources.banmo
            Case 12
                bt_ban_12.BackgroundImage = My.Resources.banmo
            Case 13
                bt_ban_13.BackgroundImage = My.Resources.banmo
            Case 14
                bt_ban_14.BackgroundImage = My.Resources.banmo
            Case 15
                bt_ban_15.BackgroundImage = My.Resources.banmo
            Case 16
                bt_ban_16.BackgroundImage = My.Resources.banmo
            Case 17
                bt_ban_17.BackgroundImage = My.Resources.banmo
            Case 18
                bt_ban_18.BackgroundImage = My.Resources.banmo
            Case 19
                bt_ban_19.BackgroundImage = My.Resources.banmo
            Case 20
                bt_ban_20.BackgroundImage = My.Resources.banmo
            Case 21
                bt_ban_21.BackgroundImage = My.Resources.banmo
            Case 22
                bt_ban_22.BackgroundImage = My.Resources.banmo
            Case 23
                bt_ban_23.BackgroundImage = My.Resources.banmo
            Case 24
                bt_ban_24.BackgroundImage = My.Resources.banmo
            Case 25
                bt_ban_25.BackgroundImage = My.Resources.banmo
            Case 26
                bt_ban_26.BackgroundImage = My.Resources.banmo
            Case 27
                bt_ban_27.BackgroundImage = My.Resources.banmo
            Case 28
                bt_ban_28.BackgroundImage = My.Resources.banmo
            Case 29
                bt_ban_29.BackgroundImage = My.Resources.banmo
            Case 30
                bt_ban_30.BackgroundImage = My.Resources.banmo
            Case 31
                bt_ban_31.BackgroundImage = My.Resources.banmo
            Case 32
                bt_ban_32.BackgroundImage = My.Resources.banmo
            Case 33
                bt_ban_33.BackgroundImage = My.Resources.banmo
            Case 34
                bt_ban_34.BackgroundImage = My.Resources.banmo
            Case 35
                bt_ban_35.BackgroundImage = My.Resources.banmo
            Case 36
                bt_ban_36.BackgroundImage = My.Resources.banmo
            Case 37
                bt_ban_37.BackgroundImage = My.Resources.banmo
            Case 38
                bt_ban_38.BackgroundImage = My.Resources.banmo
            Case 39
                bt_ban_39.BackgroundImage = My.Resources.banmo
            Case 40
                bt_ban_40.BackgroundImage = My.Resources.banmo
            Case 41
                bt_ban_41.BackgroundImage = My.Resources.banmo
            Case 42
                bt_ban_42.BackgroundImage = My.Resources.banmo
            Case 43
                bt_ban_43.BackgroundImage = My.Resources.banmo
            Case 44
                bt_ban_44.BackgroundImage = My.Resources.banmo
            Case 45
                bt_ban_45.BackgroundImage = My.Resources.banmo
            Case 46
                bt_ban_46.BackgroundImage = My.Resources.banmo
            Case 47
                bt_ban_47.BackgroundImage = My.Resources.banmo
            Case 48
                bt_ban_48.BackgroundImage = My.Resources.banmo
            Case 49
                bt_ban_49.BackgroundImage = My.Resources.banmo
            Case 50
                bt_ban_50.BackgroundImage = My.Resources.banmo
            Case 51
                bt_ban_51.BackgroundImage = My.Resources.banmo
            Case 52
                bt_ban_52.BackgroundImage = My.Resources.banmo
            Case 53
                bt_ban_53.BackgroundImage = My.Resources.banmo
            Case 54
                bt_ban_54.BackgroundImage = My.Resources.banmo
            Case 55
                bt_ban_55.BackgroundImage = My.Resources.banmo
            Case 56
                bt_ban_56.BackgroundImage = My.Resources.banmo
            Case 57
                bt_ban_57.BackgroundImage = My.Resources.banmo
            Case 58
                bt_ban_58.BackgroundImage = My.Resources.banmo
            Case 59
                bt_ban_59.BackgroundImage = My.Resources.banmo
            Case 60
                bt_ban_60.BackgroundImage = My.Resources.banmo
        End Select
    End Sub
    Private Sub Load_bill_ban()
        ' The table code is passed as a parameter rather than joined into the SQL text.
        sqlStr = "Select * from bill_detail1 where ms_ban=@ms_ban"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_ban", lbl_ms_ban_chon.Text)
        ' Grid and table are cleared before the query runs. Errors are shown in a message below,
        ' and a failed load leaves the grid empty or part-filled.
        gr_menu_goi.Rows.Clear()
        ' dt is a form-level table reused across loads. Clearing it stops Fill from appending this
        ' table's rows to a previous table's rows.
        dt.Clear()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                ' tong4 is reset only when rows exist. In the empty case it keeps its old value,
                ' and the textbox is set to 0 directly instead.
                tong4 = 0

                For i As Integer = 0 To dt.Rows.Count - 1
                    gr_menu_goi.Rows.Add()

                    sothuc1 = Format(dt.Rows(i).Item("dongia").ToString, "")
                    sothuc2 = Format(dt.Rows(i).Item("tonggia").ToString, "")
                    ' The code treats the grid's last row as the total row. Each added line is
                    ' therefore filled at Rows.Count - 2, and the total goes to Rows.Count - 1.
                    ' Column 0 gets the 1-based line number, and column 1 is not filled here.
                    gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(0).Value = i + 1

                    gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(2).Value = dt.Rows(i).Item("ms_ban")
                    gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(3).Value = dt.Rows(i).Item("mon")
                    gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(4).Value = dt.Rows(i).Item("dvt")
                    ' Unit prices above 999 get group separators, so 12500 shows as 12,500 under
                    ' an en-US culture. Smaller values are shown unformatted.
                    If sothuc1 > 999 Then
                        gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(5).Value = Format(sothuc1, "#,#")
                    Else
                        gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(5).Value = sothuc1
                    End If
                    gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(6).Value = dt.Rows(i).Item("soluong")

                    If sothuc2 > 999 Then
                        gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(7).Value = Format(sothuc2, "#,#")
                    Else
                        gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(7).Value = sothuc2
                    End If
                    ' The total is summed from the stored line totals, not recomputed from price
                    ' times quantity. For example, lines of 12000 and 500 give tong4 = 12500.
                    tong4 = tong4 + sothuc2
                    gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(8).Value = dt.Rows(i).Item("ms_mon")
                    gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 2).Cells(9).Value = dt.Rows(i).Item("ct")
                Next
                ' A zero total is written as the plain number rather than through the format
                ' string.
                If tong4 <> 0 Then
                    gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 1).Cells(7).Value = Format(tong4, "#,#.#")
                Else
                    gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 1).Cells(7).Value = tong4
                End If
                ' The textbox takes the total cell's text, for example "12,500" for the lines
                ' above.
                tx_tien_thuc_don.Text = gr_menu_goi.Rows(gr_menu_goi.Rows.Count - 1).Cells(7).Value

                ' The last bill line becomes the current one. Its grid index, item name (column 3)
                ' and item code (column 8) are stored in labels.
                Dim vt As Integer = gr_menu_goi.Rows.Count - 2
                lbl_row_bill.Text = vt
                lbl_mon_change.Text = gr_menu_goi.Rows(vt).Cells(3).Value.ToString
                lbl_ms_mon_chon_ban.Text = gr_menu_goi.Rows(vt).Cells(8).Value.ToString
            Else
                ' With no bill lines, the grid is cleared again and the amount shown is 0.
                gr_menu_goi.Rows.Clear()
                tx_tien_thuc_don.Text = 0
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        Finally
            ' The connection and adapter are created anew on every call and released here whether
            ' or not the query succeeded.
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    Private Sub ti_load_hang_Tick(sender As Object, e As EventArgs) Handles ti_load_hang.Tick
        ' Stopping the timer first makes this tick run once, until something restarts the timer.
        ti_load_hang.Stop()
        ' Single quotes in the company and chain codes are doubled so each value stays inside its
        ' N'...' Unicode literal. Products come back sorted by nhom.
        Load_menu_all_store("Select * from hang where ms_company=N'" & Replace(Form1.tx_ms_company.Text, "'", "''") & "' and ms_chuoi=N'" & Replace(Form1.tx_ms_chuoi.Text, "'", "''") & "' order by nhom asc")
        ' These run even if the product load failed, because that load shows its errors without rethrowing.
        Load_menu_nhom_click_fast()
        Load_menu_nhom_kho_click_fast()
    End Sub
    ''' <summary>
    ''' Runs the SQL text given by the caller, unchanged, and loads the result into the form-level
    ''' table dt_search_fast.
    ''' </summary>
    Private Sub Load_menu_all_store(ByVal sql_val As String)
        sqlStr = sql_val
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        Try
            sqlCnn.Open()
            ' Clearing happens after Open, so if the connection cannot open, dt_search_fast keeps
            ' its previous rows.
            dt_search_fast.Clear()
            sqlAdap.Fill(dt_search_fast)

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

End Class
