Option Explicit On
Imports System.Data.SqlClient
Public Class Person_admin
    ''' <summary>
    ''' Holds the text of whichever query a method is building. Load_account, add_new, chang_info,
    ''' remove_account, check_limit_number and load_chuoi all overwrite it, so it never carries a
    ''' value from one call into the next.
    ''' </summary>
    Dim sqlStr As String = ""
    ''' <summary>
    ''' Replaced with a fresh SqlConnection at the start of each database method and disposed in
    ''' that method's Finally block, so each call opens and closes its own connection.
    ''' </summary>
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    ''' <summary>
    ''' One DataTable shared by Load_account, add_new, chang_info and check_limit_number, each of
    ''' which clears it before filling it. The grid only gets copies of its values, so clearing it
    ''' in a later call leaves the grid rows as they are.
    ''' </summary>
    Dim dt As New DataTable
    Dim sqlconec As String
    Dim sqlStr_load As String = ""
    ''' <summary>
    ''' Account limit read from the "number" column of the taikhoan row whose ms equals the company
    ''' code; compared with number_have in check_limit_number.
    ''' </summary>
    Dim number_admin As Integer
    ''' <summary>
    ''' Count of taikhoan rows that carry the current company code, counted in check_limit_number.
    ''' </summary>
    Dim number_have As Integer
    ''' <summary>
    ''' Set in step with bt_create.Enabled whenever check_limit_number finds a limit row.
    ''' </summary>
    Dim creat_account As Boolean = True

    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub

    Private Sub Person_admin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads the connection string from Form1 before any query runs, because every method below
        ' builds its SqlConnection from sqlconec.
        sqlconec = Form1.tx_sql.Text

        ' load_chuoi must come before Load_account because Load_account filters on
        ' cb_chuoi.SelectedValue. Binding cb_chuoi's DataSource can itself fire
        ' SelectedIndexChanged, which calls Load_account.
        load_chuoi()
        Load_account()
        load_admin()
        check_limit_number()
        ' Starts the cancel selector at index 0. add_new and chang_info store that index directly
        ' in the cancelbill column.
        cb_cancelroom.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Fills grv_account with the accounts that the logged-in level may manage, for the current
    ''' company and the branch chosen in cb_chuoi.
    ''' </summary>
    Private Sub Load_account()
        Dim count As Integer
        Dim selects As String
        Dim admin As String = Form1.tx_admin_login.Text.ToString
        ' The filter depends on the login level in Form1.tx_admin_login. For example, level "3"
        ' gets "admin <> 1 and admin <> 2 and admin <> 3" and so sees only levels 4 and 5, while
        ' level "4" sees only level 5.
        If admin = "1" Then
            sqlStr = "Select * from taikhoan where admin <> 1 and ms_company=@ms_company"
        ElseIf admin = "2" Then
            sqlStr = "Select * from taikhoan where admin <> 1 and admin <> 2 and ms_company=@ms_company"
        ElseIf admin = "3" Then
            sqlStr = "Select * from taikhoan where admin <> 1 and admin <> 2 and admin <> 3 and ms_company=@ms_company"
        ElseIf admin = "4" Then
            sqlStr = "Select * from taikhoan where admin = 5 and ms_company=@ms_company"
        End If
        ' Appended for every level, so the list is always narrowed to one branch, even for level
        ' "2", whose cb_chuoi offers all branches.
        sqlStr = sqlStr & " and ms_chuoi=@ms_chuoi"

        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        ' Convert.ToString turns a Nothing SelectedValue (an empty combo) into an empty string, so
        ' the fill runs and returns no rows instead of failing.
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Convert.ToString(cb_chuoi.SelectedValue))
        ' The grid is filled by hand, not bound, so the old rows are removed here before
        ' refilling.
        grv_account.Rows.Clear()
        dt.Clear()
        Try
            sqlCnn.Open()

            sqlAdap.Fill(dt)

            If dt.Rows.Count > 0 Then
                For count = 0 To dt.Rows.Count - 1
                    ' Adds a row for every record except the last, yet writes cells for every
                    ' index. This relies on the grid still holding one row after Clear (such as
                    ' its new-row placeholder), which the last record fills. With 3 records, 2
                    ' rows are added and indexes 0 to 2 are written.
                    If count <> dt.Rows.Count - 1 Then
                        grv_account.Rows.Add()
                    End If
                    grv_account.Rows(count).Cells(0).Value = dt.Rows(count)("ms")
                    grv_account.Rows(count).Cells(1).Value = dt.Rows(count)("taikhoan")

                    grv_account.Rows(count).Cells(2).Value = dt.Rows(count)("matkhau")

                    grv_account.Rows(count).Cells(3).Value = dt.Rows(count)("name")

                    ' The numeric level is turned into a display label in column 4. Levels outside
                    ' 3 to 5 leave that cell empty. Column 5 keeps the raw value, which the click
                    ' handler feeds back into cb_admin.
                    selects = dt.Rows(count)("admin").ToString
                    If selects = "3" Then
                        grv_account.Rows(count).Cells(4).Value = "Admin"
                    ElseIf selects = "4" Then
                        grv_account.Rows(count).Cells(4).Value = "Quản lý"
                    ElseIf selects = "5" Then
                        grv_account.Rows(count).Cells(4).Value = "Nhân viên"
                    End If
                    grv_account.Rows(count).Cells(5).Value = dt.Rows(count)("admin")
                    grv_account.Rows(count).Cells(6).Value = dt.Rows(count)("qlbanhang")
                    grv_account.Rows(count).Cells(7).Value = dt.Rows(count)("qlkhachhang")
                    grv_account.Rows(count).Cells(8).Value = dt.Rows(count)("qlhang")
                    grv_account.Rows(count).Cells(9).Value = dt.Rows(count)("qltaikhoan")
                    grv_account.Rows(count).Cells(10).Value = dt.Rows(count)("qlphieuin")
                    grv_account.Rows(count).Cells(11).Value = dt.Rows(count)("qlcaidat")
                    grv_account.Rows(count).Cells(12).Value = dt.Rows(count)("xem_tc")
                    grv_account.Rows(count).Cells(13).Value = dt.Rows(count)("xem_bill")
                    grv_account.Rows(count).Cells(14).Value = dt.Rows(count)("ms_chuoi")
                    grv_account.Rows(count).Cells(15).Value = dt.Rows(count)("reopen")
                    grv_account.Rows(count).Cells(16).Value = dt.Rows(count)("cancelbill")
                Next
            End If
            ' The Finally block still runs after this Exit Sub and closes and disposes the
            ' connection and adapter.
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the clicked grid row into the edit controls. Column order matches what Load_account
    ''' writes: 0 ms, 1 login, 2 password, 3 name, 5 level, 6 to 13 permission flags, 14 branch, 15
    ''' reopen, 16 cancel index.
    ''' </summary>
    Private Sub grv_account_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grv_account.MouseClick
        Dim selected As Integer
        Try
            selected = grv_account.CurrentRow.Index
            ' A row with no value in column 0, such as the blank row, makes ToString throw. The
            ' Catch below ignores that, so the controls keep their previous contents.
            If grv_account.Rows(selected).Cells(0).Value.ToString <> "" Then
                ' lbl_ms_account holds the account key that chang_info and remove_account use as
                ' @ms, so this click picks the record those buttons act on.
                lbl_ms_account.Text = grv_account.Rows(selected).Cells(0).Value.ToString
                txt_taikhoan.Text = grv_account.Rows(selected).Cells(1).Value.ToString
                tx_pass.Text = grv_account.Rows(selected).Cells(2).Value.ToString
                tx_name.Text = grv_account.Rows(selected).Cells(3).Value.ToString
                ' Sets the level combo by value, so it shows a level only if load_admin offered
                ' that level for the current login.
                cb_admin.SelectedValue = grv_account.Rows(selected).Cells(5).Value
                ' Each flag column counts as on only when its text is exactly "1"; any other value
                ' clears the checkbox.
                If grv_account.Rows(selected).Cells(6).Value.ToString = "1" Then
                    cb_ql_bh.Checked = True
                Else
                    cb_ql_bh.Checked = False
                End If
                If grv_account.Rows(selected).Cells(7).Value.ToString = "1" Then
                    cb_ql_kh.Checked = True
                Else
                    cb_ql_kh.Checked = False
                End If
                If grv_account.Rows(selected).Cells(8).Value.ToString = "1" Then
                    cb_ql_kho.Checked = True
                Else
                    cb_ql_kho.Checked = False
                End If
                If grv_account.Rows(selected).Cells(9).Value.ToString = "1" Then
                    cb_ql_tk.Checked = True
                Else
                    cb_ql_tk.Checked = False
                End If
                If grv_account.Rows(selected).Cells(10).Value.ToString = "1" Then
                    cb_ql_pi.Checked = True
                Else
                    cb_ql_pi.Checked = False
                End If
                If grv_account.Rows(selected).Cells(11).Value.ToString = "1" Then
                    cb_ql_cd.Checked = True
                Else
                    cb_ql_cd.Checked = False
                End If
                If grv_account.Rows(selected).Cells(12).Value.ToString = "1" Then
                    cb_xem_tc.Checked = True
                Else
                    cb_xem_tc.Checked = False
                End If
                If grv_account.Rows(selected).Cells(13).Value.ToString = "1" Then
                    cb_xem_bill.Checked = True
                Else
                    cb_xem_bill.Checked = False
                End If
                ' Changing the branch here fires cb_chuoi_SelectedIndexChanged, which reloads the
                ' grid for that branch.
                cb_chuoi.SelectedValue = grv_account.Rows(selected).Cells(14).Value
                If grv_account.Rows(selected).Cells(15).Value.ToString = "1" Then
                    cb_reopen.Checked = True
                Else
                    cb_reopen.Checked = False
                End If
                ' The stored cancelbill value is used directly as the combo index. A value outside
                ' the combo's range throws and is swallowed by the Catch.
                cb_cancelroom.SelectedIndex = CInt(grv_account.Rows(selected).Cells(16).Value.ToString)
            End If
        Catch ex As Exception
            ' Any failure while copying the row is ignored on purpose, so a click on an incomplete
            ' row does nothing.
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Builds the level choices the current login may assign: levels "1" and "2" get 3 to 5, "3"
    ''' gets 4 and 5, "4" gets only 5, and any other level gets an empty list.
    ''' </summary>
    Private Sub load_admin()
        ' This local table shadows the shared dt field, so binding cb_admin here is not affected
        ' when other methods clear that field.
        Dim dt As New DataTable()
        dt.Columns.Add("Text", GetType(String))
        dt.Columns.Add("Value", GetType(Integer))
        Dim admin As String = Form1.tx_admin_login.Text.ToString
        If admin = "1" OrElse admin = "2" Then
            dt.Rows.Add("Admin", 3)
            dt.Rows.Add("Quản lý", 4)
            dt.Rows.Add("Nhân viên", 5)
        ElseIf admin = "3" Then
            dt.Rows.Add("Quản lý", 4)
            dt.Rows.Add("Nhân viên", 5)
        ElseIf admin = "4" Then
            dt.Rows.Add("Nhân viên", 5)
        End If
        cb_admin.DataSource = dt
        cb_admin.DisplayMember = "Text"
        cb_admin.ValueMember = "Value"
    End Sub

    Private Sub bt_create_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_create.Click
        If MsgBox("Bạn chắc chắn muốn tạo tài khoản này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            ' The name, login and password checks run in that order, and only the first field
            ' shorter than 3 characters is reported and cleared.
            If tx_name.Text.Length < 3 Then
                MessageBox.Show("Tên quá ngắn.")
                tx_name.Clear()
                tx_name.Focus()
            ElseIf txt_taikhoan.Text.Length < 3 Then
                MessageBox.Show("Tài khoản đăng nhập quá ngắn.")
                txt_taikhoan.Clear()
                txt_taikhoan.Focus()
            ElseIf tx_pass.Text.Length < 3 Then
                MessageBox.Show("Mật khẩu quá ngắn.")
                tx_pass.Clear()
                tx_pass.Focus()
            Else
                ' On success the grid is reloaded and the limit is checked again, so bt_create is
                ' disabled once the new account reaches the allowed number.
                If add_new() = True Then
                    MessageBox.Show("Thêm tài khoản mới thành công.")
                    Load_account()
                    check_limit_number()
                Else
                    MessageBox.Show("Thêm tài khoản mới thất bại.")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks whether the login is taken and otherwise inserts a new taikhoan row built from the
    ''' edit controls. Returns True only when the insert reports at least one affected row.
    ''' </summary>
    Public Function add_new() As Boolean
        Dim qlbanhang As Integer = 0
        Dim qlkhachhang As Integer = 0
        Dim qlhang As Integer = 0
        Dim qltaikhoan As Integer = 0
        Dim qlphieuin As Integer = 0
        Dim qlcaidat As Integer = 0
        ' Integer locals start at 0 in VB, so xem_bill and xem_tc stay 0 unless their checkbox is
        ' ticked.
        Dim xem_bill As Integer
        Dim xem_tc As Integer
        ' reopen starts at 1 and is cleared only when cb_reopen is unchecked, the reverse of the
        ' other flags.
        Dim reopen As Integer = 1
        Dim cancelbill As Integer = 1
        Dim count As Integer
        If cb_ql_bh.Checked = True Then
            qlbanhang = 1
        End If
        If cb_ql_kh.Checked = True Then
            qlkhachhang = 1
        End If
        If cb_ql_kho.Checked = True Then
            qlhang = 1
        End If
        If cb_ql_tk.Checked = True Then
            qltaikhoan = 1
        End If
        If cb_ql_pi.Checked = True Then
            qlphieuin = 1
        End If
        If cb_ql_cd.Checked = True Then
            qlcaidat = 1
        End If
        If cb_xem_tc.Checked = True Then
            xem_tc = 1
        End If
        If cb_xem_bill.Checked = True Then
            xem_bill = 1
        End If
        If cb_reopen.Checked = False Then
            reopen = 0
        End If
        Try
            ' The duplicate check matches the login across the whole table, not just the current
            ' company.
            sqlStr = "Select * from taikhoan where taikhoan = @taikhoan"
            sqlCnn = New SqlConnection(sqlconec)
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@taikhoan", txt_taikhoan.Text)
            sqlCnn.Open()
            dt.Clear()
            sqlAdap.Fill(dt)
            ' When the login is taken, a message is shown and execution leaves the Try without a
            ' Return, so the function returns its default False and the caller also reports
            ' failure.
            If dt.Rows.Count > 0 Then
                MsgBox("Tên đăng nhập đã đăng ký !", MsgBoxStyle.Critical, "Lỗi !")
            Else
                ' The column list and the Values list must stay aligned one for one. If a column
                ' is added to one, the other needs a value in the same position.
                sqlStr = "Insert into taikhoan (taikhoan,matkhau,name,admin,"
                sqlStr = sqlStr & "qlbanhang,qlkhachhang,qlhang,qltaikhoan,qlphieuin,qlcaidat,"
                sqlStr = sqlStr & "phone,email,company,adress,date_star,date_limit,namecpu,buy,ms_company,xem_tc,xem_bill,number,version,dealers,number_chuoi,ms_chuoi,kind_for,"
                sqlStr = sqlStr & "reopen,cancelbill)"
                sqlStr = sqlStr & "Values (@taikhoan,"
                sqlStr = sqlStr & "@matkhau,"
                sqlStr = sqlStr & "@name,"
                ' The level and the flags are written as quoted literals, for example N'5' for an
                ' employee, so the server converts them to the column types.
                sqlStr = sqlStr & "N'" & cb_admin.SelectedValue & "',"
                sqlStr = sqlStr & "N'" & qlbanhang & "',"
                sqlStr = sqlStr & "N'" & qlkhachhang & "',"
                sqlStr = sqlStr & "N'" & qlhang & "',"
                sqlStr = sqlStr & "N'" & qltaikhoan & "',"
                sqlStr = sqlStr & "N'" & qlphieuin & "',"
                sqlStr = sqlStr & "N'" & qlcaidat & "',"
                ' Contact and company fields get empty strings, both date columns get the server's
                ' current date, buy gets 0, and the company code comes from Form1.
                sqlStr = sqlStr & "N'',N'',N'',N'',getdate(),getdate(),N'',0,@ms_company,"
                sqlStr = sqlStr & "N'" & xem_tc & "',"
                sqlStr = sqlStr & "N'" & xem_bill & "',0,@version,"
                sqlStr = sqlStr & "N'',0,@ms_chuoi,0,"
                ' cancelbill gets cb_cancelroom's index, not the cancelbill local, so the chosen
                ' list position is stored as the value.
                sqlStr = sqlStr & "N'" & reopen & "',N'" & cb_cancelroom.SelectedIndex & "')"
                sqlCmd.Connection = sqlCnn
                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                ' sqlCmd is a shared field, so earlier parameters are cleared before this
                ' command's parameters are added.
                sqlCmd.Parameters.Clear()
                sqlCmd.Parameters.AddWithValue("@taikhoan", txt_taikhoan.Text)
                sqlCmd.Parameters.AddWithValue("@matkhau", tx_pass.Text)
                sqlCmd.Parameters.AddWithValue("@name", tx_name.Text)
                sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                sqlCmd.Parameters.AddWithValue("@version", Form1.tx_version.Text)
                sqlCmd.Parameters.AddWithValue("@ms_chuoi", cb_chuoi.SelectedValue.ToString)
                ' The insert runs on the connection that the duplicate check opened, since sqlCmd
                ' is attached to sqlCnn just above.
                count = sqlCmd.ExecuteNonQuery
                If count > 0 Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            Return False
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            ' Disposing the shared dt here is harmless, because every later caller clears and
            ' refills the same object.
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    Private Sub bt_change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_change.Click
        If MsgBox("Bạn chắc chắn muốn thay đổi tài khoản này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If tx_name.Text.Length < 3 Then
                MessageBox.Show("Tên quá ngắn.")
                tx_name.Clear()
                tx_name.Focus()
            ElseIf txt_taikhoan.Text.Length < 3 Then
                MessageBox.Show("Tài khoản đăng nhập quá ngắn.")
                txt_taikhoan.Clear()
                txt_taikhoan.Focus()
            ElseIf tx_pass.Text.Length < 3 Then
                MessageBox.Show("Mật khẩu quá ngắn.")
                tx_pass.Clear()
                tx_pass.Focus()
            Else
                ' Only the grid is reloaded after an edit. The account count is unchanged, so the
                ' limit is not checked again.
                If chang_info() = True Then
                    MessageBox.Show("Thay đổi thông tin tài khoản thành công.")
                    Load_account()
                Else
                    MessageBox.Show("Thay đổi thông tin tài khoản thất bại.")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Updates the account whose key is in lbl_ms_account with the values in the edit controls.
    ''' Returns True only when the update affects a row, and False on a duplicate login, on no match
    ''' or on any error.
    ''' </summary>
    Public Function chang_info() As Boolean
        Dim qlbanhang As Integer = 0
        Dim qlkhachhang As Integer = 0
        Dim qlhang As Integer = 0
        Dim qltaikhoan As Integer = 0
        Dim qlphieuin As Integer = 0
        Dim qlcaidat As Integer = 0
        Dim xem_bill As Integer
        Dim xem_tc As Integer
        Dim reopen As Integer = 1
        Dim cancelbill As Integer = 1
        Dim count As Integer
        If cb_ql_bh.Checked = True Then
            qlbanhang = 1
        End If
        If cb_ql_kh.Checked = True Then
            qlkhachhang = 1
        End If
        If cb_ql_kho.Checked = True Then
            qlhang = 1
        End If
        If cb_ql_tk.Checked = True Then
            qltaikhoan = 1
        End If
        If cb_ql_pi.Checked = True Then
            qlphieuin = 1
        End If
        If cb_ql_cd.Checked = True Then
            qlcaidat = 1
        End If
        If cb_xem_tc.Checked = True Then
            xem_tc = 1
        End If
        If cb_xem_bill.Checked = True Then
            xem_bill = 1
        End If
        If cb_reopen.Checked = False Then
            reopen = 0
        End If
        Try
            ' Excluding the account's own key means that keeping an unchanged login does not count
            ' as a duplicate.
            sqlStr = "Select * from taikhoan where taikhoan = @taikhoan and ms<>@ms"
            sqlCnn = New SqlConnection(sqlconec)
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@taikhoan", txt_taikhoan.Text)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", lbl_ms_account.Text)
            sqlCnn.Open()
            dt.Clear()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                MsgBox("Tên đăng nhập đã đăng ký !", MsgBoxStyle.Critical, "Lỗi !")
            Else
                sqlStr = "Update taikhoan set taikhoan=@taikhoan,"
                sqlStr = sqlStr & "matkhau=@matkhau,"
                sqlStr = sqlStr & "name=@name,"
                sqlStr = sqlStr & "admin=N'" & cb_admin.SelectedValue & "',"
                sqlStr = sqlStr & "qlbanhang=N'" & qlbanhang & "',"
                sqlStr = sqlStr & "qlkhachhang=N'" & qlkhachhang & "',"
                sqlStr = sqlStr & "qlhang=N'" & qlhang & "',"
                sqlStr = sqlStr & "qltaikhoan=N'" & qltaikhoan & "',"
                sqlStr = sqlStr & "qlphieuin=N'" & qlphieuin & "',"
                sqlStr = sqlStr & "qlcaidat=N'" & qlcaidat & "',"
                sqlStr = sqlStr & "xem_tc=N'" & xem_tc & "',"
                sqlStr = sqlStr & "xem_bill=N'" & xem_bill & "',"
                sqlStr = sqlStr & "ms_chuoi=@ms_chuoi,"
                sqlStr = sqlStr & "reopen=N'" & reopen & "',"
                ' As in add_new, the combo index is stored as cancelbill, so the click handler can
                ' set the combo from it again.
                sqlStr = sqlStr & "cancelbill=N'" & cb_cancelroom.SelectedIndex & "'"
                ' With an empty lbl_ms_account, as before any row has been clicked, no row matches
                ' and the function returns False.
                sqlStr = sqlStr & " where ms=@ms"
                sqlCmd.Connection = sqlCnn
                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                sqlCmd.Parameters.Clear()
                sqlCmd.Parameters.AddWithValue("@taikhoan", txt_taikhoan.Text)
                sqlCmd.Parameters.AddWithValue("@matkhau", tx_pass.Text)
                sqlCmd.Parameters.AddWithValue("@name", tx_name.Text)
                sqlCmd.Parameters.AddWithValue("@ms_chuoi", cb_chuoi.SelectedValue.ToString)
                sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_account.Text)
                count = sqlCmd.ExecuteNonQuery
                If count > 0 Then
                    Return True
                Else
                    Return False
                End If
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
    End Function

    ''' <summary>
    ''' On success the grid is reloaded and the limit is checked again, which can enable bt_create
    ''' once more.
    ''' </summary>
    Private Sub bt_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_remove.Click
        If MsgBox("Bạn chắc chắn muốn gỡ bỏ tài khoản này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If remove_account() Then
                MessageBox.Show("Gỡ bỏ tài khoản thành công.")
                Load_account()
                check_limit_number()
            Else
                MessageBox.Show("Gỡ bỏ tài khoản thất bại.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the taikhoan row whose ms equals lbl_ms_account. Returns True only when a row was
    ''' removed.
    ''' </summary>
    Public Function remove_account() As Boolean
        Dim count As Integer
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            sqlStr = "Delete from taikhoan "
            sqlStr = sqlStr & "where ms=@ms"
            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_account.Text)
            count = sqlCmd.ExecuteNonQuery
            If count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Exit Function inside the Catch leaves the return value at its default False.
            Exit Function
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Compares the company's allowed account count with the accounts it already has, then updates
    ''' lbl_thongbao and enables or disables bt_create. If no limit row is found or an error occurs,
    ''' the label and button stay as they were.
    ''' </summary>
    Public Function check_limit_number() As Boolean
        ' The limit is looked up by matching the company code against the ms key of taikhoan
        ' itself, not against ms_company.
        sqlStr = "Select number from taikhoan where ms = @ms_company"

        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        Try
            sqlCnn.Open()
            dt.Clear()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                ' The text is converted implicitly to Integer; a non-numeric value throws and
                ' lands in the empty Catch.
                number_admin = dt.Rows(0)("number").ToString
                lbl_thongbao.Text = number_admin
                ' Counts every account of the company in all branches, including the row that
                ' holds the limit if it carries the same ms_company.
                sqlStr = "Select ms from taikhoan where ms_company = @ms_company"
                sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
                sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                dt.Clear()
                sqlAdap.Fill(dt)
                number_have = dt.Rows.Count
                ' Example: a limit of 10 with 7 accounts shows that 3 more may be created and
                ' enables bt_create. A limit of 7 with 7 accounts turns the label red and disables
                ' it.
                If number_admin > number_have Then
                    lbl_thongbao.ForeColor = Color.LimeGreen
                    lbl_thongbao.Text = "Được tạo thêm " & number_admin - number_have & " thành viên !"
                    creat_account = True
                    bt_create.Enabled = True
                Else
                    lbl_thongbao.ForeColor = Color.Red
                    lbl_thongbao.Text = "Đã hết quyền tạo thêm thành viên !"
                    creat_account = False
                    bt_create.Enabled = False
                End If
            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlCnn.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Fills cb_chuoi from info_company, with ms as the value and name1 as the displayed text.
    ''' </summary>
    Private Sub load_chuoi()
        sqlStr = "Select * from info_company where ms_company=@ms_company"
        ' Login level "2" sees every branch of the company. Every other level sees only the branch
        ' in Form1.tx_ms_chuoi.
        If Form1.tx_admin_login.Text <> "2" Then
            sqlStr = sqlStr & " and ms=@ms_chuoi"
        End If
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Dim sds As New DataSet
        Try
            sqlCnn.Open()
            sqlAdap.Fill(sds)
            ' Setting DataSource before ValueMember can fire SelectedIndexChanged while
            ' SelectedValue is still the row object, so Load_account may run once more when
            ' ValueMember is set.
            cb_chuoi.DataSource = sds.Tables(0)
            cb_chuoi.ValueMember = "ms"
            cb_chuoi.DisplayMember = "name1"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Choosing another branch reloads the grid. A selection made by the click handler does the
    ''' same.
    ''' </summary>
    Private Sub cb_chuoi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_chuoi.SelectedIndexChanged
        Load_account()
    End Sub

    ''' <summary>
    ''' Ticking cb_cancelbill also ticks cb_reopen, but unticking it leaves cb_reopen unchanged.
    ''' </summary>
    Private Sub cb_cancelbill_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_cancelbill.CheckedChanged
        If cb_cancelbill.Checked = True Then
            cb_reopen.Checked = True
        End If
    End Sub
End Class
