' Shows the state of the table the user has picked. The table's position text is mapped to its
' display name, and the most recent open bill for that position is looked up within the current
' company and chain. The bill's amounts fill the money boxes, and the action buttons are switched
' on or off depending on whether that bill exists. When an open bill is found, the bill lines,
' time charge, totals and customer list are reloaded in a fixed order. Both methods reuse the
' form's shared connection, adapter and table fields, and Load_cus reads the bill id that
' load_ban_chon writes.
Imports System.Data.SqlClient

Partial Public Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    Private Sub load_ban_chon()
        ' Every amount box is set to "0" and the cash-given box is emptied before the lookup, so a
        ' table without an open bill shows zeroes rather than the previous table's figures.
        tx_tien_gio.Text = "0"
        tx_tien_thuc_don.Text = "0"
        tx_phu_thu.Text = "0"
        tx_tien_giam.Text = "0"
        tx_tra_truoc.Text = "0"
        tx_tong_tien.Text = "0"
        tx_kh_dua.Clear()
        tx_thoi_lai.Text = "0"
        ' Only position values 1 to 60 match a case; any other value leaves lbl_banchon holding
        ' whatever name it had before.
        Select Case lbl_vi_tri_ban.Text.ToString
            Case 1
                lbl_banchon.Text = lbl_name_ban_01.Text
            Case 2
                lbl_banchon.Text = lbl_name_ban_02.Text
            Case 3
                lbl_banchon.Text = lbl_name_ban_03.Text
            Case 4
                lbl_banchon.Text = lbl_name_ban_04.Text
            Case 5
                lbl_banchon.Text = lbl_name_ban_05.Text
            Case 6
                lbl_banchon.Text = lbl_name_ban_06.Text
            Case 7
                lbl_banchon.Text = lbl_name_ban_07.Text
            Case 8
                lbl_banchon.Text = lbl_name_ban_08.Text
            Case 9
                lbl_banchon.Text = lbl_name_ban_09.Text
            Case 10
                lbl_banchon.Text = lbl_name_ban_10.Text
            Case 11
                lbl_banchon.Text = lbl_name_ban_11.Text
            Case 12
                lbl_banchon.Text = lbl_name_ban_12.Text
            Case 13
                lbl_banchon.Text = lbl_name_ban_13.Text
            Case 14
                lbl_banchon.Text = lbl_name_ban_14.Text
            Case 15
                lbl_banchon.Text = lbl_name_ban_15.Text
            Case 16
                lbl_banchon.Text = lbl_name_ban_16.Text
            Case 17
                lbl_banchon.Text = lbl_name_ban_17.Text
            Case 18
                lbl_banchon.Text = lbl_name_ban_18.Text
            Case 19
                lbl_banchon.Text = lbl_name_ban_19.Text
            Case 20
                lbl_banchon.Text = lbl_name_ban_20.Text
            Case 21
                lbl_banchon.Text = lbl_name_ban_21.Text
            Case 22
                lbl_banchon.Text = lbl_name_ban_22.Text
            Case 23
                lbl_banchon.Text = lbl_name_ban_23.Text
            Case 24
                lbl_banchon.Text = lbl_name_ban_24.Text
            Case 25
                lbl_banchon.Text = lbl_name_ban_25.Text
            Case 26
                lbl_banchon.Text = lbl_name_ban_26.Text
            Case 27
                lbl_banchon.Text = lbl_name_ban_27.Text
            Case 28
                lbl_banchon.Text = lbl_name_ban_28.Text
            Case 29
                lbl_banchon.Text = lbl_name_ban_29.Text
            Case 30
                lbl_banchon.Text = lbl_name_ban_30.Text
            Case 31
                lbl_banchon.Text = lbl_name_ban_31.Text
            Case 32
                lbl_banchon.Text = lbl_name_ban_32.Text
            Case 33
                lbl_banchon.Text = lbl_name_ban_33.Text
            Case 34
                lbl_banchon.Text = lbl_name_ban_34.Text
            Case 35
                lbl_banchon.Text = lbl_name_ban_35.Text
            Case 36
                lbl_banchon.Text = lbl_name_ban_36.Text
            Case 37
                lbl_banchon.Text = lbl_name_ban_37.Text
            Case 38
                lbl_banchon.Text = lbl_name_ban_38.Text
            Case 39
                lbl_banchon.Text = lbl_name_ban_39.Text
            Case 40
                lbl_banchon.Text = lbl_name_ban_40.Text
            Case 41
                lbl_banchon.Text = lbl_name_ban_41.Text
            Case 42
                lbl_banchon.Text = lbl_name_ban_42.Text
            Case 43
                lbl_banchon.Text = lbl_name_ban_43.Text
            Case 44
                lbl_banchon.Text = lbl_name_ban_44.Text
            Case 45
                lbl_banchon.Text = lbl_name_ban_45.Text
            Case 46
                lbl_banchon.Text = lbl_name_ban_46.Text
            Case 47
                lbl_banchon.Text = lbl_name_ban_47.Text
            Case 48
                lbl_banchon.Text = lbl_name_ban_48.Text
            Case 49
                lbl_banchon.Text = lbl_name_ban_49.Text
            Case 50
                lbl_banchon.Text = lbl_name_ban_50.Text
            Case 51
                lbl_banchon.Text = lbl_name_ban_51.Text
            Case 52
                lbl_banchon.Text = lbl_name_ban_52.Text
            Case 53
                lbl_banchon.Text = lbl_name_ban_53.Text
            Case 54
                lbl_banchon.Text = lbl_name_ban_54.Text
            Case 55
                lbl_banchon.Text = lbl_name_ban_55.Text
            Case 56
                lbl_banchon.Text = lbl_name_ban_56.Text
            Case 57
                lbl_banchon.Text = lbl_name_ban_57.Text
            Case 58
                lbl_banchon.Text = lbl_name_ban_58.Text
            Case 59
                lbl_banchon.Text = lbl_name_ban_59.Text
            Case 60
                lbl_banchon.Text = lbl_name_ban_60.Text
        End Select
        lbl_banchon2.Text = lbl_banchon.Text
        ' A new connection is built on each call, and the shared sqlCmd only has its Connection
        ' pointed at it here.
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            ' "top 1 … order by ms desc" keeps the newest bill with trangthai 1 for this position,
            ' limited to the company and chain codes held on Form1.
            sqlStr = "Select top 1 * from bill1 where vt_ban = @vt_ban "
            sqlStr = sqlStr + "and trangthai = 1 and ms_company=@ms_company "
            sqlStr = sqlStr + "and ms_chuoi=@ms_chuoi order by ms desc"
            ' dt is a shared field, so it is cleared first; otherwise rows from the previously
            ' selected table would stay in it.
            dt.Clear()
            sqlCnn.Open()
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@vt_ban", lbl_vi_tri_ban.Text)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            sqlAdap.Fill(dt)
            'bắt đầu
            lbl_gioketthuc.Text = "0 - 0"
            If dt.Rows.Count > 0 Then
                lbl_ms_ban_chon.Text = dt.Rows(0)("ms").ToString
                ' Each amount is read as text. Values above 999 get thousand separators, so 15000
                ' shows as "15,000" while 500 stays "500". The split also keeps zero as "0",
                ' because the "#,#" pattern turns 0 into an empty string.
                sothuc2 = Format(dt.Rows(0)("tien_gio").ToString, "")
                sothuc3 = Format(dt.Rows(0)("tien_phuthu").ToString, "")
                sothuc4 = Format(dt.Rows(0)("tien_giamgia").ToString, "")
                tien_tratruoc = Format(dt.Rows(0)("tien_tratruoc").ToString, "")
                tong4 = Format(dt.Rows(0)("tongtien").ToString, "")
                If sothuc2 > 999 Then
                    tx_tien_gio.Text = Format(CDbl(sothuc2), "#,#")
                Else
                    tx_tien_gio.Text = sothuc2
                End If
                If sothuc3 > 999 Then
                    tx_phu_thu.Text = Format(CDbl(sothuc3), "#,#")
                Else
                    tx_phu_thu.Text = sothuc3
                End If
                If sothuc4 > 999 Then
                    tx_tien_giam.Text = Format(CDbl(sothuc4), "#,#")
                Else
                    tx_tien_giam.Text = sothuc4
                End If
                If tien_tratruoc > 999 Then
                    tx_tra_truoc.Text = Format(CDbl(tien_tratruoc), "#,#")
                Else
                    tx_tra_truoc.Text = tien_tratruoc
                End If
                If tong4 > 999 Then
                    tx_tong_tien.Text = Format(CDbl(tong4), "#,#")
                Else
                    tx_tong_tien.Text = tong4
                End If
                ' batdau and ketthuc must hold dates. A failure here jumps to the Catch, so the
                ' button states below are not updated.
                ti_batdau = CDate(dt.Rows(0)("batdau"))
                ti_ketthuc = CDate(dt.Rows(0)("ketthuc"))
                lbl_gio_batdau.Text = ti_batdau.ToString("HH:mm:ss") & " - " & Format(ti_batdau, "dd/MM/yyyy")

                ' bolen = True marks that an open bill exists, and everything after the End Try
                ' depends on it.
                bolen_billhuy = dt.Rows(0)("billhuy")
                tamtinh_bolen = dt.Rows(0)("tamtinh")
                bolen = True
                bt_batdau.Enabled = False
                ' The cancel button is enabled whenever Form1's flag is "1". With flag "0" it is
                ' enabled only if this bill's billhuy is not "1". Any other flag value disables
                ' it.
                If Form1.tx_cancelbill.Text = "1" Then
                    bt_huyban.Enabled = True
                ElseIf Form1.tx_cancelbill.Text = "0" And bolen_billhuy <> "1" Then
                    bt_huyban.Enabled = True
                Else
                    bt_huyban.Enabled = False
                End If
                ' The bill-editing buttons are enabled only when an open bill exists, and the Else
                ' branch disables the same set.
                bt_ketthuc.Enabled = True
                bt_add_mon.Enabled = True
                bt_chuyen_ban.Enabled = True
                bt_gop_ban.Enabled = True
                bt_tach_ban.Enabled = True
                bt_dat_sl.Enabled = True
                bt_them_sl.Enabled = True
                bt_giam_sl.Enabled = True
                bt_remove_mon_bill.Enabled = True
                bt_xuat_phieu_in.Enabled = True
                bt_tong_tien.Enabled = True
            Else
                ' With no open bill, only the start button stays usable, the bill id label becomes
                ' "0", and tamtinh_bolen is reset so the continue button stays hidden.
                lbl_ms_ban_chon.Text = "0"
                lbl_gio_batdau.Text = "0 - 0"
                bolen = False
                bt_batdau.Enabled = True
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
                bt_xuat_phieu_in.Enabled = False
                bt_tong_tien.Enabled = False
                Me.bt_hattiep.Visible = False
                tamtinh_bolen = 0
            End If
        Catch ex As Exception
            ' On any query or conversion error the message is shown and bolen becomes False, so
            ' the code below treats the table as empty and clears its item grid.
            bolen = False
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Finally
            ' The Finally runs on both paths and disposes the shared connection, command, adapter
            ' and table after each load.
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try

        ' bolen is assigned inside the Try above. If the query fails, it is set to False in the
        ' Catch.
        If bolen Then
            ' The review flag is used only once: it is reset before lock_reviewer_text runs, so a
            ' later selection does not lock again.
            If bolen_review = True Then
                bolen_review = False
                Call lock_reviewer_text()
            End If
            ' These calls run only when an open bill was found. Load_cus comes last and relies on
            ' lbl_ms_ban_chon, which was set from the bill row above.
            Call bat_sang_ban(lbl_vi_tri_ban.Text.ToString)
            Call Load_bill_ban()
            ' The continue button is shown only when the bill's tamtinh value is not 0.
            If tamtinh_bolen = 0 Then
                Me.bt_hattiep.Visible = False
            Else
                Me.bt_hattiep.Visible = True
            End If
            Call tinh_tien_gio()
            Call tinh_tong_tien()
            Call Load_cus()

            Try
                ' The row at Count - 2 is the second-to-last grid row, so with 4 rows it reads row
                ' 2. Its cells 3, 1 and 8 fill the selection labels, but only if cell 0 is
                ' non-empty.
                If gr_menu_goi.Rows.Count > 1 Then
                    SoDong = (gr_menu_goi.Rows.Count - 2)
                    If gr_menu_goi.Rows(SoDong).Cells(0).Value.ToString <> "" Then
                        lbl_row_bill.Text = SoDong
                        lbl_mon_change.Text = gr_menu_goi.Rows(SoDong).Cells(3).Value.ToString
                        lbl_ms_mon_bill.Text = gr_menu_goi.Rows(SoDong).Cells(1).Value.ToString
                        lbl_ms_mon_chon_ban.Text = gr_menu_goi.Rows(SoDong).Cells(8).Value.ToString
                    End If

                End If
            Catch ex As Exception

            End Try
        Else
            ' With no open bill, or after an error, the ordered-items grid is emptied.
            gr_menu_goi.Rows.Clear()
        End If
        ' Both branches end by switching to TabPage4.
        TabControl1.SelectedTab = TabPage4
    End Sub
    ''' <summary>
    ''' Lists the customers whose ms_phong equals the bill id in lbl_ms_ban_chon. The grid is
    ''' cleared before the query, so a failed query leaves it empty and shows the error message.
    ''' </summary>
    Private Sub Load_cus()
        sqlStr = "Select * from khachhang where ms_phong=@ms_phong"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_phong", lbl_ms_ban_chon.Text)
        gr_ds_khach.Rows.Clear()
        Dim dt2 As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt2)
            If dt2.Rows.Count > 0 Then
                Dim index2 As Integer = 0
                Dim next_index = dt2.Rows.Count - 1
                ' Rows are added in order into a grid that was just cleared, so grid row index2
                ' matches table row index2. Each row receives that customer's ms in column 0 and
                ' name in column 1.
                For index2 = 0 To next_index
                    gr_ds_khach.Rows.Add()
                    gr_ds_khach.Rows(index2).Cells(0).Value = dt2.Rows(index2)("ms")
                    gr_ds_khach.Rows(index2).Cells(1).Value = dt2.Rows(index2)("name")
                Next
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
End Class
