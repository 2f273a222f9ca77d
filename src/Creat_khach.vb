' Runs a customer window that lists, searches, adds, edits and deletes rows of the khachhang table
' for the current company and chain, and assigns customers to rooms taken from bill1. On load it
' fills the chain, VIP and room combo boxes and then either shows the customer whose id is in
' QL_ban_hang.lbl_ms_kh or lists the guests of the selected room. Every query opens its own
' SqlConnection from the connection string read at load, and closes and disposes it in a Finally
' block; errors are caught and dropped, so failures show only as empty lists or a False result.
' The class-level dt table carries matches from the duplicate-phone checks to the button handlers,
' and alow_load_auto decides whether a room change reloads the grid. Choosing a customer writes
' its id back to QL_ban_hang.lbl_ms_kh before an order can be started.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Public Class Creat_khach
    ''' <summary>
    ''' Holds the SQL text of whichever method ran last; each method rebuilds it from scratch before
    ''' use.
    ''' </summary>
    Dim sqlStr As String = ""
    ''' <summary>
    ''' Replaced with a new connection at the start of every query method, so this initial instance,
    ''' which has no connection string, is never opened.
    ''' </summary>
    Dim sqlCnn As New SqlConnection
    ''' <summary>
    ''' One command object shared by the insert, update and delete methods; each sets its
    ''' Connection, CommandText and parameters anew, clearing the old parameters first.
    ''' </summary>
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    ''' <summary>
    ''' Shared result table: check_cus_add and check_cus leave their phone matches here for the
    ''' click handlers to read, load_cus_chon lists room guests through it, and add_new uses it to
    ''' read back the new id.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Connection string copied from Form1.tx_sql at load; every query depends on the Load handler
    ''' having run first.
    ''' </summary>
    Dim sqlconec As String
    ''' <summary>
    ''' While False, a change of the room combo does not reload the grid. It stays False during the
    ''' whole Load so that binding and preselecting rooms cannot fire Load_cus_lam_moi early.
    ''' </summary>
    Dim alow_load_auto As Boolean = False

    Private Sub Creat_khach_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cb_gioitinh.SelectedIndex = 0
        ' The connection string must be set before any of the loaders below run.
        sqlconec = Form1.tx_sql.Text

        ' The order matters: Load_phong reads cb_chuoi.SelectedValue, so chains load first, and
        ' the VIP and room lists must already be bound before load_cus_chon or Load_cus set
        ' SelectedValue on them.
        load_chuoi()
        Load_vip()
        Load_phong()
        ' load_cus_chon returns False when QL_ban_hang.lbl_ms_kh matches no customer of this
        ' chain, or when its query fails; only then is the room's guest list loaded instead.
        If Not load_cus_chon() Then
            Load_cus()
        End If
        alow_load_auto = True
    End Sub

    ''' <summary>
    ''' Binds cb_code_vip to the company's VIP levels, using ms as the value and ma as the text. If
    ''' the company has none, it first inserts a VIP0 row with a discount of 0 and fills again, so
    ''' the combo always has at least that entry after a successful run.
    ''' </summary>
    Private Sub Load_vip()
        sqlStr = "Select * from vip  where ms_company=@ms_company"
        sqlCnn = New SqlConnection(sqlconec)
        ' The shared command is pointed at this method's connection so the insert in the empty
        ' branch runs on the connection opened below.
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
            Else
                sqlStr = "Insert vip (ma,giam,ms_company) "
                sqlStr += "Values(N'VIP0',N'0',"
                sqlStr += "@ms_company)"
                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                sqlCmd.Parameters.Clear()
                sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                ' The connection is already open from the Fill above, so the insert runs on it
                ' directly.
                sqlCmd.ExecuteNonQuery()
                sqlStr = "Select * from vip  where ms_company=@ms_company"
                ' The adapter still has its original SELECT, so this second Fill re-reads the
                ' company's VIP rows into the same DataSet, which now include the inserted VIP0
                ' row.
                sqlAdap.Fill(ds)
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
    ''' Lists the guests of one room in this chain in gr_khach, first selecting in cb_phong the room
    ''' that QL_ban_hang passed in lbl_ms_ban_chon, unless that value is "0".
    ''' </summary>
    Private Sub Load_cus()
        Try
            If Not (QL_ban_hang.lbl_ms_ban_chon.Text = "0") Then
                ' alow_load_auto is still False during Load, so this selection does not trigger
                ' Load_cus_lam_moi.
                cb_phong.SelectedValue = QL_ban_hang.lbl_ms_ban_chon.Text
            Else

            End If
            sqlStr = "Select * from khachhang where ms_phong=@ms_phong "
            sqlStr += "and ms_chuoi=@ms_chuoi"
            sqlCnn = New SqlConnection(sqlconec)
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
            ' Concatenating with "" turns a missing selection (Nothing) into an empty string, so
            ' the parameter always has a value.
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_phong", "" & cb_phong.SelectedValue)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            ' The grid is cleared before the query, so if the query fails the grid stays empty.
            gr_khach.Rows.Clear()
            Dim dt As New DataTable
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                ' Adds one row fewer than the result count and fills the row that is left after
                ' Clear last; with three results, rows are added at ix 0 and 1 and the third
                ' result goes into the row that was already there. Cells 0 to 10 follow the column
                ' order ms, name, cmnd, gt, namsinh, tuoi, sdt, diachi, email, vip, ms_phong.
                For ix As Integer = 0 To dt.Rows.Count - 1
                    If Not ix = dt.Rows.Count - 1 Then
                        gr_khach.Rows.Add()
                    End If
                    gr_khach.Rows(ix).Cells(0).Value = dt.Rows(ix)("ms")
                    gr_khach.Rows(ix).Cells(1).Value = dt.Rows(ix)("name")
                    gr_khach.Rows(ix).Cells(2).Value = dt.Rows(ix)("cmnd")
                    gr_khach.Rows(ix).Cells(3).Value = dt.Rows(ix)("gt")
                    gr_khach.Rows(ix).Cells(4).Value = dt.Rows(ix)("namsinh")
                    gr_khach.Rows(ix).Cells(5).Value = dt.Rows(ix)("tuoi")
                    gr_khach.Rows(ix).Cells(6).Value = dt.Rows(ix)("sdt")
                    gr_khach.Rows(ix).Cells(7).Value = dt.Rows(ix)("diachi")
                    gr_khach.Rows(ix).Cells(8).Value = dt.Rows(ix)("email")
                    gr_khach.Rows(ix).Cells(9).Value = dt.Rows(ix)("vip")
                    gr_khach.Rows(ix).Cells(10).Value = dt.Rows(ix)("ms_phong")
                Next
            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Reloads gr_khach with the guests of the room currently selected in cb_phong for this chain.
    ''' It runs on a room change when alow_load_auto is True, and after a successful add, change or
    ''' remove, so the grid shows the room just edited.
    ''' </summary>
    Private Sub Load_cus_lam_moi()
        sqlStr = "Select * from khachhang where ms_phong=@ms_phong "
        sqlStr += "and ms_chuoi=@ms_chuoi"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_phong", "" & cb_phong.SelectedValue)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        ' The grid is cleared before the Try, so an error during the query leaves it empty rather
        ' than stale.
        gr_khach.Rows.Clear()
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                For ix As Integer = 0 To dt.Rows.Count - 1
                    If Not ix = dt.Rows.Count - 1 Then
                        gr_khach.Rows.Add()
                    End If
                    gr_khach.Rows(ix).Cells(0).Value = dt.Rows(ix)("ms")
                    gr_khach.Rows(ix).Cells(1).Value = dt.Rows(ix)("name")
                    gr_khach.Rows(ix).Cells(2).Value = dt.Rows(ix)("cmnd")
                    gr_khach.Rows(ix).Cells(3).Value = dt.Rows(ix)("gt")
                    gr_khach.Rows(ix).Cells(4).Value = dt.Rows(ix)("namsinh")
                    gr_khach.Rows(ix).Cells(5).Value = dt.Rows(ix)("tuoi")
                    gr_khach.Rows(ix).Cells(6).Value = dt.Rows(ix)("sdt")
                    gr_khach.Rows(ix).Cells(7).Value = dt.Rows(ix)("diachi")
                    gr_khach.Rows(ix).Cells(8).Value = dt.Rows(ix)("email")
                    gr_khach.Rows(ix).Cells(9).Value = dt.Rows(ix)("vip")
                    gr_khach.Rows(ix).Cells(10).Value = dt.Rows(ix)("ms_phong")
                Next
            Else

            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Fills the form with the customer whose id is in QL_ban_hang.lbl_ms_kh and lists everyone in
    ''' that customer's room. Returns True only when that customer exists in this chain; no match
    ''' returns False, and an exception reaches the empty Catch and returns the default False.
    ''' </summary>
    Public Function load_cus_chon() As Boolean
        sqlStr = "Select * from khachhang where ms=@ms "
        sqlStr += "and ms_chuoi=@ms_chuoi"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", QL_ban_hang.lbl_ms_kh.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                lbl_ms_cus.Text = dt.Rows(0)("ms")
                tx_name.Text = dt.Rows(0)("name")
                tx_cmnd.Text = dt.Rows(0)("cmnd")
                cb_gioitinh.Text = dt.Rows(0)("gt")
                tx_namsinh.Text = dt.Rows(0)("namsinh")
                tx_tuoi.Text = dt.Rows(0)("tuoi")
                tx_sdt.Text = dt.Rows(0)("sdt")
                tx_diachi.Text = dt.Rows(0)("diachi")
                tx_email.Text = dt.Rows(0)("email")
                ' The VIP and room combos are bound by Load_vip and Load_phong, so these values
                ' must be ms keys from those lists to select anything.
                cb_code_vip.SelectedValue = dt.Rows(0)("vip")
                cb_phong.SelectedValue = dt.Rows(0)("ms_phong")
                ' If the stored room does not match any bound room value, the selection stays
                ' empty and adding, changing, removing and room choice are all locked. Otherwise
                ' only Add is disabled, because the customer already exists.
                If String.IsNullOrEmpty(cb_phong.SelectedValue) Then
                    bt_add.Enabled = False
                    cb_phong.Enabled = False
                    bt_change.Enabled = False
                    bt_remove.Enabled = False
                Else
                    bt_add.Enabled = False
                    bt_change.Enabled = True
                    bt_remove.Enabled = True
                End If
                ' This second query filters only by room, not by chain, and reuses the connection
                ' that is still open from the first Fill.
                sqlStr = "Select * from khachhang where ms_phong=@ms_phong"
                sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
                sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_phong", "" & dt.Rows(0)("ms_phong"))
                gr_khach.Rows.Clear()
                ' Me.dt is the class-level table, not the local dt above, so the room list
                ' replaces whatever the duplicate checks left there.
                Me.dt.Clear()
                sqlAdap.Fill(Me.dt)
                If Me.dt.Rows.Count > 0 Then
                    For ix As Integer = 0 To Me.dt.Rows.Count - 1
                        If Not ix = Me.dt.Rows.Count - 1 Then
                            gr_khach.Rows.Add()
                        End If
                        gr_khach.Rows(ix).Cells(0).Value = Me.dt.Rows(ix)("ms")
                        gr_khach.Rows(ix).Cells(1).Value = Me.dt.Rows(ix)("name")
                        gr_khach.Rows(ix).Cells(2).Value = Me.dt.Rows(ix)("cmnd")
                        gr_khach.Rows(ix).Cells(3).Value = Me.dt.Rows(ix)("gt")
                        gr_khach.Rows(ix).Cells(4).Value = Me.dt.Rows(ix)("namsinh")
                        gr_khach.Rows(ix).Cells(5).Value = Me.dt.Rows(ix)("tuoi")
                        gr_khach.Rows(ix).Cells(6).Value = Me.dt.Rows(ix)("sdt")
                        gr_khach.Rows(ix).Cells(7).Value = Me.dt.Rows(ix)("diachi")
                        gr_khach.Rows(ix).Cells(8).Value = Me.dt.Rows(ix)("email")
                        gr_khach.Rows(ix).Cells(9).Value = Me.dt.Rows(ix)("vip")
                        gr_khach.Rows(ix).Cells(10).Value = Me.dt.Rows(ix)("ms_phong")
                    Next
                End If
                ' Return inside Try still runs the Finally block, so the connection is closed on
                ' both the True and the False path.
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

    ''' <summary>
    ''' Binds cb_phong to the open bill1 rows (trangthai=1) of the selected chain, with ms as the
    ''' value and name_ban as the text, and adds a placeholder row with ms 0 that stands for no
    ''' room.
    ''' </summary>
    Private Sub Load_phong()
        sqlStr = "Select * from bill1 where ms_company=@ms_company"
        sqlStr += " and trangthai=1"
        sqlStr += " and ms_chuoi=@ms_chuoi"
        ' Needs cb_chuoi to be bound already; if it has no selection, SelectedValue is Nothing and
        ' ToString throws before the Try, so the exception goes to the caller.
        Dim ms_chuoi As String = cb_chuoi.SelectedValue.ToString
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", ms_chuoi)
        sqlCmd.Connection = sqlCnn
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            ' Rows.Add fills columns by position, so 0 goes into the first column of bill1 and the
            ' text into the second; the code expects those to be ms and name_ban.
            dt.Rows.Add(0, "Chưa nhận phòng")
            ' The count is at least 1 after the placeholder was added, so the combo is bound
            ' whenever the Fill succeeded.
            If dt.Rows.Count > 0 Then
                cb_phong.DataSource = dt
                cb_phong.ValueMember = "ms"
                cb_phong.DisplayMember = "name_ban"
            End If
            ' Starts on the placeholder room 0; add_new and chang_cus save status 0 for that
            ' value.
            cb_phong.SelectedValue = 0
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Binds cb_chuoi to the company's chains, showing name1 and using ms as the value. When
    ''' Form1.tx_admin_login is "2", all chains of the company are listed; for any other value only
    ''' the chain in Form1.tx_ms_chuoi is listed.
    ''' </summary>
    Private Sub load_chuoi()
        sqlStr = "Select * from info_company where ms_company=@ms_company"
        If Not Form1.tx_admin_login.Text = "2" Then
            sqlStr += " and ms=@ms"
        End If
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        ' @ms is always added even when the SQL above does not use it.
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", Form1.tx_ms_chuoi.Text)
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

    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds a customer after checking for another customer of the company with the same phone
    ''' number. On a duplicate the user either adds anyway or, by answering No, loads the existing
    ''' customer into the form. Name and phone are required on every add path.
    ''' </summary>
    Private Sub bt_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add.Click
        Try
            ' check_cus_add leaves the matching customers in the shared dt, which the No branch
            ' below reads.
            If check_cus_add() Then
                If MsgBox("Khách hàng này đã tồn tại. Bạn có tạo mới không?", MsgBoxStyle.YesNo, "Chú ý") = vbYes Then
                    If tx_name.Text.Length < 1 Then
                        MessageBox.Show("Vui lòng nhập tên khách hàng.")
                    Else
                        If tx_sdt.Text.Length < 1 Then
                            MessageBox.Show("Vui lòng nhập số điện thoại.")
                        Else
                            If add_new() = True Then
                                ' After a successful insert the grid is reloaded for the selected
                                ' room so the new customer shows up.
                                Load_cus_lam_moi()
                                bt_tao_don_hang.Enabled = True
                                MessageBox.Show("Thêm khách hàng thành công.")
                            Else
                                bt_tao_don_hang.Enabled = False
                                MessageBox.Show("Thêm khách hàng thất bại.")
                            End If
                        End If
                    End If
                Else
                    ' Shows the first existing customer with this phone and switches the buttons
                    ' to edit mode, as if that customer had been picked.
                    lbl_ms_cus.Text = dt.Rows(0)("ms")
                    tx_name.Text = dt.Rows(0)("name")
                    tx_cmnd.Text = dt.Rows(0)("cmnd")
                    cb_gioitinh.Text = dt.Rows(0)("gt")
                    tx_namsinh.Text = dt.Rows(0)("namsinh")
                    tx_tuoi.Text = dt.Rows(0)("tuoi")
                    tx_sdt.Text = dt.Rows(0)("sdt")
                    tx_diachi.Text = dt.Rows(0)("diachi")
                    tx_email.Text = dt.Rows(0)("email")
                    cb_code_vip.SelectedValue = dt.Rows(0)("vip")
                    bt_add.Enabled = False
                    bt_change.Enabled = True
                    bt_remove.Enabled = True
                    bt_tao_don_hang.Enabled = True
                End If
            Else
                ' Without a duplicate, or with an empty phone (which check_cus_add reports as no
                ' duplicate), the same checks run before the insert, so an empty phone is stopped
                ' here.
                If tx_name.Text.Length < 1 Then
                    MessageBox.Show("Vui lòng nhập tên khách hàng.")
                Else
                    If tx_sdt.Text.Length < 1 Then
                        MessageBox.Show("Vui lòng nhập số điện thoại.")
                    Else
                        If add_new() = True Then
                            bt_tao_don_hang.Enabled = True
                            Load_cus_lam_moi()
                            MessageBox.Show("Thêm khách hàng mới thành công.")
                        Else
                            bt_tao_don_hang.Enabled = False
                            MessageBox.Show("Thêm khách hàng mới thất bại.")
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns True when any customer of this company, in any chain, already has the phone in
    ''' tx_sdt, and leaves those rows in the shared dt. An empty phone returns False without a
    ''' query; a failed query returns the default False.
    ''' </summary>
    Public Function check_cus_add() As Boolean
        If tx_sdt.Text = "" Then
            Return False
        Else
            sqlStr = "Select * from khachhang where sdt=@sdt and ms_company=@ms_company"
            sqlCnn = New SqlConnection(sqlconec)
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@sdt", tx_sdt.Text)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            ' Clearing dt first keeps earlier results from mixing with this check's matches.
            dt.Clear()
            Try
                sqlCnn.Open()
                sqlAdap.Fill(dt)
                If dt.Rows.Count > 0 Then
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
        End If
    End Function
    ''' <summary>
    ''' Inserts the form's data as a new khachhang row for this company and chain, with thamgia set
    ''' to the server's current date, then looks up the new row's id and writes it to tx_ms_custome
    ''' and QL_ban_hang.lbl_ms_kh. Returns True when the insert touched a row; errors give False.
    ''' </summary>
    Public Function add_new() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            sqlStr = "Insert into khachhang (name,cmnd,gt,namsinh,tuoi,sdt,"
            sqlStr += "diachi,email,vip,thamgia,ms_phong,status,ms_company,ms_chuoi)"
            sqlStr += "Values (@name,"
            sqlStr += "@cmnd,"
            sqlStr += "@gt,"
            sqlStr += "@namsinh,"
            sqlStr += "@tuoi,"
            sqlStr += "@sdt,"
            sqlStr += "@diachi,"
            sqlStr += "@email,"
            sqlStr += "@vip,"
            sqlStr += "Getdate(),@ms_phong,"
            ' The status column follows the room choice: the placeholder room 0 gives N'0', any
            ' real room, such as ms 5, gives N'1'.
            If (cb_phong.SelectedValue = 0) Then
                sqlStr += "N'" & 0 & "',"
            Else
                sqlStr += "N'" & 1 & "',"
            End If
            sqlStr += "@ms_company,"
            sqlStr += "@ms_chuoi)"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@name", tx_name.Text)
            sqlCmd.Parameters.AddWithValue("@cmnd", tx_cmnd.Text)
            sqlCmd.Parameters.AddWithValue("@gt", cb_gioitinh.Text)
            sqlCmd.Parameters.AddWithValue("@namsinh", tx_namsinh.Text)
            sqlCmd.Parameters.AddWithValue("@tuoi", tx_tuoi.Text)
            sqlCmd.Parameters.AddWithValue("@sdt", tx_sdt.Text)
            sqlCmd.Parameters.AddWithValue("@diachi", tx_diachi.Text)
            sqlCmd.Parameters.AddWithValue("@email", tx_email.Text)
            ' vip and ms_phong take the combos' selected keys; "" & turns a missing selection into
            ' an empty string.
            sqlCmd.Parameters.AddWithValue("@vip", "" & cb_code_vip.SelectedValue)
            sqlCmd.Parameters.AddWithValue("@ms_phong", "" & cb_phong.SelectedValue)
            sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlCmd.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            Dim dem As Integer = sqlCmd.ExecuteNonQuery()
            If dem > 0 Then
                ' The new id is taken as the highest ms among this company's customers with the
                ' same phone, so a larger ms is expected to mean a newer row.
                sqlStr = "Select top 1 * from khachhang where sdt = @sdt and ms_company=@ms_company "
                sqlStr += "order by ms desc"
                dt.Clear()
                ' This read-back reuses the connection that is still open from the insert.
                sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
                sqlAdap.SelectCommand.Parameters.AddWithValue("@sdt", tx_sdt.Text)
                sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                sqlAdap.Fill(dt)
                If dt.Rows.Count > 0 Then
                    tx_ms_custome.Text = dt.Rows(0)("ms").ToString
                    QL_ban_hang.lbl_ms_kh.Text = dt.Rows(0)("ms").ToString
                End If
                ' True is returned even if the read-back found no row; in that case the id fields
                ' are left as they were.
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
    ''' Searches the company's customers, across all chains, whose name, phone or email contains the
    ''' search text, lists them in gr_khach and loads the first hit into the form. An empty search
    ''' box gives the pattern %% and so lists every customer of the company.
    ''' </summary>
    Private Sub bt_tim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_tim.Click
        sqlStr = "Select * from khachhang where ms_company=@ms_company and ("
        sqlStr += "name like @search "
        sqlStr += "or sdt like @search "
        sqlStr += "or email like @search)"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@search", "%" & tx_search.Text & "%")
        Dim dt As New DataTable
        gr_khach.Rows.Clear()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                For ix As Integer = 0 To dt.Rows.Count - 1
                    If Not ix = dt.Rows.Count - 1 Then
                        gr_khach.Rows.Add()
                    End If
                    gr_khach.Rows(ix).Cells(0).Value = dt.Rows(ix)("ms")
                    gr_khach.Rows(ix).Cells(1).Value = dt.Rows(ix)("name")
                    gr_khach.Rows(ix).Cells(2).Value = dt.Rows(ix)("cmnd")
                    gr_khach.Rows(ix).Cells(3).Value = dt.Rows(ix)("gt")
                    gr_khach.Rows(ix).Cells(4).Value = dt.Rows(ix)("namsinh")
                    gr_khach.Rows(ix).Cells(5).Value = dt.Rows(ix)("tuoi")
                    gr_khach.Rows(ix).Cells(6).Value = dt.Rows(ix)("sdt")
                    gr_khach.Rows(ix).Cells(7).Value = dt.Rows(ix)("diachi")
                    gr_khach.Rows(ix).Cells(8).Value = dt.Rows(ix)("email")
                    gr_khach.Rows(ix).Cells(9).Value = dt.Rows(ix)("vip")
                    gr_khach.Rows(ix).Cells(10).Value = dt.Rows(ix)("ms_phong")
                Next
                ' The first hit becomes the current customer, and its id is also passed back to
                ' QL_ban_hang.
                Dim index As Integer = 0
                If Not gr_khach.Rows(index).Cells(0).Value.ToString = "" Then
                    lbl_ms_cus.Text = gr_khach.Rows(index).Cells(0).Value.ToString
                    tx_name.Text = gr_khach.Rows(index).Cells(1).Value
                    tx_cmnd.Text = gr_khach.Rows(index).Cells(2).Value
                    cb_gioitinh.Text = gr_khach.Rows(index).Cells(3).Value
                    tx_namsinh.Text = gr_khach.Rows(index).Cells(4).Value
                    tx_tuoi.Text = gr_khach.Rows(index).Cells(5).Value
                    tx_sdt.Text = gr_khach.Rows(index).Cells(6).Value
                    tx_diachi.Text = gr_khach.Rows(index).Cells(7).Value
                    tx_email.Text = gr_khach.Rows(index).Cells(8).Value
                    ' The vip column holds the ms of a vip row, so it is matched against
                    ' ValueMember.
                    cb_code_vip.SelectedValue = gr_khach.Rows(index).Cells(9).Value
                    ' The room is picked without reloading its guests over the search results.
                    alow_load_auto = False
                    cb_phong.SelectedValue = gr_khach.Rows(index).Cells(10).Value
                    alow_load_auto = True
                    ' A room value that matches no bound room leaves the combo empty and disabled.
                    If String.IsNullOrEmpty(cb_phong.SelectedValue) Then
                        cb_phong.Enabled = False
                    Else
                        cb_phong.Enabled = True
                    End If
                    bt_add.Enabled = False
                    bt_change.Enabled = True
                    bt_remove.Enabled = True
                    bt_tao_don_hang.Enabled = True
                    QL_ban_hang.lbl_ms_kh.Text = lbl_ms_cus.Text
                End If
            End If

        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for entering a new customer: it clears the text fields and enables only Add
    ''' and room choice. Sex, VIP, the id label and the grid keep their values.
    ''' </summary>
    Private Sub bt_lammoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_lammoi.Click
        Try
            tx_name.Clear()
            tx_cmnd.Clear()
            tx_namsinh.Clear()
            tx_tuoi.Clear()
            tx_sdt.Clear()
            tx_email.Clear()
            tx_diachi.Clear()
            bt_change.Enabled = False
            bt_remove.Enabled = False
            bt_add.Enabled = True
            cb_phong.Enabled = True
            tx_name.Focus()
            bt_tao_don_hang.Enabled = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Saves the form's edits to the customer in lbl_ms_cus. If another customer of the company
    ''' already has this phone, the user either saves anyway or, by answering No, loads that other
    ''' customer into the form. Otherwise a plain confirmation is asked; both save paths require
    ''' name and phone.
    ''' </summary>
    Private Sub bt_change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_change.Click
        Try
            If check_cus() Then
                If MsgBox("Khách hàng này đã tồn tại. Bạn có chắc thay đổi không?", MsgBoxStyle.YesNo, "Chú ý") = vbYes Then
                    If tx_name.Text.Length < 1 Then
                        MessageBox.Show("Vui lòng nhập tên khách hàng.")
                    Else
                        If tx_sdt.Text.Length < 1 Then
                            MessageBox.Show("Vui lòng nhập số điện thoại.")
                        Else
                            If chang_cus() = True Then
                                Load_cus_lam_moi()
                                MessageBox.Show("Thay đổi thông tin khách hàng thành công.")
                            Else
                                MessageBox.Show("Thay đổi thông tin khách hàng thất bại.")
                            End If
                        End If
                    End If
                Else
                    ' This replaces the id in lbl_ms_cus with the other customer's, so a later
                    ' change or remove acts on that customer.
                    lbl_ms_cus.Text = dt.Rows(0)("ms")
                    tx_name.Text = dt.Rows(0)("name")
                    tx_cmnd.Text = dt.Rows(0)("cmnd")
                    cb_gioitinh.Text = dt.Rows(0)("gt")
                    tx_namsinh.Text = dt.Rows(0)("namsinh")
                    tx_tuoi.Text = dt.Rows(0)("tuoi")
                    tx_sdt.Text = dt.Rows(0)("sdt")
                    tx_diachi.Text = dt.Rows(0)("diachi")
                    tx_email.Text = dt.Rows(0)("email")
                    cb_code_vip.SelectedValue = dt.Rows(0)("vip")
                End If
            Else
                If MsgBox("Bạn chắc chắn muốn thay đổi?", MsgBoxStyle.YesNo, "Chú ý!") = vbYes Then
                    If tx_name.Text.Length < 1 Then
                        MessageBox.Show("Vui lòng nhập tên khách hàng.")
                    Else
                        If tx_sdt.Text.Length < 1 Then
                            MessageBox.Show("Vui lòng nhập số điện thoại.")
                        Else
                            If chang_cus() = True Then
                                Load_cus_lam_moi()
                                MessageBox.Show("Thay đổi thông tin khác hàng thành công.")
                            Else
                                MessageBox.Show("Thay đổi thông tin khách hàng thất bại.")
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Like check_cus_add, but it leaves out the customer being edited (ms &lt;&gt; lbl_ms_cus), so
    ''' keeping one's own phone is not counted as a duplicate. Matches stay in the shared dt; an
    ''' empty phone or a failed query returns False.
    ''' </summary>
    Public Function check_cus() As Boolean
        If tx_sdt.Text = "" Then
            Return False
        Else
            sqlStr = "Select * from khachhang where sdt=@sdt and ms_company=@ms_company "
            sqlStr += "and ms <>@ms"
            sqlCnn = New SqlConnection(sqlconec)
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@sdt", tx_sdt.Text)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", lbl_ms_cus.Text)
            dt.Clear()
            Try
                sqlCnn.Open()
                sqlAdap.Fill(dt)
                If dt.Rows.Count > 0 Then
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
        End If
    End Function

    ''' <summary>
    ''' Overwrites the editable columns of the customer whose ms is in lbl_ms_cus; ms_company,
    ''' ms_chuoi and thamgia are left unchanged. Returns True when a row was updated, and False when
    ''' no row matched or an error occurred.
    ''' </summary>
    Public Function chang_cus() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            sqlStr = "Update khachhang set "
            sqlStr += "name=@name,"
            sqlStr += "cmnd=@cmnd,"
            sqlStr += "gt=@gt,"
            sqlStr += "namsinh=@namsinh,"
            sqlStr += "tuoi=@tuoi,"
            sqlStr += "sdt=@sdt,"
            sqlStr += "diachi=@diachi,"
            sqlStr += "email=@email,"
            sqlStr += "vip=@vip,"
            sqlStr += "ms_phong=@ms_phong,"
            ' Same status rule as add_new: room 0 gives status 0, any other room gives 1.
            If (cb_phong.SelectedValue = 0) Then
                sqlStr += "status=N'" & 0 & "' "
            Else
                sqlStr += "status=N'" & 1 & "' "
            End If

            sqlStr += "where ms=@ms"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@name", tx_name.Text)
            sqlCmd.Parameters.AddWithValue("@cmnd", tx_cmnd.Text)
            sqlCmd.Parameters.AddWithValue("@gt", cb_gioitinh.Text)
            sqlCmd.Parameters.AddWithValue("@namsinh", tx_namsinh.Text)
            sqlCmd.Parameters.AddWithValue("@tuoi", tx_tuoi.Text)
            sqlCmd.Parameters.AddWithValue("@sdt", tx_sdt.Text)
            sqlCmd.Parameters.AddWithValue("@diachi", tx_diachi.Text)
            sqlCmd.Parameters.AddWithValue("@email", tx_email.Text)
            sqlCmd.Parameters.AddWithValue("@vip", "" & cb_code_vip.SelectedValue)
            sqlCmd.Parameters.AddWithValue("@ms_phong", "" & cb_phong.SelectedValue)
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_cus.Text)
            Dim dem As Integer = sqlCmd.ExecuteNonQuery()
            If dem > 0 Then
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
    ''' Deletes the customer in lbl_ms_cus after confirmation and reloads the selected room's
    ''' guests. The form fields still show the deleted customer afterwards.
    ''' </summary>
    Private Sub bt_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_remove.Click
        If MsgBox("Bạn chắc chắn muốn gỡ bỏ khách hàng này?", MsgBoxStyle.YesNo, "Chú ý!") = vbYes Then
            If remove_hang() = True Then
                MessageBox.Show("Gỡ bỏ khách hàng thành công.")
                Load_cus_lam_moi()
            Else
                MessageBox.Show("Gỡ bỏ khách hàng thất bại.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes the khachhang row with the ms in lbl_ms_cus; True only when a row was deleted, so an
    ''' unknown id or an error returns False.
    ''' </summary>
    Public Function remove_hang() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            sqlStr = "Delete from khachhang "
            sqlStr += "where ms=@ms"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_cus.Text)
            Dim dem As Integer = sqlCmd.ExecuteNonQuery()
            If dem > 0 Then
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
    ''' Loads the clicked grid row into the form, switches the buttons to edit mode and passes the
    ''' customer's id to QL_ban_hang. A row with no value in its first cell, such as the blank last
    ''' row, ends in the empty Catch and leaves the form unchanged.
    ''' </summary>
    Private Sub gr_khach_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gr_khach.MouseClick
        Try
            Dim index As Integer = gr_khach.CurrentRow.Index
            If Not gr_khach.Rows(index).Cells(0).Value.ToString = "" Then
                lbl_ms_cus.Text = gr_khach.Rows(index).Cells(0).Value.ToString
                tx_name.Text = gr_khach.Rows(index).Cells(1).Value
                tx_cmnd.Text = gr_khach.Rows(index).Cells(2).Value
                cb_gioitinh.Text = gr_khach.Rows(index).Cells(3).Value
                tx_namsinh.Text = gr_khach.Rows(index).Cells(4).Value
                tx_tuoi.Text = gr_khach.Rows(index).Cells(5).Value
                tx_sdt.Text = gr_khach.Rows(index).Cells(6).Value
                tx_diachi.Text = gr_khach.Rows(index).Cells(7).Value
                tx_email.Text = gr_khach.Rows(index).Cells(8).Value
                cb_code_vip.SelectedValue = gr_khach.Rows(index).Cells(9).Value
                ' As in bt_tim, a click on a search hit keeps the hits listed.
                alow_load_auto = False
                cb_phong.SelectedValue = gr_khach.Rows(index).Cells(10).Value
                alow_load_auto = True
                If String.IsNullOrEmpty(cb_phong.SelectedValue) Then
                    cb_phong.Enabled = False
                Else
                    cb_phong.Enabled = True
                End If
                bt_add.Enabled = False
                bt_change.Enabled = True
                bt_remove.Enabled = True
                bt_tao_don_hang.Enabled = True
                QL_ban_hang.lbl_ms_kh.Text = lbl_ms_cus.Text
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the Datphong form and closes this one. If Datphong is already showing, it is closed
    ''' first, so Show brings up a new default instance instead of the open one.
    ''' </summary>
    Private Sub bt_tao_don_hang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_tao_don_hang.Click
        If Datphong.Visible = False Then
            Datphong.Show()
        Else
            Datphong.Close()
            Datphong.Show()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each room change reloads the guest grid for that room, unless a handler set alow_load_auto
    ''' to False while it selects a room itself.
    ''' </summary>
    Private Sub cb_phong_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_phong.SelectedValueChanged
        Try
            If (alow_load_auto = True) Then
                Load_cus_lam_moi()
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
