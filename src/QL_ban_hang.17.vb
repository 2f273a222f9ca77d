' Gives the sales form its billing behaviour: it works out the charge for a room's time, links a
' checked-in customer to a room, takes the customer's payment and lists cancelled items. The time
' charge reads ti_batdau and ti_ketthuc with the room grid gr_phong (selected by vitri) and the
' room-type grid gr_kindphong, and writes the result to tx_tien_gio. Payment keystrokes use the
' flags bolen_review and bolen to decide whether to recompute and close the table before in_bill
' prints. The database methods share the form-level fields sqlCnn, sqlCmd, sqlAdap, sqlStr and dt,
' building a fresh connection each time and disposing it in Finally.
Imports System.Data.SqlClient
Partial Public Class QL_ban_hang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the span from g1:p1 to g2:p2 as decimal hours rounded to two places, adding 24 when
    ''' the end hour is earlier than the start hour. When the end minutes are below the start
    ''' minutes, it borrows an hour. Example: 22:50 to 1:10 gives 24-22+1-1+(10+10)/60 = 2.33. If
    ''' anything throws, the Catch falls through and the function returns 0.
    ''' </summary>
    Public Function getkhoang(ByVal g1 As Integer, ByVal p1 As Integer, _
    ByVal g2 As Integer, ByVal p2 As Integer) As Double
        Try
            If g1 <= g2 Then
                If p1 <= p2 Then
                    Return Math.Round(Val(g2 - g1 + (p2 - p1) / 60), 2)
                Else
                    Return Math.Round(Val(g2 - g1 - 1 + (p2 + (60 - p1)) / 60), 2)
                End If
            Else
                If p1 <= p2 Then
                    Return Math.Round(Val(24 - g1 + g2 + (p2 - p1) / 60), 2)
                Else
                    Return Math.Round(Val(24 - g1 + g2 - 1 + (p2 + (60 - p1)) / 60), 2)
                End If
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Prices the time of the room at row vitri-1 of gr_phong and writes it to tx_tien_gio. There
    ''' are three paths: a room whose column 2 is 1 is billed by the hour with a first-hour rate;
    ''' any other room is billed by the day, with optional early and late surcharges; if either grid
    ''' is empty, hourly tiers come from the first room-type row. Locally declared numbers are
    ''' fallbacks used when no room-type row matches.
    ''' </summary>
    Private Sub tinh_tien_gio_oolldd()
        Try
            Dim ti As TimeSpan = ti_ketthuc - ti_batdau
            Dim ngay As Integer = 0
            Dim gio As Integer = 0
            Dim phut As Integer = 0
            Dim khoang_gio_dang_hat As Double = 0
            Dim khoang_ngay_dang_hat As Double = 0
            Dim tien_gio As Double = 0
            Dim phu_thu_sang As Double = 0
            Dim phu_thu_chieu As Double = 0
            ' TimeSpan.Days gives whole days, and Hours and Minutes give the remainders (0-23 and
            ' 0-59). The ToString round-trip only works because of implicit string-to-Integer
            ' conversion.
            ngay = ti.Days.ToString
            gio = ti.Hours.ToString
            phut = ti.Minutes.ToString
            If gr_phong.RowCount > 0 And gr_kindphong.RowCount > 0 Then
                If gr_phong.Rows(vitri - 1).Cells(2).Value = 1 Then
                    Dim lc1_kp As Integer = 1
                    Dim gione1_kp As Integer = 3
                    Dim gione2_kp As Integer = 5
                    Dim tien_gio1_kp As Double = 100000
                    Dim tien_gio2_kp As Double = 90000
                    Dim tien_gio3_kp As Double = 80000
                    Dim phu_thu_kp As Double = 0
                    ' Converts the span into decimal hours. For example, 0 days 3 h 30 min gives
                    ' 3.5.
                    khoang_gio_dang_hat = (ngay * 24 + gio) + phut / 60
                    khoang_gio_dang_hat = Math.Round(Val(khoang_gio_dang_hat), 2)
                    ' Copies the hourly tier settings from the room-type row whose column 0 equals
                    ' the room's column 1. If several rows match, the last one wins; if none
                    ' match, the fallbacks above stay.
                    For i1 As Integer = 0 To gr_kindphong.RowCount - 1
                        If gr_phong.Rows(vitri - 1).Cells(1).Value = gr_kindphong.Rows(i1).Cells(0).Value Then
                            lc1_kp = gr_kindphong.Rows(i1).Cells(2).Value
                            tien_gio1_kp = gr_kindphong.Rows(i1).Cells(3).Value
                            gione1_kp = gr_kindphong.Rows(i1).Cells(4).Value
                            tien_gio2_kp = gr_kindphong.Rows(i1).Cells(5).Value
                            gione2_kp = gr_kindphong.Rows(i1).Cells(6).Value
                            tien_gio3_kp = gr_kindphong.Rows(i1).Cells(7).Value
                        End If
                    Next
                    ' The first hour is charged flat at tien_gio1_kp, and the remaining hours at
                    ' tien_gio2_kp below gione2_kp, otherwise at tien_gio3_kp. With the fallbacks,
                    ' 3.5 h gives 2.5*90000+100000 = 325000, while 0.5 h is charged pro rata as
                    ' 0.5*100000 = 50000.
                    If khoang_gio_dang_hat > 1 Then
                        khoang_gio_dang_hat = khoang_gio_dang_hat - 1
                        If khoang_gio_dang_hat < gione2_kp Then tien_gio = khoang_gio_dang_hat * tien_gio2_kp Else tien_gio = khoang_gio_dang_hat * tien_gio3_kp
                        tien_gio = tien_gio + tien_gio1_kp
                    Else : tien_gio = khoang_gio_dang_hat * tien_gio1_kp
                    End If
                    ' Rounds to the nearest thousand: 123456 becomes 123000. Math.Round rounds
                    ' halves to even, so an exact 500 goes to the even thousand.
                    tien_gio = Math.Round(Val(tien_gio / 1000), 0) * 1000
                    tx_tien_gio.Text = tien_gio
                Else
                    ' Daily pricing: columns 8-13 hold the day tiers, and columns 14-27 hold the
                    ' surcharge boundary hours, percentages and bands for the early and late parts
                    ' of the stay.
                    Dim lc1 As Integer = 1
                    Dim gione1 As Integer = 3
                    Dim gione2 As Integer = 5
                    Dim tien_gio1 As Double = 500000
                    Dim tien_gio2 As Double = 400000
                    Dim tien_gio3 As Double = 300000
                    Dim sogio_trggd As Double = 0
                    Dim bd_masang As Integer = 0
                    Dim bd_macchieu As Integer = 0
                    Dim bd_giouu As Double = 0
                    Dim bd_giochieu As Double = 0
                    Dim tylephuthusang As Integer = 1
                    Dim tylegiamsang As Integer = 10
                    Dim khoangthresang As Integer = 3
                    Dim khoanggiamsang As Integer = 30
                    Dim khoangsogiosang As Integer = 5
                    Dim sogiogiamsang As Integer = 50
                    Dim tylephuthuchieu As Integer = 1
                    Dim tylegiamchieu As Integer = 10
                    Dim khoangthrechieu As Integer = 3
                    Dim khoanggiamchieu As Integer = 30
                    Dim khoangsogiochieu As Integer = 5
                    Dim sogiogiamchieu As Integer = 50
                    For i As Integer = 0 To gr_kindphong.RowCount - 1
                        If gr_phong.Rows(vitri - 1).Cells(1).Value = gr_kindphong.Rows(i).Cells(0).Value Then
                            lc1 = gr_kindphong.Rows(i).Cells(8).Value
                            tien_gio1 = gr_kindphong.Rows(i).Cells(9).Value
                            gione1 = gr_kindphong.Rows(i).Cells(10).Value
                            tien_gio2 = gr_kindphong.Rows(i).Cells(11).Value
                            gione2 = gr_kindphong.Rows(i).Cells(12).Value
                            tien_gio3 = gr_kindphong.Rows(i).Cells(13).Value
                            bd_masang = gr_kindphong.Rows(i).Cells(14).Value.ToString
                            bd_macchieu = gr_kindphong.Rows(i).Cells(15).Value.ToString
                            tylephuthusang = gr_kindphong.Rows(i).Cells(16).Value.ToString
                            tylegiamsang = gr_kindphong.Rows(i).Cells(17).Value.ToString
                            khoangthresang = gr_kindphong.Rows(i).Cells(18).Value.ToString
                            khoanggiamsang = gr_kindphong.Rows(i).Cells(19).Value.ToString
                            khoangsogiosang = gr_kindphong.Rows(i).Cells(20).Value.ToString
                            sogiogiamsang = gr_kindphong.Rows(i).Cells(21).Value.ToString
                            tylephuthuchieu = gr_kindphong.Rows(i).Cells(22).Value.ToString
                            tylegiamchieu = gr_kindphong.Rows(i).Cells(23).Value.ToString
                            khoangthrechieu = gr_kindphong.Rows(i).Cells(24).Value.ToString
                            khoanggiamchieu = gr_kindphong.Rows(i).Cells(25).Value.ToString
                            khoangsogiochieu = gr_kindphong.Rows(i).Cells(26).Value.ToString
                            sogiogiamchieu = gr_kindphong.Rows(i).Cells(27).Value.ToString
                        End If
                    Next
                    ' When bd_masang is 0, no surcharges apply and the stay is priced as
                    ' fractional days.
                    If bd_masang = 0 Then
                        ' gio is an Integer, so adding the minutes rounds back to a whole hour on
                        ' assignment. For example, 2 h 40 min becomes 3.
                        gio = gio + phut / 60
                        ' One day and 6 hours gives 1 + 6/24 = 1.25 days, which is below gione1
                        ' (fallback 3), so the charge is 1.25*500000 = 625000.
                        khoang_ngay_dang_hat = ngay + gio / 24
                        khoang_ngay_dang_hat = Math.Round(Val(khoang_ngay_dang_hat), 2)
                        If khoang_ngay_dang_hat < gione1 Then tien_gio = khoang_ngay_dang_hat * tien_gio1 Else If khoang_ngay_dang_hat < gione2 Then tien_gio = khoang_ngay_dang_hat * tien_gio2 Else tien_gio = khoang_ngay_dang_hat * tien_gio3
                        tien_gio = Math.Round(Val(tien_gio / 1000), 0) * 1000
                        tx_tien_gio.Text = tien_gio
                    Else
                        ' Surcharge path: total hours are rounded to a whole number, and the day
                        ' count is taken from them further down.
                        khoang_gio_dang_hat = ti.TotalHours
                        khoang_gio_dang_hat = Math.Round(Val(khoang_gio_dang_hat), 0)
                        ' If the stay starts before hour bd_macchieu, the hours before that
                        ' boundary are counted in bd_giouu and removed from the billable total.
                        ' The subtraction happens before the over-12 check, so those hours are
                        ' removed even when bd_giouu is then reset to 0.
                        If ti_batdau.Hour < bd_macchieu Then
                            bd_giouu = bd_macchieu - (ti_batdau.Hour + Math.Round(Val(ti_batdau.Minute / 60), 0))
                            khoang_gio_dang_hat = khoang_gio_dang_hat - bd_giouu
                            If bd_giouu > 12 Then bd_giouu = 0
                        End If
                        ' Hours past bd_macchieu at checkout become bd_giochieu. A value over 12
                        ' is treated as none.
                        If ti_ketthuc.Hour > bd_macchieu Then
                            bd_giochieu = ti_ketthuc.Hour + Math.Round(Val(ti_ketthuc.Minute / 60), 0) - bd_macchieu
                            If bd_giochieu > 12 Then bd_giochieu = 0
                        End If
                        ' Whole days come from rounding the hours over 24 with round-half-to-even:
                        ' 30 h gives 1.25, which becomes 1; 36 h gives 1.5, which becomes 2; and
                        ' 60 h gives 2.5, which becomes 2.
                        khoang_ngay_dang_hat = khoang_gio_dang_hat / 24
                        khoang_ngay_dang_hat = Math.Round(Val(khoang_ngay_dang_hat), 0)
                        ' Chooses the day tier, and keeps that tier's per-day rate in sogio_trggd
                        ' as the base for both surcharge percentages.
                        If khoang_ngay_dang_hat < gione1 Then
                            tien_gio = khoang_ngay_dang_hat * tien_gio1
                            sogio_trggd = tien_gio1
                        Else
                            If khoang_ngay_dang_hat < gione2 Then
                                tien_gio = khoang_ngay_dang_hat * tien_gio2
                                sogio_trggd = tien_gio2
                            Else
                                tien_gio = khoang_ngay_dang_hat * tien_gio3
                                sogio_trggd = tien_gio3
                            End If
                        End If
                        ' Late surcharge bands: below khoangthrechieu it uses tylegiamchieu %,
                        ' below khoangsogiochieu it uses khoanggiamchieu %, and above it uses
                        ' sogiogiamchieu %. A value exactly equal to khoangsogiochieu adds
                        ' nothing. With the fallbacks and a 500000 rate, 4 late hours fall in the
                        ' middle band: 30% = 150000.
                        If bd_giochieu > 0 Then
                            If bd_giochieu < khoangthrechieu Then
                                phu_thu_chieu = sogio_trggd * tylegiamchieu / 100
                            Else
                                If bd_giochieu < khoangsogiochieu Then
                                    phu_thu_chieu = sogio_trggd * khoanggiamchieu / 100
                                Else
                                    If bd_giochieu > khoangsogiochieu Then
                                        phu_thu_chieu = sogio_trggd * sogiogiamchieu / 100
                                    End If
                                End If
                            End If
                        End If
                        ' Early surcharge, using the same three-band rule with the morning
                        ' settings and bd_giouu.
                        If bd_giouu > 0 Then
                            If bd_giouu < khoangthresang Then
                                phu_thu_sang = sogio_trggd * tylegiamsang / 100
                            Else
                                If bd_giouu < khoangsogiosang Then
                                    phu_thu_sang = sogio_trggd * khoanggiamsang / 100
                                Else
                                    If bd_giouu > khoangsogiosang Then
                                        phu_thu_sang = sogio_trggd * sogiogiamsang / 100
                                    End If
                                End If
                            End If
                        End If
                        ' Unlike the other two paths, this total is not rounded to thousands.
                        tien_gio = tien_gio + phu_thu_sang + phu_thu_chieu
                        tx_tien_gio.Text = tien_gio
                    End If
                End If
            Else
                ' Fallback when gr_phong or gr_kindphong has no rows. Here the tier is chosen by
                ' the whole duration, with no flat first hour: with the fallbacks, 4 h is at least
                ' 3 and below 5, so it costs 4*90000 = 360000.
                Dim lc1_kp As Integer = 1
                Dim gione1_kp As Integer = 3
                Dim gione2_kp As Integer = 5
                Dim tien_gio1_kp As Double = 100000
                Dim tien_gio2_kp As Double = 90000
                Dim tien_gio3_kp As Double = 80000
                khoang_gio_dang_hat = (ngay * 24 + gio) + phut / 60
                khoang_gio_dang_hat = Math.Round(Val(khoang_gio_dang_hat), 2)
                If gr_kindphong.RowCount > 0 Then
                    lc1_kp = gr_kindphong.Rows(0).Cells(2).Value
                    tien_gio1_kp = gr_kindphong.Rows(0).Cells(3).Value
                    gione1_kp = gr_kindphong.Rows(0).Cells(4).Value
                    tien_gio2_kp = gr_kindphong.Rows(0).Cells(5).Value
                    gione2_kp = gr_kindphong.Rows(0).Cells(6).Value
                    tien_gio3_kp = gr_kindphong.Rows(0).Cells(7).Value
                End If
                If khoang_gio_dang_hat < gione1_kp Then tien_gio = khoang_gio_dang_hat * tien_gio1_kp Else If khoang_gio_dang_hat < gione2_kp Then tien_gio = khoang_gio_dang_hat * tien_gio2_kp Else tien_gio = khoang_gio_dang_hat * tien_gio3_kp
                tien_gio = Math.Round(Val(tien_gio / 1000), 0) * 1000
                tx_tien_gio.Text = tien_gio
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Double-clicking a customer row puts that row's code into lbl_ms_kh and opens Creat_khach. If
    ''' that window is already visible, it is closed and shown again rather than just focused. Rows
    ''' with an empty code are ignored, and a null cell throws into the silent Catch.
    ''' </summary>
    Private Sub gr_ds_khach_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr_ds_khach.MouseDoubleClick
        Try
            Dim o As Integer = gr_ds_khach.CurrentRow.Index
            If Not gr_ds_khach.Rows(o).Cells(0).Value.ToString = "" Then
                lbl_ms_kh.Text = gr_ds_khach.Rows(o).Cells(0).Value.ToString
                If Not Creat_khach.Visible Then
                    Creat_khach.Show()
                Else : Creat_khach.Close()
                    Creat_khach.Show()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the booking form, or restores and focuses it if it is already open.
    ''' </summary>
    Private Sub mm_ql_datphong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_ql_datphong.Click
        lbl_ms_kh.Text = "0" 'thay đổi khe cho hàm bên form đặt phòng để hàm đặt vừa là nhận phượng hoặc đặt phượng
        If Not Datphong.Visible Then
            Datphong.Show()
        Else : Datphong.WindowState = FormWindowState.Normal
            Datphong.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Acts as a one-shot deferred step: the timer stops itself first, so the body runs once per
    ''' Start.
    ''' </summary>
    Private Sub ti_nhanphong_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ti_nhanphong.Tick
        ti_nhanphong.Stop()
        Try
            ' Format on a string returns the text, which is then converted implicitly into the
            ' shared vitri and tien_tratruoc fields that the following calls read.
            vitri = Format(lbl_vi_tri_ban.Text)
            tien_tratruoc = Format(lbl_cus_tratruoc.Text)
            load_ban_chon()
            set_for_on()
            mo_ban()
            ' The start stamp is written as time followed by date, for example "14:05:09 -
            ' 21/03/2024".
            lbl_gio_batdau.Text = TimeOfDay.ToString("HH:mm:ss") & " - " & Format(System.DateTime.Now, "dd/MM/yyyy")
            ' The returned success flag is not checked here; a database error is already reported
            ' inside the function.
            chang_cus_datphong()
            tx_tra_truoc.Text = lbl_cus_tratruoc.Text
            Load_cus()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Sets the ms_phong of the khachhang row whose ms equals lbl_ms_cus_nhanphong to the selected
    ''' room code in lbl_ms_ban_chon. Returns True only when at least one row changed, and shows the
    ''' message and returns False on an exception.
    ''' </summary>
    Public Function chang_cus_datphong() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            sqlStr = "Update khachhang set "
            sqlStr = sqlStr & "ms_phong=@ms_phong "
            sqlStr = sqlStr & "where ms=@ms"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            ' sqlCmd is a shared field, so parameters left from an earlier command must be removed
            ' before the two names here are added again.
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms_phong", lbl_ms_ban_chon.Text)
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_cus_nhanphong.Text)
            Dim rowsaffected As Integer = sqlCmd.ExecuteNonQuery()
            If rowsaffected > 0 Then Return True Else Return False
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
            Return False
        Finally
            ' Besides the connection, this also disposes the shared command, adapter and DataTable
            ' fields, so later code using them must create new instances.
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Opens the money-entry window, closing and reshowing it if it is already visible.
    ''' </summary>
    Private Sub tx_kh_dua_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tx_kh_dua.Click
        If Not Input_money.Visible Then
            Input_money.Show()
        Else
            Input_money.Close()
            Input_money.Show()
        End If
    End Sub
    ''' <summary>
    ''' Only digits and backspace (code 8) reach the box; every other key is marked handled. Enter
    ''' is suppressed as text but still starts the checkout below.
    ''' </summary>
    Private Sub tx_kh_dua_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_kh_dua.KeyPress
        Try
            If Not Asc(e.KeyChar) = 8 Then
                If Not Char.IsDigit(e.KeyChar) Then
                    e.Handled = True
                End If
            End If
            ' On Enter, the bill is titled as a payment slip. In review mode it only prints. When
            ' bolen is set, it first recomputes the time charge and totals and closes the table in
            ' that order, so the printed bill carries the final figures.
            If e.KeyChar = Chr(13) Then
                title_bill = "PHIẾU THANH TOÁN"
                If bolen_review Then
                    in_bill()
                Else
                    If bolen Then
                        tinh_tien_gio()
                        tinh_tong_tien()
                        finish_table()
                        in_bill()
                    Else
                        in_bill()
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The amount paid is typed in thousands: with a total of 325000, typing 500 gives kh_dua
    ''' 500000 and change 175000, shown as "175,000". An empty box or "0" is taken as paying exactly
    ''' the total, with zero change. Underpayment shows as negative change.
    ''' </summary>
    Private Sub tx_kh_dua_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tx_kh_dua.TextChanged
        Try
            tong5 = Format(tx_tong_tien.Text)
            If Not tx_kh_dua.Text = "" And Not tx_kh_dua.Text = "0" Then
                kh_dua = Format(tx_kh_dua.Text)
                kh_dua = kh_dua * 1000
                thoilai = kh_dua - tong5
            Else
                kh_dua = tong5
                thoilai = 0
            End If
            ' Values within ±999 skip the "#,#" pattern because that pattern renders zero as an
            ' empty string.
            If thoilai > 999 Or thoilai < -999 Then
                tx_thoi_lai.Text = Format(thoilai, "#,#")
            Else
                tx_thoi_lai.Text = thoilai
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' In review mode, the six amount boxes become read-only so a reviewed bill cannot be edited;
    ''' otherwise they are editable again.
    ''' </summary>
    Private Sub lock_reviewer_text()
        If bolen_review Then
            tx_tien_gio.ReadOnly = True
            tx_phu_thu.ReadOnly = True
            tx_tra_truoc.ReadOnly = True
            tx_tien_thuc_don.ReadOnly = True
            tx_tien_giam.ReadOnly = True
            tx_tong_tien.ReadOnly = True
        Else
            tx_tien_gio.ReadOnly = False
            tx_phu_thu.ReadOnly = False
            tx_tra_truoc.ReadOnly = False
            tx_tien_thuc_don.ReadOnly = False
            tx_tien_giam.ReadOnly = False
            tx_tong_tien.ReadOnly = False
        End If
    End Sub
    ''' <summary>
    ''' Switches to the sold-items tab, then opens the search window or restores it if it is already
    ''' open.
    ''' </summary>
    Private Sub mm_search_sp_dv_da_ban_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mm_search_sp_dv_da_ban.Click
        TabControl1.SelectedTab = tab_sp_dv_da_ban
        If Not Search_mon.Visible Then
            Search_mon.Show()
        Else
            Search_mon.WindowState = FormWindowState.Normal
            Search_mon.Focus()
        End If
    End Sub
    ''' <summary>
    ''' One-shot timer: the first choice in the search window's kind box loads sold items, and any
    ''' other choice loads cancelled or reduced items, with the column 0 header relabelled to match.
    ''' </summary>
    Private Sub ti_load_mon_search_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ti_load_mon_search.Tick
        Try
            ti_load_mon_search.Stop()
            If Search_mon.cb_kind_mon.SelectedIndex = 0 Then
                gr_search_mon.Columns(0).HeaderText = "SP dịch vụ đã bán"
                Load_mon_search()
            Else
                gr_search_mon.Columns(0).HeaderText = "SP dịch vụ bị hủy hoặc bị bớt"
                Load_mon_huy()
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs the SQL text held in lbl_query_mon_delete and lists each result's item, quantity,
    ''' total, table, staff name and deletion time. It then sums the quantity and total columns into
    ''' a bold "Tổng" row and enables printing only when there are rows.
    ''' </summary>
    Private Sub Load_mon_huy()
        sqlStr = lbl_query_mon_delete.Text
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        ' The grid is cleared before the query runs, so a failed query leaves it empty.
        gr_search_mon.Rows.Clear()
        Dim dem As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dem)
            If dem.Rows.Count > 0 Then
                gr_search_mon.Columns(3).Visible = True
                gr_search_mon.Columns(4).Visible = True
                gr_search_mon.Columns(5).Visible = True
                Dim i As Integer
                For i = 0 To dem.Rows.Count - 1
                    gr_search_mon.Rows.Add()
                    ' Numbers above 999 get thousands separators; smaller ones are stored raw so
                    ' that 0 is not blanked by "#,#".
                    sothuc1 = Format(dem.Rows(i)("soluong"))
                    sothuc2 = Format(dem.Rows(i)("tonggia"))
                    gr_search_mon.Rows(i).Cells(0).Value = dem.Rows(i)("mon")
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
                    gr_search_mon.Rows(i).Cells(3).Value = dem.Rows(i)("nameban")
                    gr_search_mon.Rows(i).Cells(4).Value = dem.Rows(i)("namenv")
                    ' A null datedelete value cannot become a Date; the exception lands in the
                    ' Catch, which disables printing and shows the error.
                    Dim ti As Date = dem.Rows(i)("datedelete")
                    gr_search_mon.Rows(i).Cells(5).Value = ti.ToString("HH:mm:ss") & " - " & Format(ti, "dd/MM/yyyy")
                Next
                sothuc1 = 0
                sothuc2 = 0
                ' Re-sums the displayed cells instead of the query rows, counting only rows whose
                ' first cell shows text.
                For j As Integer = 0 To gr_search_mon.Rows.Count - 1
                    If gr_search_mon.Rows(j).Cells(0).FormattedValue <> "" Then
                        If Not gr_search_mon.Rows(j).Cells(1).Value.ToString = "" Then
                            tong1 = Format(gr_search_mon.Rows(j).Cells(1).Value.ToString)
                            sothuc1 = sothuc1 + tong1
                        End If
                        If Not gr_search_mon.Rows(j).Cells(2).Value.ToString = "" Then
                            tong2 = Format(gr_search_mon.Rows(j).Cells(2).Value.ToString)
                            sothuc2 = sothuc2 + tong2
                        End If
                    End If
                Next
                ' The totals are written into whichever row is currently last in the grid.
                If sothuc1 > 999 Then
                    gr_search_mon.Rows(gr_search_mon.Rows.Count - 1).Cells(1).Value = Format(sothuc1, "#,#")
                Else
                    gr_search_mon.Rows(gr_search_mon.Rows.Count - 1).Cells(1).Value = sothuc1
                End If
                If sothuc2 > 999 Then
                    gr_search_mon.Rows(gr_search_mon.Rows.Count - 1).Cells(2).Value = Format(sothuc2, "#,#")
                Else
                    gr_search_mon.Rows(gr_search_mon.Rows.Count - 1).Cells(2).Value = sothuc2
                End If
                gr_search_mon.Rows(gr_search_mon.Rows.Count - 1).Cells(0).Style.Font = New Font("Arial", 14, System.Drawing.FontStyle.Bold)
                gr_search_mon.Rows(gr_search_mon.Rows.Count - 1).Cells(1).Style.Font = New Font("Arial", 14, System.Drawing.FontStyle.Bold)
                gr_search_mon.Rows(gr_search_mon.Rows.Count - 1).Cells(2).Style.Font = New Font("Arial", 14, System.Drawing.FontStyle.Bold)
                gr_search_mon.Rows(gr_search_mon.Rows.Count - 1).Cells(0).Value = "Tổng"
                gr_search_mon.Rows(gr_search_mon.Rows.Count - 1).Cells(1).Style.ForeColor = Color.Green
                gr_search_mon.Rows(gr_search_mon.Rows.Count - 1).Cells(2).Style.ForeColor = Color.Red
                ' Printing is allowed only when the query returned rows.
                Search_mon.bt_in_ra.Enabled = True
            Else : Search_mon.bt_in_ra.Enabled = False
            End If
        Catch ex As System.Exception
            Search_mon.bt_in_ra.Enabled = False
            MessageBox.Show(ex.Message)
        Finally
            ' The connection and adapter are created by this method, so they are closed and
            ' disposed here whether or not the load succeeded.
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
End Class
