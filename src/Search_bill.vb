' A dialog that collects bill filters (date and hour range, bill kind, account, ms_chuoi) and
' builds a SELECT on bill1, which it stores as text in QL_ban_hang.lbl_query_bill_search before
' starting that form's timer. On load it reads the connection string from Form1, fills combx_chuoi
' and then combox_nv, and sets default dates from the database server's clock. The same filters
' also drive a parameterized DELETE of billhuy = 2 rows. The fields sqlCnn, sqlAdap, sqlCmd and
' sqlStr are shared by every method and replaced per call, each connection being opened and
' disposed within that call.
Imports System.Data.SqlClient
Public Class Search_bill
    Dim sqlStr As String = ""
    Dim sqlStrhang As String = "Select * from hang"
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    Dim dt As New DataTable
    Dim sqlconec As String
    Dim ti_sever As Date
    Dim bolen_added As Boolean = False
    Dim sothuc1, sothuc2, sothuc3 As Double
    Dim tong1 As Double
    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub

    Private Sub Search_bill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' sqlconec must be set first, because both loaders build their connections from it;
        ' Load_chuoi runs before Load_account, which reads combx_chuoi.SelectedValue.
        sqlconec = Form1.tx_sql.Text
        Load_chuoi()
        Load_account()

        combx_cong_no.SelectedIndex = 0
        cb_kind_bill.SelectedIndex = 0
        ' Only an admin login value of "2" may change the bill kind; every other login is held at
        ' index 0.
        If Form1.tx_admin_login.Text <> "2" Then
            cb_kind_bill.Enabled = False
        End If
        cb_gio1.SelectedIndex = 6
        cb_gio2.SelectedIndex = 6
        gettime_server_setday()
    End Sub

    Private Sub bt_tim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_tim.Click
        Get_info_search()
        ' Get_info_search must finish first so the label already holds the new query when the
        ' timer starts.
        QL_ban_hang.ti_load_bill_search.Start()


    End Sub
    Private Sub Get_info_search()
        Dim query As String
        Dim dau_phay As Boolean
        Dim date1 As New Date
        Dim date2 As New Date
        date1 = pi_1.Value.Date
        date2 = pi_2.Value.Date
        ' The hour text is converted implicitly to a number, so non-numeric text throws here. The
        ' end bound adds one hour and is used as exclusive: pi_2 on day D with cb_gio2 "22" gives
        ' D 23:00, so the whole 22:00 hour is included.
        date1 = date1.AddHours(cb_gio1.Text)
        date2 = date2.AddHours(cb_gio2.Text + 1)
        Dim io_time_1, io_time_2 As String
        io_time_1 = Format(date1, "MM/dd/yyyy HH:mm:ss")
        io_time_2 = Format(date2, "MM/dd/yyyy HH:mm:ss")
        ' Values are concatenated into the SQL, so each one goes through Sql_text to double its
        ' quotes.
        query = "Select * from bill1 where ms_company=N'" + Sql_text(Form1.tx_ms_company.Text) + "'"
        Select Case cb_kind_bill.SelectedIndex
            Case 0
                ' Each fragment ends in "and" so the next condition can follow; the final " ms >
                ' 0" closes the chain, keeping the WHERE clause complete even when no optional
                ' filter is checked.
                query = query + " and billhuy <>2 and"
            Case 1
                query = query + " and billhuy =1 and"
            Case 2
                query = query + " and billhuy =2 and"
        End Select


        dau_phay = False
        If cb_date.Checked = True Then
            ' Dates are written as MM/dd/yyyy text literals, so the server must read them in
            ' month-first order.
            query = query + " batdau >='" + io_time_1 + "'"
            query = query + " and batdau <'" + io_time_2 + "' and"
        End If

        If cb_nv.Checked = True Then
            query &= " ms_nv ='" & Sql_text(combox_nv.SelectedValue) & "' and"
        End If
        If cb_chuoi.Checked = True Then
            query &= " ms_chuoi ='" & Sql_text(combx_chuoi.SelectedValue) & "' and"
        End If

        query = query + " ms > 0 order by ms desc"
        QL_ban_hang.lbl_query_bill_search.Text = query
    End Sub
    Private Shared Function Sql_text(ByVal value As Object) As String
        ' Concatenating with "" turns Nothing into an empty string; a value such as O'Brien
        ' becomes O''Brien.
        Return ("" & value).Replace("'", "''")
    End Function
    Private Sub Load_chuoi()

        ' A non-admin is limited to their own ms_chuoi, and the checkbox is locked on so that
        ' filter is always applied.
        If Form1.tx_admin_login.Text = "2" Then
            sqlStr = "Select * from info_company where ms_company=@ms_company"
        Else
            sqlStr = "Select * from info_company where ms_company=@ms_company"
            sqlStr = sqlStr + " and ms=@ms_chuoi"
            cb_chuoi.Checked = True
            cb_chuoi.Enabled = False
        End If
        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        ' Both parameters are always added; when the query text omits @ms_chuoi, that parameter is
        ' simply not referenced.
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Dim dsnguon As New DataSet
        Dim cn As SqlConnection = sqlCnn
        Dim dadapter As SqlDataAdapter = sqlAdap
        Try
            cn.Open()
            dadapter.Fill(dsnguon)
            ' Binding the DataSource raises SelectedValueChanged, which reloads combox_nv through
            ' the handler below.
            combx_chuoi.DataSource = dsnguon.Tables(0)

            combx_chuoi.ValueMember = "ms"
            combx_chuoi.DisplayMember = "name1"

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        Finally
            cn.Close()
            dadapter.Dispose()
            cn.Dispose()
        End Try
    End Sub
    Private Sub Load_account()
        Dim ms_chuoi As String = ""

        If Form1.tx_xem_bill.Text = "0" Then 'kiem tra neu xem bill la cu ky (1) hay rieng(0)

            ' In this branch the filter is locked to the logged-in account, so only that user's
            ' bills can be searched.
            sqlStr = "Select * from taikhoan where ms = @ms_login and ms_company=@ms_company"
            cb_nv.Checked = True
            cb_nv.Enabled = False
        Else
            ' This depends on combx_chuoi being filled already; with no selection it becomes an
            ' empty string.
            ms_chuoi = "" & combx_chuoi.SelectedValue
            sqlStr = "Select * from taikhoan where admin <> 1 and ms_company=@ms_company" + " and ms_chuoi=@ms_chuoi"
        End If

        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_login", Form1.tx_ms_login.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", ms_chuoi)
        Dim dsnguon As New DataSet
        Dim cn As SqlConnection = sqlCnn
        Dim dadapter As SqlDataAdapter = sqlAdap
        Try
            cn.Open()
            dadapter.Fill(dsnguon)
            combox_nv.DataSource = dsnguon.Tables(0)
            combox_nv.ValueMember = "ms"
            combox_nv.DisplayMember = "name"
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        Finally
            cn.Close()
            dadapter.Dispose()
            cn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the account list in step with the selected ms_chuoi; errors are swallowed so a failed
    ''' reload leaves the old list.
    ''' </summary>
    Private Sub combx_chuoi_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combx_chuoi.SelectedValueChanged
        Try
            Load_account()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub cb_kind_bill_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_kind_bill.SelectedIndexChanged
        ' The delete button appears only for index 2, which is the billhuy = 2 filter.
        If cb_kind_bill.SelectedIndex = 2 Then
            bt_delete_billcancel.Visible = True
        Else
            bt_delete_billcancel.Visible = False
        End If
    End Sub

    Private Sub bt_delete_billcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_delete_billcancel.Click
        If MsgBox("Bạn chắc chắn xóa sạch lịch sử bill hủy này?", MsgBoxStyle.OkCancel, "Chú ý!") = MsgBoxResult.Ok Then
            delete_bill_cancel()
        End If
    End Sub
    ''' <summary>
    ''' Builds the same time bounds and filters as Get_info_search, but binds them as parameters and
    ''' deletes only billhuy = 2 rows.
    ''' </summary>
    Private Sub delete_bill_cancel()
        Dim query As String
        Dim count As Integer
        Dim date1 As New Date
        Dim date2 As New Date
        date1 = pi_1.Value.Date
        date2 = pi_2.Value.Date
        date1 = date1.AddHours(cb_gio1.Text)
        date2 = date2.AddHours(cb_gio2.Text + 1)
        Dim io_time_1, io_time_2 As String
        io_time_1 = Format(date1, "MM/dd/yyyy HH:mm:ss")
        io_time_2 = Format(date2, "MM/dd/yyyy HH:mm:ss")
        ' sqlCmd is a shared field, so parameters left from an earlier call must be removed before
        ' new ones are added.
        sqlCmd.Parameters.Clear()
        query = "Delete from bill1 where ms_company=@ms_company and billhuy = 2"
        sqlCmd.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)

        If cb_date.Checked = True Then
            query = query + " and batdau >=@time1"
            query = query + " and batdau <@time2"
            sqlCmd.Parameters.AddWithValue("@time1", io_time_1)
            sqlCmd.Parameters.AddWithValue("@time2", io_time_2)
        End If

        If cb_nv.Checked = True Then
            query = query + " and ms_nv =@ms_nv"
            sqlCmd.Parameters.AddWithValue("@ms_nv", "" & combox_nv.SelectedValue)
        End If
        If cb_chuoi.Checked = True Then
            query = query + " and ms_chuoi =@ms_chuoi"
            sqlCmd.Parameters.AddWithValue("@ms_chuoi", "" & combx_chuoi.SelectedValue)
        End If

        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        sqlCmd.CommandText = query
        sqlCmd.CommandType = CommandType.Text
        Try
            sqlCnn.Open()
            ' There is no Catch, so a database error reaches the click handler. A count of 0,
            ' including when no row matched, shows the failure message.
            count = sqlCmd.ExecuteNonQuery()
        Finally
            sqlCnn.Close()
            sqlCnn.Dispose()
        End Try

        If count > 0 Then
            MessageBox.Show("Xóa sạch lịch sử bill hủy thành công!")

        Else
            MessageBox.Show("Xóa sạch lịch sử bill hủy thất bại!")
        End If
    End Sub
    ''' <summary>
    ''' Adjusts the default range from the server's clock rather than the client's: at an hour of 6
    ''' or later, pi_2 becomes the day after pi_1; earlier, for example at 03:00, pi_1 moves back
    ''' one day and pi_2 is left unchanged.
    ''' </summary>
    Private Sub gettime_server_setday()
        Try
            sqlStr = "Select getdate()"
            sqlCnn = New SqlConnection(sqlconec)
            sqlCmd = New SqlCommand(sqlStr, sqlCnn)
            sqlCnn.Open()
            ' ExecuteScalar returns an Object that is converted implicitly to Date; any failure is
            ' ignored and the date pickers keep their values.
            ti_sever = sqlCmd.ExecuteScalar()
            If ti_sever.Hour >= 6 Then
                pi_2.Value = pi_1.Value.AddDays(1)
            Else
                pi_1.Value = pi_1.Value.AddDays(-1)
            End If
        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlCnn.Dispose()
            sqlCmd.Dispose()
        End Try
    End Sub


End Class
