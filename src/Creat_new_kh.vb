' Customer maintenance form for the company whose key is in Form1.tx_ms_company: it lists,
' searches, adds, edits and deletes rows of the custome table, and lets the user pick one customer
' to hand to the sales screen. On load it takes the connection string from Form1, fills the VIP
' combo (creating a default VIP0 level when the company has none) and fills the grid. The add and
' change buttons first run a duplicate-card check that leaves the matching rows in the shared dt
' field, which their "No" branches then read back. Picking or adding a customer writes its ms into
' QL_ban_hang.lbl_ms_kh, and the order button opens Creat_bill. Every database routine builds a
' fresh connection from sqlconec and has an empty Catch, so failures show only as a False result,
' a failure message or an unchanged grid.
Imports System.Data
Imports System.Data.DataSet
Imports System.Data.SqlClient

Public Class Creat_new_kh
    ''' <summary>
    ''' Command text for whichever routine runs next; each routine overwrites it before building its
    ''' command or adapter.
    ''' </summary>
    Dim sqlStr As String = ""
    ''' <summary>
    ''' Replaced with a new SqlConnection at the start of every database routine and closed and
    ''' disposed in its Finally, so no connection stays open between clicks.
    ''' </summary>
    Dim sqlCnn As New SqlConnection()
    ''' <summary>
    ''' One command object reused by Load_vip, add_new, chang_cus and remove_hang; each of them sets
    ''' Connection and calls Parameters.Clear before adding its own parameters, so values from the
    ''' previous statement do not carry over.
    ''' </summary>
    Dim sqlCmd As New SqlCommand()
    Dim sqlAdap As New SqlDataAdapter()
    ''' <summary>
    ''' Shared result buffer: check_cus and check_cus_add fill it with the rows that hold the same
    ''' card code, and the "No" branches of bt_add_Click and bt_change_Click read dt.Rows(0) from it
    ''' afterwards. The check must therefore run first and return True before those rows are read.
    ''' </summary>
    Dim dt As New DataTable()
    ''' <summary>
    ''' Connection string for every routine here; it is empty until the Load handler copies it from
    ''' Form1.
    ''' </summary>
    Dim sqlconec As String
    Private Sub Creat_new_kh_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Must come before Load_vip and Load_cus, because both build their connection from
        ' sqlconec.
        sqlconec = Form1.tx_sql.Text
        Call Load_vip() 'Gọi thủ tục load dữ liệu khi form được mở
        ' Fills the grid with every customer of the current company.
        Call Load_cus()
        ttip.SetToolTip(tx_ms_code, "Trỏ chuột vào trước khi quét thẻ khách hàng để tìm, thêm mới hoặc thay đổi. Nếu khách không dùng thẻ hãy để trống.")
        ttip.SetToolTip(tx_code_search, "Trỏ chuột vào và quét thẻ khách hàng để tìm nhanh.")
    End Sub

    'Thủ tục load tất cả dữ liệu vào cb_code_vip
    Private Sub Load_vip()
        ' Reads the VIP levels of the current company only; the combo shows the ma column while
        ' SelectedValue is the ms column, and that ms is what add_new and chang_cus store in
        ' code_vip_khach.
        sqlStr = "Select * from vip  " _
               & "where ms_company=@ms_company"
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        Dim ds As New DataSet
        Try
            sqlCnn.Open()
            sqlAdap.Fill(ds)
            ' A company with no VIP rows would leave the combo empty, so the Else branch creates a
            ' default level first and then binds.
            If ds.Tables(0).Rows.Count > 0 Then
                cb_code_vip.DataSource = ds.Tables(0)
                cb_code_vip.ValueMember = "ms"
                cb_code_vip.DisplayMember = "ma"
            Else
                ' Inserts level VIP0 with giam 0 for this company; sqlCmd runs on the connection
                ' already opened above.
                sqlStr = "Insert vip (ma,giam,ms_company) "
                sqlStr &= "Values(N'VIP0',N'0',"
                sqlStr &= "@ms_company)"
                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                sqlCmd.Parameters.Clear()
                sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                sqlCmd.ExecuteNonQuery()
                sqlStr = "Select * from vip  " _
                         & "where ms_company=@ms_company"
                ' Fills the same DataSet again with the adapter's select command; Tables(0) was
                ' empty, so after the insert it holds just the rows now in vip for this company,
                ' including VIP0.
                sqlAdap.Fill(ds)
                cb_code_vip.DataSource = ds.Tables(0)
                cb_code_vip.ValueMember = "ms"
                cb_code_vip.DisplayMember = "ma"
            End If
        Catch ex As Exception
        Finally
            ' Runs on success and on a swallowed exception alike, so the connection is closed even
            ' when the insert fails and the combo stays unbound.
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()

        End Try
    End Sub
    Private Sub bt_dong_Click(sender As Object, e As EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Adds a customer. When the scanned card code already exists in this company the user may
    ''' still create a new row, or answer No to load the existing customer into the fields instead.
    ''' Name and phone are required; email, address and card code may be empty.
    ''' </summary>
    Private Sub bt_add_Click(sender As Object, e As EventArgs) Handles bt_add.Click
        Try
            ' check_cus_add returns False for an empty card code, so customers without a card go
            ' straight to the plain add path in the Else branch.
            If check_cus_add() = True Then
                If MsgBox("Mã thẻ khách hàng này đã tồn tại. Bạn có tạo mới không?", MsgBoxStyle.YesNo, "Chú ý") = MsgBoxResult.Yes Then
                    If tx_name.Text.Length < 1 Then
                        MessageBox.Show("Vui lòng nhập tên khách hàng.")
                        Exit Sub
                    Else
                        If tx_sdt.Text.Length < 1 Then
                            MessageBox.Show("Vui lòng nhập số điện thoại.")
                            Exit Sub
                        Else
                            Dim re As Boolean
                            ' add_new returns False both when no row was inserted and when the
                            ' insert threw, so either case shows the failure message and disables
                            ' the order button.
                            re = add_new()
                            If re = True Then
                                bt_tao_don_hang.Enabled = True
                                ' Reloads the grid so the new row, with the ms the database gave
                                ' it, appears in the list.
                                Call Load_cus()
                                MessageBox.Show("Thêm khách hàng mới thành công.")
                            Else
                                bt_tao_don_hang.Enabled = False
                                MessageBox.Show("Thêm khách hàng mới thất bại.")
                            End If
                        End If
                    End If
                Else
                    ' Reads the first matching row that check_cus_add left in dt and switches the
                    ' form into edit mode for that customer: add off, change, remove and order on.
                    lbl_ms_cus.Text = dt.Rows(0).Item("ms")
                    tx_ms_code.Text = dt.Rows(0).Item("code_khach")
                    cb_code_vip.SelectedValue = dt.Rows(0).Item("code_vip_khach")
                    tx_name.Text = dt.Rows(0).Item("name_khach")
                    tx_sdt.Text = dt.Rows(0).Item("sdt")
                    tx_email.Text = dt.Rows(0).Item("email")
                    tx_diachi.Text = dt.Rows(0).Item("diachi")
                    bt_add.Enabled = False
                    bt_change.Enabled = True
                    bt_remove.Enabled = True
                    bt_tao_don_hang.Enabled = True
                    ' Hands the chosen customer's ms to the sales form so an order can be made for
                    ' them.
                    QL_ban_hang.lbl_ms_kh.Text = lbl_ms_cus.Text
                End If
            Else
                If tx_name.Text.Length < 1 Then
                    MessageBox.Show("Vui lòng nhập tên khách hàng.")
                    Exit Sub
                Else
                    If tx_sdt.Text.Length < 1 Then
                        MessageBox.Show("Vui lòng nhập số điện thoại.")
                        Exit Sub
                    Else
                        Dim re As Boolean
                        re = add_new()
                        If re = True Then
                            bt_tao_don_hang.Enabled = True
                            Call Load_cus()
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

    'Thủ tục thêm mới khách hàng vào cơ sở dữ liệu
    Function add_new() As Boolean
        ' Inserts a row from the input fields and then reads back its ms for the sales form.
        ' Returns True only when ExecuteNonQuery reports at least one inserted row; an exception
        ' lands in the empty Catch and the function ends with its default value, False.
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            sqlStr = "Insert into custome (code_khach,code_vip_khach,name_khach,sdt,"
            sqlStr &= "email,diachi,thamgia,ms_company)"
            sqlStr &= "Values (@code_khach,"
            sqlStr &= "@code_vip_khach,"
            sqlStr &= "@name_khach,"
            sqlStr &= "@sdt,"
            sqlStr &= "@email,"
            sqlStr &= "@diachi,"
            ' The join date is taken from the database server clock, not from the client machine.
            sqlStr &= "Getdate(),"
            sqlStr &= "@ms_company)"

            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@code_khach", tx_ms_code.Text)
            ' Concatenating with "" turns a Nothing SelectedValue (empty combo) into an empty
            ' string, so AddWithValue never gets Nothing.
            sqlCmd.Parameters.AddWithValue("@code_vip_khach", cb_code_vip.SelectedValue & "")
            sqlCmd.Parameters.AddWithValue("@name_khach", tx_name.Text)
            sqlCmd.Parameters.AddWithValue("@sdt", tx_sdt.Text)
            sqlCmd.Parameters.AddWithValue("@email", tx_email.Text)
            sqlCmd.Parameters.AddWithValue("@diachi", tx_diachi.Text)
            sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            Dim re As Integer = sqlCmd.ExecuteNonQuery()
            If re > 0 Then
                ' The insert does not return the new ms, so the row is found again by phone and
                ' company, taking the highest ms. Example: if rows with ms 5 and 12 share phone
                ' 0901 in this company, the new customer's ms is taken as 12.
                sqlStr = "Select top 1 * from custome where sdt = @sdt and ms_company=@ms_company "
                sqlStr &= "order by ms desc"
                ' Clears the shared dt before the read-back fills it, so dt.Rows(0) holds only the
                ' row found by the query.
                dt.Clear()
                sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
                sqlAdap.SelectCommand.Parameters.AddWithValue("@sdt", tx_sdt.Text)
                sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
                sqlAdap.Fill(dt)
                If dt.Rows.Count > 0 Then
                    'Lấy ms của khách hàng
                    QL_ban_hang.lbl_ms_kh.Text = dt.Rows(0).Item("ms").ToString
                End If
                ' Returns True once the insert succeeded, whether or not the read-back found a
                ' row; if it found none, QL_ban_hang.lbl_ms_kh keeps its old value.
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
    ''' Clears the sales form's bill key before opening Creat_bill, then closes this form; the
    ''' customer ms was already set when the customer was picked or added.
    ''' </summary>
    Private Sub bt_tao_don_hang_Click(sender As Object, e As EventArgs) Handles bt_tao_don_hang.Click
        QL_ban_hang.lbl_ms_bill.Text = ""
        Creat_bill.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from every customer of the current company. It fills a local DataTable
    ''' named dt, so the shared dt field that the duplicate checks fill is left as it was.
    ''' </summary>
    Private Sub Load_cus()
        sqlStr = "Select * from custome where ms_company=@ms_company"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        ' The grid is cleared before the query runs, so a failed query leaves it empty rather than
        ' stale.
        Me.grv_hang.Rows.Clear()
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To dt.Rows.Count - 1
                    ' A row is added for each record except the last; the last record is written
                    ' into the row that remains after Rows.Clear. Example: 3 records add rows for
                    ' i = 0 and 1, and i = 2 goes into the row already present. The seven cells
                    ' follow the column order ms, code_khach, code_vip_khach, name_khach, sdt,
                    ' email, diachi.
                    If (i <> dt.Rows.Count - 1) Then
                        Me.grv_hang.Rows.Add()
                    End If
                    Me.grv_hang.Rows(i).Cells(0).Value = dt.Rows(i).Item("ms")
                    Me.grv_hang.Rows(i).Cells(1).Value = dt.Rows(i).Item("code_khach")
                    Me.grv_hang.Rows(i).Cells(2).Value = dt.Rows(i).Item("code_vip_khach")
                    Me.grv_hang.Rows(i).Cells(3).Value = dt.Rows(i).Item("name_khach")
                    Me.grv_hang.Rows(i).Cells(4).Value = dt.Rows(i).Item("sdt")
                    Me.grv_hang.Rows(i).Cells(5).Value = dt.Rows(i).Item("email")
                    Me.grv_hang.Rows(i).Cells(6).Value = dt.Rows(i).Item("diachi")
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
    ''' Loads the clicked grid row into the input fields and switches the form to edit mode, the
    ''' same way the "No" branch of bt_add_Click does. A click with no current row, or on a row
    ''' whose cells hold Nothing, throws inside the Try and is ignored, so the fields stay as they
    ''' were.
    ''' </summary>
    Private Sub grv_hang_MouseClick(sender As Object, e As MouseEventArgs) Handles grv_hang.MouseClick
        Try
            Dim index As Integer
            index = Me.grv_hang.CurrentRow.Index
            ' Rows with an empty ms cell are skipped, so they never become the selected customer.
            If Not (Me.grv_hang.Rows(index).Cells(0).Value.ToString = "") Then
                lbl_ms_cus.Text = Me.grv_hang.Rows(index).Cells(0).Value.ToString
                tx_ms_code.Text = Me.grv_hang.Rows(index).Cells(1).Value
                cb_code_vip.SelectedValue = Me.grv_hang.Rows(index).Cells(2).Value
                tx_name.Text = Me.grv_hang.Rows(index).Cells(3).Value
                tx_sdt.Text = Me.grv_hang.Rows(index).Cells(4).Value
                tx_email.Text = Me.grv_hang.Rows(index).Cells(5).Value
                tx_diachi.Text = Me.grv_hang.Rows(index).Cells(6).Value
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
    ''' Resets the inputs for a new customer. It leaves lbl_ms_cus and the VIP combo as they are,
    ''' and bt_remove_Click relies on lbl_ms_cus still holding the removed ms after calling it.
    ''' </summary>
    Private Sub bt_lammoi_Click(sender As Object, e As EventArgs) Handles bt_lammoi.Click
        tx_name.Clear()
        tx_sdt.Clear()
        tx_email.Clear()
        tx_diachi.Clear()
        tx_ms_code.Clear()
        bt_change.Enabled = False
        bt_remove.Enabled = False
        bt_add.Enabled = True
        tx_name.Focus()
    End Sub

    ''' <summary>
    ''' Saves edits to the customer whose ms is in lbl_ms_cus. If another customer of the company
    ''' already has the typed card code, the user either confirms saving anyway or answers No to
    ''' load that other customer from dt into the fields; otherwise a plain confirmation is asked.
    ''' </summary>
    Private Sub bt_change_Click(sender As Object, e As EventArgs) Handles bt_change.Click
        Try
            If check_cus() = True Then
                If MsgBox("Mã thẻ khách hàng này đã tồn tại. Bạn có chắc thay đổi không?", MsgBoxStyle.YesNo, "Chú ý") = MsgBoxResult.Yes Then
                    If tx_name.Text.Length < 1 Then
                        MessageBox.Show("Vui lòng nhập tên khách hàng.")
                        Exit Sub
                    Else
                        If tx_sdt.Text.Length < 1 Then
                            MessageBox.Show("Vui lòng nhập số điện thoại.")
                            Exit Sub
                        Else
                            Dim re As Boolean
                            re = chang_cus()
                            If re = True Then
                                Call Load_cus()
                                MessageBox.Show("Thay đổi thông tin khác hàng thành công.")
                            Else
                                MessageBox.Show("Thay đổi thông tin khách hàng thất bại.")
                            End If
                        End If
                    End If
                Else
                    ' lbl_ms_cus now takes the other customer's ms, so a later save or remove acts
                    ' on that customer rather than the one that was being edited.
                    lbl_ms_cus.Text = dt.Rows(0).Item("ms")
                    tx_ms_code.Text = dt.Rows(0).Item("code_khach")
                    cb_code_vip.SelectedValue = dt.Rows(0).Item("code_vip_khach")
                    tx_name.Text = dt.Rows(0).Item("name_khach")
                    tx_sdt.Text = dt.Rows(0).Item("sdt")
                    tx_email.Text = dt.Rows(0).Item("email")
                    tx_diachi.Text = dt.Rows(0).Item("diachi")
                End If
            Else
                If MsgBox("Bạn chắc chắn muốn thay đổi?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
                    If tx_name.Text.Length < 1 Then
                        MessageBox.Show("Vui lòng nhập tên khách hàng.")
                        Exit Sub
                    Else
                        If tx_sdt.Text.Length < 1 Then
                            MessageBox.Show("Vui lòng nhập số điện thoại.")
                            Exit Sub
                        Else
                            Dim re As Boolean
                            re = chang_cus()
                            If re = True Then
                                Call Load_cus()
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

    Function check_cus() As Boolean
        If tx_ms_code.Text = "" Then
            Return False
        Else
            sqlStr = "Select * from custome where code_khach=@code_khach and ms_company=@ms_company "
            sqlStr &= "and ms <>@ms"

            sqlCnn = New SqlConnection(sqlconec)
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@code_khach", tx_ms_code.Text)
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
    ''' Writes all input fields over the row whose ms is in lbl_ms_cus; the WHERE uses ms alone,
    ''' without the company. Returns True when at least one row was updated and False when none
    ''' matched or an exception was swallowed.
    ''' </summary>
    Function chang_cus() As Boolean
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            sqlStr = "Update custome set "
            sqlStr &= "code_khach=@code_khach,"
            sqlStr &= "code_vip_khach=@code_vip_khach,"
            sqlStr &= "name_khach=@name_khach,"
            sqlStr &= "sdt=@sdt,"
            sqlStr &= "email=@email,"
            sqlStr &= "diachi=@diachi "
            sqlStr &= "where ms=@ms"

            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@code_khach", tx_ms_code.Text)
            sqlCmd.Parameters.AddWithValue("@code_vip_khach", cb_code_vip.SelectedValue & "")
            sqlCmd.Parameters.AddWithValue("@name_khach", tx_name.Text)
            sqlCmd.Parameters.AddWithValue("@sdt", tx_sdt.Text)
            sqlCmd.Parameters.AddWithValue("@email", tx_email.Text)
            sqlCmd.Parameters.AddWithValue("@diachi", tx_diachi.Text)
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_cus.Text)
            Dim re As Integer = sqlCmd.ExecuteNonQuery()
            If re > 0 Then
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
    ''' Deletes after confirmation, then refreshes the grid and clears the inputs. If the removed
    ''' customer was the one handed to the sales form, that form's customer key is emptied too.
    ''' </summary>
    Private Sub bt_remove_Click(sender As Object, e As EventArgs) Handles bt_remove.Click
        If MsgBox("Bạn chắc chắn muốn gỡ bỏ khách hàng này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            Dim re As Boolean
            re = remove_hang()
            If re = True Then
                MessageBox.Show("Gỡ bỏ khách hàng thành công.")
                Call Load_cus()
                ' Called before the check below; bt_lammoi_Click does not clear lbl_ms_cus, so the
                ' comparison still sees the removed customer's ms.
                Call bt_lammoi_Click(sender, e)
                bt_tao_don_hang.Enabled = False
                If QL_ban_hang.lbl_ms_kh.Text = lbl_ms_cus.Text Then QL_ban_hang.lbl_ms_kh.Text = ""
            Else
                MessageBox.Show("Gỡ bỏ khách hàng thất bại.")
            End If
        End If
    End Sub

    'Thủ tục xóa một khách hàng
    Function remove_hang() As Boolean
        ' Returns True only when at least one row was deleted; a missing ms or a swallowed
        ' exception gives False.
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try
            sqlCnn.Open()
            sqlStr = "Delete from custome "

            sqlStr &= "where ms=@ms"

            sqlCmd.CommandText = sqlStr
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Parameters.Clear()
            ' Deletes the customer whose ms is in lbl_ms_cus. After success the grid reloads and
            ' the fields are cleared.
            sqlCmd.Parameters.AddWithValue("@ms", lbl_ms_cus.Text)
            Dim re As Integer = sqlCmd.ExecuteNonQuery()
            If re > 0 Then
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

    'Check thành viên khi thêm mới
    Function check_cus_add() As Boolean
        ' Like check_cus but with no ms exclusion, because a new customer has no row yet, so any
        ' existing row with the card code counts. An empty code returns False, so card-less
        ' customers are never flagged.
        If tx_ms_code.Text = "" Then
            Return False
        Else
            sqlStr = "Select * from custome where code_khach=@code_khach and ms_company=@ms_company"

            sqlCnn = New SqlConnection(sqlconec)
            sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@code_khach", tx_ms_code.Text)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)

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
    ''' Makes Enter trigger the card search while the search box is in use; the GotFocus handler
    ''' below does the same when focus arrives by keyboard.
    ''' </summary>
    Private Sub tx_code_search_Click(sender As Object, e As EventArgs) Handles tx_code_search.Click
        AcceptButton = bt_search_code
    End Sub

    Private Sub tx_code_search_GotFocus(sender As Object, e As EventArgs) Handles tx_code_search.GotFocus
        AcceptButton = bt_search_code
    End Sub

    ''' <summary>
    ''' Shows only the customers of this company whose card code equals the search box text exactly.
    ''' It reuses the shared dt field, so after a search dt holds these rows instead of the last
    ''' duplicate-check result.
    ''' </summary>
    Private Sub bt_search_code_Click(sender As Object, e As EventArgs) Handles bt_search_code.Click
        sqlStr = "Select * from custome where code_khach=@code_khach and ms_company=@ms_company"
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@code_khach", tx_code_search.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        dt.Clear()
        Me.grv_hang.Rows.Clear()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To dt.Rows.Count - 1
                    ' Same grid fill as in Load_cus: a row is added for every record but the last,
                    ' which goes into the row left after Rows.Clear.
                    If (i <> dt.Rows.Count - 1) Then
                        Me.grv_hang.Rows.Add()
                    End If
                    Me.grv_hang.Rows(i).Cells(0).Value = dt.Rows(i).Item("ms")
                    Me.grv_hang.Rows(i).Cells(1).Value = dt.Rows(i).Item("code_khach")
                    Me.grv_hang.Rows(i).Cells(2).Value = dt.Rows(i).Item("code_vip_khach")
                    Me.grv_hang.Rows(i).Cells(3).Value = dt.Rows(i).Item("name_khach")
                    Me.grv_hang.Rows(i).Cells(4).Value = dt.Rows(i).Item("sdt")
                    Me.grv_hang.Rows(i).Cells(5).Value = dt.Rows(i).Item("email")
                    Me.grv_hang.Rows(i).Cells(6).Value = dt.Rows(i).Item("diachi")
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
    ''' Makes Enter trigger bt_add while the card code box is in use, matching the tooltip that asks
    ''' the user to click there before scanning.
    ''' </summary>
    Private Sub tx_ms_code_Click(sender As Object, e As EventArgs) Handles tx_ms_code.Click
        AcceptButton = bt_add
    End Sub

    Private Sub tx_ms_code_GotFocus(sender As Object, e As EventArgs) Handles tx_ms_code.GotFocus
        AcceptButton = bt_add
    End Sub

    ''' <summary>
    ''' Free-text search over name, phone and email within the current company. The text is wrapped
    ''' in % on both sides, so "090" matches any phone containing 090, and an empty box gives "%%",
    ''' which matches every row where one of the three columns is not null.
    ''' </summary>
    Private Sub bt_tim_Click(sender As Object, e As EventArgs) Handles bt_tim.Click
        sqlStr = "Select * from custome where ms_company=@ms_company and ("
        sqlStr &= "name_khach like @search "
        sqlStr &= "or sdt like @search "
        sqlStr &= "or email like @search)"

        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@search", "%" & tx_search.Text & "%")
        dt.Clear()
        Me.grv_hang.Rows.Clear()
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To dt.Rows.Count - 1
                    If (i <> dt.Rows.Count - 1) Then
                        Me.grv_hang.Rows.Add()
                    End If
                    ' The grid is filled in the same column order as Load_cus, so
                    ' grv_hang_MouseClick reads the same cells whichever list is showing.
                    Me.grv_hang.Rows(i).Cells(0).Value = dt.Rows(i).Item("ms")
                    Me.grv_hang.Rows(i).Cells(1).Value = dt.Rows(i).Item("code_khach")
                    Me.grv_hang.Rows(i).Cells(2).Value = dt.Rows(i).Item("code_vip_khach")
                    Me.grv_hang.Rows(i).Cells(3).Value = dt.Rows(i).Item("name_khach")
                    Me.grv_hang.Rows(i).Cells(4).Value = dt.Rows(i).Item("sdt")
                    Me.grv_hang.Rows(i).Cells(5).Value = dt.Rows(i).Item("email")
                    Me.grv_hang.Rows(i).Cells(6).Value = dt.Rows(i).Item("diachi")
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
