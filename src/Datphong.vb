' Manages room bookings for one customer in a Windows Forms dialog, reading and writing the
' datphong table of a SQL Server database. Load takes the connection string and customer id from
' other open forms, fills the room, branch, VIP and search combo boxes, then shows the customer
' and their booking. The create, change, cancel and check-in buttons each ask the user to confirm,
' run one database method and then reload the booking through Load_dat. Each data method opens a
' new connection in the shared sqlCnn field and closes it in Finally. Several methods rely on
' lbl_ms_dat and lbl_ms_cus holding the current booking and customer ids.
Imports System.Data
Imports System.Data.SqlClient
Imports System.BitConverter
Public Class Datphong
    ''' <summary>
    ''' Shared by all query methods, and each one overwrites it with its own SQL before use.
    ''' </summary>
    Dim sqlStr As String = ""
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    ''' <summary>
    ''' Form-level table filled only by check_time_dat and check_ban, which clear it first. Other
    ''' methods declare a local dt that hides this one.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Connection string copied from Form1 in Load. Every query depends on it, so no data method
    ''' works before the form has loaded.
    ''' </summary>
    Dim sqlconec As String
    ''' <summary>
    ''' The order matters here. lbl_ms_cus must be set before load_cus_chon and Load_dat query by
    ''' it. Load_vip must run before load_cus_chon so the customer's vip id can be selected.
    ''' Load_phong must run before Load_dat selects a room by index.
    ''' </summary>
    Private Sub Datphong_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconec = Form1.tx_sql.Text
        cb_gioitinh.SelectedIndex = 0
        cb_phong.SelectedIndex = 0
        cb_status_phong.SelectedIndex = 0
        cb_phong_tim.SelectedIndex = 0
        lbl_ms_cus.Text = QL_ban_hang.lbl_ms_kh.Text
        Load_phong()
        load_chuoi()
        Load_vip()
        load_cus_chon()
        Load_dat()
    End Sub

    ''' <summary>
    ''' Binds the rooms of the current company and branch, ordered by ms, to cb_phong. A room's
    ''' position in that list plus one is the value bookings store as vitrip.
    ''' </summary>
    Private Sub Load_phong()
        sqlStr = "Select ms,namep,kindp,kindtt from phong where ms_company=@ms_company"
        sqlStr &= " and ms_chuoi=@ms_chuoi order by ms"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Dim dt As New DataTable
        Dim dt1 As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                cb_phong.DataSource = dt
                cb_phong.DisplayMember = "namep"
            End If
            ' dt1 gets a leading row with ms 0 before the same query fills it, so cb_phong_tim
            ' index i matches cb_phong index i-1. For example, the third room is cb_phong index 2
            ' and is stored as vitrip 3; it is index 3 in cb_phong_tim, which bt_tim uses directly
            ' as vitrip.
            dt1.Columns.Add("ms", GetType(Integer))
            dt1.Columns.Add("namep", GetType(String))
            dt1.Rows.Add(0, "Tất cả phòng")
            ' Fill adds the kindp and kindtt columns that dt1 lacks and appends the rooms after
            ' the leading row.
            sqlAdap.Fill(dt1)
            If dt1.Rows.Count > 0 Then
                cb_phong_tim.DataSource = dt1
                cb_phong_tim.ValueMember = "ms"
                cb_phong_tim.DisplayMember = "namep"
            End If
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    Private Sub load_chuoi()
        sqlStr = "Select * from info_company where ms_company=@ms_company"
        If Form1.tx_admin_login.Text <> "2" Then
            sqlStr &= " and ms=@ms_chuoi"
        End If
        sqlCnn = New SqlConnection(sqlconec)

        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Dim ds As New DataSet
        Try
            sqlCnn.Open()
            sqlAdap.Fill(ds)
            cb_chuoi.DataSource = ds.Tables(0)
            cb_chuoi.ValueMember = "ms"
            cb_chuoi.DisplayMember = "name1"
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Binds the company's VIP codes with ms as the value, so load_cus_chon can select a customer's
    ''' code by its stored vip id. The binding is skipped when the company has no codes.
    ''' </summary>
    Private Sub Load_vip()
        sqlStr = "Select * from vip  where ms_company=@ms_company"
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        Dim ds As New DataSet
        Try
            sqlCnn.Open()
            sqlAdap.Fill(ds)
            If ds.Tables(0).Rows.Count > 0 Then
                cb_code_vip.DataSource = ds.Tables(0)
                cb_code_vip.ValueMember = "ms"
                cb_code_vip.DisplayMember = "ma"
            End If
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Fills the customer fields from khachhang for the id in lbl_ms_cus. Returns True when the
    ''' customer exists and False when not. Any exception also gives False, because the Catch
    ''' returns nothing. A null column fails the implicit string conversion and leaves the later
    ''' fields unchanged.
    ''' </summary>
    Public Function load_cus_chon() As Boolean
        sqlStr = "Select * from khachhang where ms=@ms"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", lbl_ms_cus.Text)
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                lbl_ms_cus.Text = dt.Rows(0).Item("ms")
                tx_name.Text = dt.Rows(0).Item("name")
                tx_cmnd.Text = dt.Rows(0).Item("cmnd")
                cb_gioitinh.Text = dt.Rows(0).Item("gt")
                tx_namsinh.Text = dt.Rows(0).Item("namsinh")
                tx_tuoi.Text = dt.Rows(0).Item("tuoi")
                tx_sdt.Text = dt.Rows(0).Item("sdt")
                tx_diachi.Text = dt.Rows(0).Item("diachi")
                tx_email.Text = dt.Rows(0).Item("email")
                cb_code_vip.SelectedValue = dt.Rows(0).Item("vip")
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function
    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Close()
    End Sub

    ''' <summary>
    ''' Creates a booking only after the user confirms and check_time_dat finds no overlapping
    ''' booking for the chosen room. A successful insert reloads the grid and buttons through
    ''' Load_dat.
    ''' </summary>
    Private Sub bt_tao_don_hang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_tao_don_hang.Click
        If MsgBox("Bạn chắc chắn muốn đạt phòng này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If check_time_dat() = True Then
                MessageBox.Show("Phòng này đã được đặt trước trong thời gian này.")
            Else
                If add_new() Then
                    Load_dat()
                    MessageBox.Show("Đặt phòng thành công.")
                Else
                    MessageBox.Show("Đặt phòng thất bại.")
                End If
            End If
        End If
    End Sub
    Function check_time_dat() As Boolean
        Try
            ' Only bookings of the current branch are checked, leaving out the booking in
            ' lbl_ms_dat so a change is not compared with itself. Returns True on a clash, and
            ' also when the query fails.
            sqlStr = "Select * from datphong where vitrip=N'" & cb_phong.SelectedIndex + 1 & "' "
            ' A clash is an existing booking that contains the new start, contains the new end, or
            ' lies inside the new range, ends included. Ranges that only touch do not clash, such
            ' as an old end equal to the new start.
            sqlStr += "and ((batdau < CONVERT(VARCHAR(24),'" & pi_1.Value & "',113) and ketthuc > CONVERT(VARCHAR(24),'" & pi_1.Value & "',113)) "
            ' The picker values enter the SQL as text in the current culture's DateTime format, so
            ' SQL Server has to read that format when it compares them with batdau and ketthuc.
            sqlStr += "or (batdau < CONVERT(VARCHAR(24),'" & pi_2.Value & "',113) and ketthuc > CONVERT(VARCHAR(24),'" & pi_2.Value & "',113)) "
            sqlStr += "or (batdau >= CONVERT(VARCHAR(24),'" & pi_1.Value & "',113) and ketthuc <= CONVERT(VARCHAR(24),'" & pi_2.Value & "',113))) "
            sqlStr &= " and ms_chuoi=@ms_chuoi and CONVERT(NVARCHAR(50),ms)<>@ms_dat"
            sqlCnn = New SqlConnection(sqlconec)
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_dat", lbl_ms_dat.Text)
            sqlCnn.Open()
            ' check_ban also fills the form-level dt, so it is cleared here to drop rows from an
            ' earlier call.
            dt.Clear()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return True
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try


    End Function
    ''' <summary>
    ''' Inserts a booking for the customer in lbl_ms_cus with status 0, the server's current time as
    ''' datedat, and the current company and branch. Returns True when one row is inserted. On any
    ''' exception the Catch falls through and the function returns False.
    ''' </summary>
    Public Function add_new() As Boolean
        Dim time_disc As Double = 0
        Dim songay As TimeSpan
        Dim songay1 As TimeSpan
        Dim day As DateTime
        Dim day1 As DateTime
        Dim SongayTT As Integer = 0
        Dim SongayTT1 As Integer = 0
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            ' Prepayment text of three characters or fewer is stored as 0, so "500" is dropped.
            ' Longer text such as "1,500" passes through Format and VB's culture-dependent
            ' conversion to Double.
            If tx_tra_truoc.Text.Length > 3 Then
                time_disc = Format(tx_tra_truoc.Text, "")
            End If
            day = pi_1.Value.Date
            day1 = pi_2.Value.Date
            songay = day - Now
            songay1 = day1 - Now
            SongayTT = CInt(songay.TotalDays)
            SongayTT1 = CInt(songay1.TotalDays)
            sqlCnn.Open()
            sqlStr = "Insert into datphong (mskh,namekh,sdtkh,vitrip,namep,tratruoc,"
            sqlStr += "batdau,ketthuc,datedat,status,ms_company,ms_chuoi)"
            sqlStr += "Values (N'" & lbl_ms_cus.Text.Replace("'", "''") & "',"
            sqlStr += "N'" & tx_name.Text.Replace("'", "''") & "',"
            sqlStr += "N'" & tx_sdt.Text.Replace("'", "''") & "',"
            ' vitrip is the room's 1-based position in cb_phong, not its ms. Load_dat,
            ' gr_dat_MouseClick and bt_tim each turn it back into a combo index.
            sqlStr += "N'" & cb_phong.SelectedIndex + 1 & "',"
            sqlStr += "N'" & cb_phong.Text.Replace("'", "''") & "',"
            sqlStr += "N'" & time_disc & "',"
            ' Status 0 marks a booking that is not yet checked in. bt_tim finds it under
            ' cb_status_phong index 0, and chang_status_datphong later sets it to 1.
            sqlStr += "CONVERT(VARCHAR(24),'" & pi_1.Value & "',113),CONVERT(VARCHAR(24),'" & pi_2.Value & "',113),Getdate(),0,"
            sqlStr += "@ms_company,"
            sqlStr += "@ms_chuoi)"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlCmd.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            Dim rows As Integer = sqlCmd.ExecuteNonQuery
            If rows > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Shows only the first booking the query returns for the customer, in grid row 0, then copies
    ''' it into the edit controls and sets lbl_ms_dat. It writes to Rows(0) right after Rows.Clear,
    ''' counting on gr_dat still having one row. If that row is missing, the exception is swallowed
    ''' and nothing is shown.
    ''' </summary>
    Private Sub Load_dat()
        Dim time_disc As Double = 0
        sqlStr = "Select * from datphong where mskh=@mskh"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@mskh", lbl_ms_cus.Text)
        Dim day1 As Date
        Dim day2 As Date
        gr_dat.Rows.Clear()
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                time_disc = Format(dt.Rows(0).Item("tratruoc"), "")
                gr_dat.Rows(0).Cells(0).Value = dt.Rows(0).Item("ms")
                lbl_ms_dat.Text = dt.Rows(0).Item("ms")
                gr_dat.Rows(0).Cells(1).Value = dt.Rows(0).Item("mskh")
                gr_dat.Rows(0).Cells(2).Value = dt.Rows(0).Item("namekh")
                gr_dat.Rows(0).Cells(3).Value = dt.Rows(0).Item("sdtkh")
                gr_dat.Rows(0).Cells(4).Value = dt.Rows(0).Item("vitrip")
                ' Turns the stored 1-based vitrip back into a cb_phong index, so vitrip 3 selects
                ' index 2.
                cb_phong.SelectedIndex = dt.Rows(0).Item("vitrip") - 1
                gr_dat.Rows(0).Cells(5).Value = dt.Rows(0).Item("namep")
                ' Amounts above 999 get the culture's group separator, so 1500000 shows as
                ' 1,500,000 under a comma separator. This text is also copied to tx_tra_truoc,
                ' which add_new and chang_cus later convert back to a number.
                If time_disc > 999 Then
                    gr_dat.Rows(0).Cells(6).Value = Format(time_disc, "#,#")
                Else
                    gr_dat.Rows(0).Cells(6).Value = time_disc
                End If
                day1 = CDate(dt.Rows(0).Item("batdau"))
                gr_dat.Rows(0).Cells(7).Value = Format(day1, "dd/MM/yyyy")
                day2 = CDate(dt.Rows(0).Item("ketthuc"))
                gr_dat.Rows(0).Cells(8).Value = Format(day2, "dd/MM/yyyy")
                ' The pickers get midnight of each stored day, and chang_cus writes these picker
                ' values back as they stand.
                pi_1.Value = New Date(day1.Year, day1.Month, day1.Day)
                pi_2.Value = New Date(day2.Year, day2.Month, day2.Day)
                tx_tra_truoc.Text = gr_dat.Rows(0).Cells(6).Value
                bt_tao_don_hang.Enabled = False
                bt_change.Enabled = True
                bt_remove.Enabled = True
                ' Check-in is enabled only when the status filter is at index 0, the status that
                ' new bookings get.
                If cb_status_phong.SelectedIndex = 0 Then
                    bt_nhanphong.Enabled = True
                Else
                    bt_nhanphong.Enabled = False
                End If
            Else
                ' With no booking the id is cleared. Change, cancel and check-in all act on
                ' lbl_ms_dat, so they are disabled and only creating a booking is allowed.
                lbl_ms_dat.Text = ""
                bt_tao_don_hang.Enabled = True
                bt_change.Enabled = False
                bt_remove.Enabled = False
                bt_nhanphong.Enabled = False
            End If
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the clicked grid row back into the form, including its customer through load_cus_chon.
    ''' Clicking a row whose first cell is Nothing throws on ToString, and the click is silently
    ''' ignored.
    ''' </summary>
    Private Sub gr_dat_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr_dat.MouseClick
        Dim rowIndex As Integer
        Dim day1 As Date
        Try
            rowIndex = gr_dat.CurrentRow.Index
            If Not gr_dat.Rows(rowIndex).Cells(0).Value.ToString = "" Then
                lbl_ms_dat.Text = gr_dat.Rows(rowIndex).Cells(0).Value.ToString
                lbl_ms_cus.Text = gr_dat.Rows(rowIndex).Cells(1).Value.ToString
                load_cus_chon()
                ' The cell text is converted implicitly to a number before the subtraction, which
                ' maps vitrip back to the combo index.
                cb_phong.SelectedIndex = gr_dat.Rows(rowIndex).Cells(4).Value.ToString - 1
                tx_tra_truoc.Text = gr_dat.Rows(rowIndex).Cells(6).Value.ToString
                ' Parses with the same dd/MM/yyyy pattern the grid is filled with. The Nothing
                ' provider means the current culture is used.
                day1 = DateTime.ParseExact(gr_dat.Rows(rowIndex).Cells(7).Value.ToString, "dd/MM/yyyy", Nothing)
                pi_1.Value = New Date(day1.Year, day1.Month, day1.Day)
                day1 = DateTime.ParseExact(gr_dat.Rows(rowIndex).Cells(8).Value.ToString, "dd/MM/yyyy", Nothing)
                pi_2.Value = New Date(day1.Year, day1.Month, day1.Day)
                bt_tao_don_hang.Enabled = False
                bt_change.Enabled = True
                bt_remove.Enabled = True
                If cb_status_phong.SelectedIndex = 0 Then
                    bt_nhanphong.Enabled = True
                Else
                    bt_nhanphong.Enabled = False
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs the same clash check as creating a booking, then updates the booking in lbl_ms_dat and
    ''' reloads it through Load_dat.
    ''' </summary>
    Private Sub bt_change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_change.Click
        If MsgBox("Bạn chắc chắn muốn thay đổi?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If check_time_dat() = True Then
                MessageBox.Show("Phòng này đã được đặt trước trong thời gian này.")
            ElseIf chang_cus() Then
                Load_dat()
                MessageBox.Show("Thay đổi đặt phòng thành công.")
            Else
                MessageBox.Show("Thay đổi đặt phòng thất bại.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rewrites the room position and name, prepayment, start and end of the booking in lbl_ms_dat,
    ''' and sets datedat to the server's current time. The customer columns and status are not
    ''' touched. Returns True only when a row is updated, and False on any exception.
    ''' </summary>
    Public Function chang_cus() As Boolean
        Dim time_disc As Double = 0
        Dim songay As TimeSpan
        Dim songay1 As TimeSpan
        Dim day As DateTime
        Dim day1 As DateTime
        Dim SongayTT As Integer = 0
        Dim SongayTT1 As Integer = 0
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            ' Uses the same prepayment rule as add_new: text of three characters or fewer saves 0.
            If tx_tra_truoc.Text.Length > 3 Then
                time_disc = Format(tx_tra_truoc.Text, "")
            End If
            day = pi_1.Value.Date
            day1 = pi_2.Value.Date
            songay = day - Now
            songay1 = day1 - Now
            SongayTT = CInt(songay.TotalDays)
            SongayTT1 = CInt(songay1.TotalDays)
            sqlCnn.Open()
            sqlStr = "Update datphong set "
            sqlStr += "vitrip=N'" & cb_phong.SelectedIndex + 1 & "',"
            sqlStr += "namep=N'" & cb_phong.Text.Replace("'", "''") & "',"
            sqlStr += "tratruoc=N'" & time_disc & "',"
            sqlStr += "batdau=CONVERT(VARCHAR(24),'" & pi_1.Value & "',113),"
            sqlStr += "ketthuc=CONVERT(VARCHAR(24),'" & pi_2.Value & "',113),"
            sqlStr += "datedat=Getdate() "
            sqlStr += "where ms=@ms_dat"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms_dat", lbl_ms_dat.Text)
            Dim rows As Integer = sqlCmd.ExecuteNonQuery
            If rows > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Deletes the booking in lbl_ms_dat after the user confirms. Load_dat then shows the
    ''' customer's next remaining booking, if any, or resets the buttons for a new one.
    ''' </summary>
    Private Sub bt_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_remove.Click
        If MsgBox("Bạn chắc chắn muốn hủy đặt phòng này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If remove_hang() = True Then
                Load_dat()
                MessageBox.Show("Hủy đặt phòng thành công.")
            Else
                MessageBox.Show("Hủy đặt phòng thất bại.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True when a row is deleted. Returns False when the id matches nothing or the command
    ''' throws.
    ''' </summary>
    Public Function remove_hang() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            sqlStr = "Delete from datphong "
            sqlStr += "where ms=@ms_dat"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms_dat", lbl_ms_dat.Text)
            Dim rows As Integer = sqlCmd.ExecuteNonQuery
            If rows > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Check-in runs only when check_ban finds no open bill for the room. It hands the room
    ''' position, prepayment and customer id to QL_ban_hang, marks the booking status 1, starts
    ''' QL_ban_hang.ti_nhanphong and closes this form. The labels are written before the status
    ''' update, so after a failed update they keep the new values while the timer is not started.
    ''' </summary>
    Private Sub bt_nhanphong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_nhanphong.Click
        If MsgBox("Bạn chắc chắn muốn khách nhận phòng này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If check_ban() Then
                QL_ban_hang.lbl_vi_tri_ban.Text = cb_phong.SelectedIndex + 1
                QL_ban_hang.lbl_cus_tratruoc.Text = tx_tra_truoc.Text
                QL_ban_hang.lbl_ms_cus_nhanphong.Text = lbl_ms_cus.Text
                If Not chang_status_datphong() Then
                    MessageBox.Show("Nhận phòng thất bại.")
                    Exit Sub
                End If
                QL_ban_hang.ti_nhanphong.Start()
                Close()
            Else
                MessageBox.Show("Phòng này đang có khách.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Looks for an open bill (trangthai 1) whose name_ban equals the room's display name in this
    ''' company and branch. Returns True when the room is free. An exception returns False, so a
    ''' failed query is reported as an occupied room.
    ''' </summary>
    Public Function check_ban() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlStr = "Select top 1 ms from bill1 "
            sqlStr += "where name_ban = N'" & cb_phong.Text.Replace("'", "''") & "' and ms_company=@ms_company "
            sqlStr += "and ms_chuoi=@ms_chuoi and trangthai=1"
            dt.Clear()
            sqlCnn.Open()
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Sets status 1 on the booking in lbl_ms_dat, so it no longer shows under status filter index
    ''' 0. Returns True only when a row changes.
    ''' </summary>
    Public Function chang_status_datphong() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            sqlStr = "Update datphong set "
            sqlStr += "status=1 "
            sqlStr += "where ms=@ms_dat"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms_dat", lbl_ms_dat.Text)
            Dim rows As Integer = sqlCmd.ExecuteNonQuery
            If rows > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Searches the bookings of the whole company, not only the current branch. It filters by
    ''' status, an optional name or phone substring and an optional room, and lists every match in
    ''' gr_dat.
    ''' </summary>
    Private Sub bt_tim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_tim.Click
        Dim time_disc As Double = 0
        ' The combo index is used as the stored status, so index 0 finds new bookings and index 1
        ' finds checked-in ones.
        sqlStr = "Select * from datphong where status=" & cb_status_phong.SelectedIndex
        sqlStr &= " and ms_company=@ms_company "
        If tx_search.Text.Length > 0 Then
            sqlStr &= "and ("
            sqlStr &= "namekh like N'%" & tx_search.Text.Replace("'", "''") & "%' "
            sqlStr &= "or sdtkh like N'%" & tx_search.Text.Replace("'", "''") & "%')"
        End If
        ' Index 0 is the leading row with ms 0 added in Load_phong. Any other index equals the
        ' vitrip stored for that room.
        If Not cb_phong_tim.SelectedIndex = 0 Then
            sqlStr &= " and vitrip=" & cb_phong_tim.SelectedIndex
        End If

        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        Dim day1 As Date
        Dim day2 As Date
        gr_dat.Rows.Clear()
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                ' A row is added for every result except the last, because gr_dat keeps one row
                ' after Rows.Clear. With 3 results it adds 2 rows and fills rows 0 to 2.
                For i = 0 To dt.Rows.Count - 1
                    If Not i = dt.Rows.Count - 1 Then
                        gr_dat.Rows.Add()
                    End If
                    time_disc = Format(dt.Rows(i).Item("tratruoc"), "")
                    gr_dat.Rows(i).Cells(0).Value = dt.Rows(i).Item("ms")
                    gr_dat.Rows(i).Cells(1).Value = dt.Rows(i).Item("mskh")
                    gr_dat.Rows(i).Cells(2).Value = dt.Rows(i).Item("namekh")
                    gr_dat.Rows(i).Cells(3).Value = dt.Rows(i).Item("sdtkh")
                    gr_dat.Rows(i).Cells(4).Value = dt.Rows(i).Item("vitrip")
                    gr_dat.Rows(i).Cells(5).Value = dt.Rows(i).Item("namep")
                    If time_disc > 999 Then
                        gr_dat.Rows(i).Cells(6).Value = Format(time_disc, "#,#")
                    Else
                        gr_dat.Rows(i).Cells(6).Value = time_disc
                    End If
                    day1 = CDate(dt.Rows(i).Item("batdau"))
                    gr_dat.Rows(i).Cells(7).Value = Format(day1, "dd/MM/yyyy")
                    day2 = CDate(dt.Rows(i).Item("ketthuc"))
                    gr_dat.Rows(i).Cells(8).Value = Format(day2, "dd/MM/yyyy")
                Next
            End If
        Catch ex As Exception
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
End Class
