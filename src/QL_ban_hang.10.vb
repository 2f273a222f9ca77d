' Handles cancelling an open table and ending a table's session on the sales form, sharing the
' form-level fields sqlCnn, sqlCmd, sqlAdap, dt and sqlStr. Cancelling first deletes the table's
' detail rows, then removes or marks the bill depending on a flag on Form1. Only when the bill
' statement touched a row does it walk the ordered-items grid to put stock back, clear the grid
' and repaint the table button through tat_sang_ban. The end handler runs three steps in a fixed
' order, gated by the bolen flag that the cancel handler clears.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Partial Public Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    Private Sub bt_huyban_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_huyban.Click
        If MsgBox("Bạn có muốn hủy phòng này?", MsgBoxStyle.OkCancel, "Chú ý!") = MsgBoxResult.Ok Then
            ' A new connection is built on each call and handed to the shared command; it is
            ' opened only after the first command is set up, and it is closed in Finally.
            sqlCnn = New SqlClient.SqlConnection(sqlconec)
            sqlCmd.Connection = sqlCnn
            Try
                sqlStr = "Delete from bill_detail1 where ms_ban=@ms_ban"
                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                sqlCmd.Parameters.Clear()
                ' The selected table code from lbl_ms_ban_chon is the key both for
                ' bill_detail1.ms_ban and, below, for bill1.ms, so a code of "05" deletes the
                ' detail rows with ms_ban "05" and the bill with ms "05".
                sqlCmd.Parameters.AddWithValue("@ms_ban", lbl_ms_ban_chon.Text)
                sqlCnn.Open()
                Dim i As Integer
                Dim k As Integer
                i = sqlCmd.ExecuteNonQuery()
                ' When Form1's tx_savehistory holds "1", the bill row is kept with trangthai 0 and
                ' billhuy 2; any other value deletes it outright.
                If Form1.tx_savehistory.Text = "1" Then
                    sqlStr = "Update bill1 set trangthai=0,billhuy = 2 where ms=@ms"
                Else
                    sqlStr = "Delete from bill1 where ms=@ms"
                End If
                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                sqlCmd.Parameters.Clear()
                sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_ban_chon.Text)
                i = sqlCmd.ExecuteNonQuery()
                ' i now counts the bill1 rows touched by the update or delete; if none matched,
                ' stock is not restored and the grid is left as it is, though the controls below
                ' are still reset.
                If i > 0 Then
                    'xao di menu da goi	
                    Dim h As Integer = 0
                    ' The loop stops one row short of the grid's last row, leaving out that final
                    ' row. Column 6 is read as the ordered quantity, column 8 as the item code and
                    ' column 9 as the processed-item marker.
                    For h = 0 To gr_menu_goi.Rows.Count - 2
                        tong1 = Format(gr_menu_goi.Rows(h).Cells(6).Value.ToString, "")
                        If gr_menu_goi.Rows(h).Cells(9).Value.ToString = "1" Then 'Neu la thuc an che bien thi tang lai so luong nguyen lieu de che bien
                            sqlStr = "Select mshang,msnl,soluongnl from congthuc where mshang = @mshang"
                            ' The shared table is cleared before each fill so that the recipe rows
                            ' of a previous item are not applied again to this one.
                            dt.Clear()
                            sqlAdap = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
                            sqlAdap.SelectCommand.Parameters.AddWithValue("@mshang", gr_menu_goi.Rows(h).Cells(8).Value.ToString)
                            sqlAdap.Fill(dt)
                            If dt.Rows.Count > 0 Then
                                For k = 0 To dt.Rows.Count - 1
                                    sothuc1 = Format(dt.Rows(k).Item("soluongnl").ToString, "")
                                    sqlStr = "Update nguyenlieu set soluong = soluong + (@slnl) where ms=@msnl"
                                    sqlCmd.CommandText = sqlStr
                                    sqlCmd.CommandType = CommandType.Text
                                    sqlCmd.Parameters.Clear()
                                    ' Each ingredient gets back the ordered quantity times its
                                    ' recipe amount; for example, 3 portions with soluongnl 0.2
                                    ' add 0.6 to that ingredient's soluong.
                                    sqlCmd.Parameters.AddWithValue("@slnl", tong1 * sothuc1)
                                    sqlCmd.Parameters.AddWithValue("@msnl", dt.Rows(k).Item("msnl").ToString)
                                    Dim L As Integer = 0
                                    L = sqlCmd.ExecuteNonQuery()
                                Next
                            End If
                        Else 'Neu la thuc an khong che bien thi tang lai so luong hang ton kho
                            ' Items not marked "1" get the ordered quantity added straight to
                            ' hang.soluong; the quantity is placed in the SQL text while the item
                            ' code goes through a parameter.
                            sqlStr = "Update hang set soluong = soluong + " & tong1 & " where ms=@mshang"
                            sqlCmd.CommandText = sqlStr
                            sqlCmd.CommandType = CommandType.Text
                            sqlCmd.Parameters.Clear()
                            sqlCmd.Parameters.AddWithValue("@mshang", gr_menu_goi.Rows(h).Cells(8).Value.ToString)
                            Dim L As Integer = 0
                            L = sqlCmd.ExecuteNonQuery()
                        End If
                    Next
                    ' The grid is cleared only after every row has been restored, since the loop
                    ' reads its quantities and codes from those rows.
                    gr_menu_goi.Rows.Clear()
                    tat_sang_ban(lbl_vi_tri_ban.Text.ToString)
                End If
                ' Resets the time labels and leaves only the start button enabled, returning the
                ' table to its unopened state; setting bolen to False also makes bt_ketthuc_Click
                ' do nothing until the flag is set again.
                lbl_gio_batdau.Text = "0 - 0"
                lbl_gioketthuc.Text = "0 - 0"
                bolen = False
                bt_batdau.Enabled = True
                bt_huyban.Enabled = False
                bt_ketthuc.Enabled = False
                bt_add_mon.Enabled = False
                bt_chuyen_ban.Enabled = False
                bt_gop_ban.Enabled = False
                bt_tach_ban.Enabled = False
                bt_hattiep.Visible = False
                ti_load_bill.Start()
            Catch ex As Exception
                ' Any error from a statement shows its message here; statements that ran before
                ' the error stay applied, since no transaction wraps them.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Lỗi!")

            Finally
                ' Runs whether or not an error was raised, clearing the parameters and closing the
                ' connection, then disposing the shared command, adapter, table and connection.
                sqlCmd.Parameters.Clear()
                sqlCnn.Close()
                sqlCmd.Dispose()
                sqlAdap.Dispose()
                dt.Dispose()
                sqlCnn.Dispose()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Sets the closed-table image on the button numbered vi_tri; the string is compared against
    ''' the numeric cases, so "7" selects bt_ban_07, and a value outside 1 to 60 changes no button.
    ''' </summary>
    Private Sub tat_sang_ban(ByVal vi_tri As String)

        Select Case vi_tri
            Case 1
                bt_ban_01.BackgroundImage = My.Resources.bandong
            Case 2
                bt_ban_02.BackgroundImage = My.Resources.bandong
            Case 3
                bt_ban_03.BackgroundImage = My.Resources.bandong
            Case 4
                bt_ban_04.BackgroundImage = My.Resources.bandong
            Case 5
                bt_ban_05.BackgroundImage = My.Resources.bandong
            Case 6
                bt_ban_06.BackgroundImage = My.Resources.bandong
            Case 7
                bt_ban_07.BackgroundImage = My.Resources.bandong
            Case 8
                bt_ban_08.BackgroundImage = My.Resources.bandong
            Case 9
                bt_ban_09.BackgroundImage = My.Resources.bandong
            Case 10
                bt_ban_10.BackgroundImage = My.Resources.bandong
            Case 11
                bt_ban_11.BackgroundImage = My.Resources.bandong
            Case 12
                bt_ban_12.BackgroundImage = My.Resources.bandong
            Case 13
                bt_ban_13.BackgroundImage = My.Resources.bandong
            Case 14
                bt_ban_14.BackgroundImage = My.Resources.bandong
            Case 15
                bt_ban_15.BackgroundImage = My.Resources.bandong
            Case 16
                bt_ban_16.BackgroundImage = My.Resources.bandong
            Case 17
                bt_ban_17.BackgroundImage = My.Resources.bandong
            Case 18
                bt_ban_18.BackgroundImage = My.Resources.bandong
            Case 19
                bt_ban_19.BackgroundImage = My.Resources.bandong
            Case 20
                bt_ban_20.BackgroundImage = My.Resources.bandong
            Case 21
                bt_ban_21.BackgroundImage = My.Resources.bandong
            Case 22
                bt_ban_22.BackgroundImage = My.Resources.bandong
            Case 23
                bt_ban_23.BackgroundImage = My.Resources.bandong
            Case 24
                bt_ban_24.BackgroundImage = My.Resources.bandong
            Case 25
                bt_ban_25.BackgroundImage = My.Resources.bandong
            Case 26
                bt_ban_26.BackgroundImage = My.Resources.bandong
            Case 27
                bt_ban_27.BackgroundImage = My.Resources.bandong
            Case 28
                bt_ban_28.BackgroundImage = My.Resources.bandong
            Case 29
                bt_ban_29.BackgroundImage = My.Resources.bandong
            Case 30
                bt_ban_30.BackgroundImage = My.Resources.bandong
            Case 31
                bt_ban_31.BackgroundImage = My.Resources.bandong
            Case 32
                bt_ban_32.BackgroundImage = My.Resources.bandong
            Case 33
                bt_ban_33.BackgroundImage = My.Resources.bandong
            Case 34
                bt_ban_34.BackgroundImage = My.Resources.bandong
            Case 35
                bt_ban_35.BackgroundImage = My.Resources.bandong
            Case 36
                bt_ban_36.BackgroundImage = My.Resources.bandong
            Case 37
                bt_ban_37.BackgroundImage = My.Resources.bandong
            Case 38
                bt_ban_38.BackgroundImage = My.Resources.bandong
            Case 39
                bt_ban_39.BackgroundImage = My.Resources.bandong
            Case 40
                bt_ban_40.BackgroundImage = My.Resources.bandong
            Case 41
                bt_ban_41.BackgroundImage = My.Resources.bandong
            Case 42
                bt_ban_42.BackgroundImage = My.Resources.bandong
            Case 43
                bt_ban_43.BackgroundImage = My.Resources.bandong
            Case 44
                bt_ban_44.BackgroundImage = My.Resources.bandong
            Case 45
                bt_ban_45.BackgroundImage = My.Resources.bandong
            Case 46
                bt_ban_46.BackgroundImage = My.Resources.bandong
            Case 47
                bt_ban_47.BackgroundImage = My.Resources.bandong
            Case 48
                bt_ban_48.BackgroundImage = My.Resources.bandong
            Case 49
                bt_ban_49.BackgroundImage = My.Resources.bandong
            Case 50
                bt_ban_50.BackgroundImage = My.Resources.bandong
            Case 51
                bt_ban_51.BackgroundImage = My.Resources.bandong
            Case 52
                bt_ban_52.BackgroundImage = My.Resources.bandong
            Case 53
                bt_ban_53.BackgroundImage = My.Resources.bandong
            Case 54
                bt_ban_54.BackgroundImage = My.Resources.bandong
            Case 55
                bt_ban_55.BackgroundImage = My.Resources.bandong
            Case 56
                bt_ban_56.BackgroundImage = My.Resources.bandong
            Case 57
                bt_ban_57.BackgroundImage = My.Resources.bandong
            Case 58
                bt_ban_58.BackgroundImage = My.Resources.bandong
            Case 59
                bt_ban_59.BackgroundImage = My.Resources.bandong
            Case 60
                bt_ban_60.BackgroundImage = My.Resources.bandong

        End Select

    End Sub
    ''' <summary>
    ''' Acts only while bolen is True; tinh_tien_gio, tinh_tong_tien and finish_table then run in
    ''' that order.
    ''' </summary>
    Private Sub bt_ketthuc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ketthuc.Click
        If bolen = True Then
            tinh_tien_gio()
            tinh_tong_tien()
            finish_table()
        End If
    End Sub
End Class
