' Search form for warehouse-receipt records ("nhap"). On load it reads the connection string from
' Form1 and fills the branch combo box from info_company. The search button does not query the
' database itself. It builds a SQL string from the form's filters, writes it into QL_ban_hang's
' query label, and starts that form's timer.
Imports System.Data.SqlClient
Public Class Search_nhapkho
    Dim sqlStr As String = ""
    Dim sqlCnn As New SqlClient.SqlConnection
    Dim sqlCmd As New SqlClient.SqlCommand
    Dim sqlAdap As New SqlClient.SqlDataAdapter
    Dim dt As New DataTable
    Private sqlconec As String
    Private bolen_added As Boolean = False
    Dim sothuc1, sothuc2, sothuc3, tong1 As Double

    Private Sub Search_nhapkho_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This must be set before Load_chuoi runs, because Load_chuoi opens its connection with
        ' it.
        sqlconec = Form1.tx_sql.Text
        Load_chuoi()
    End Sub

    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub

    Private Sub bt_tim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_tim.Click
        Get_info_search()
        ' The timer starts only after the label holds the new query text.
        QL_ban_hang.ti_load_nhapkho.Start()

    End Sub
    Private Sub Get_info_search()
        Dim pas_date_1 As Date = pi_1.Value.Date
        Dim pas_date_2 As Date = pi_2.Value.Date
        ' Each condition ends with " and". The closing "ms > 0" clause always completes the chain,
        ' so an empty filter set still yields valid SQL.
        Dim sqlquer As String = "Select * from nhap where ms_company=N'" & Replace(Form1.tx_ms_company.Text, "'", "''") & "' and"
        Dim bol_add As Boolean = False

        If cb_date.Checked = True Then
            sqlquer = sqlquer & " batdau >='" & pas_date_1.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & "'"
            ' Subtracting a day admits any batdau up to midnight at the start of the day after
            ' pi_2. For a pi_2 of day D, rows dated D+1 00:00 still match.
            sqlquer = sqlquer & " and DateAdd(dd,-1,batdau) <='" & pas_date_2.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & "' and"
        End If
        If cb_chuoi.Checked = True Then
            sqlquer = sqlquer & " ms_chuoi ='" & Replace(CStr(combx_chuoi.SelectedValue), "'", "''") & "' and"
        End If
        sqlquer = sqlquer + " ms > 0 order by ms desc"
        QL_ban_hang.lbl_query_nhapkho.Text = sqlquer
    End Sub
    Private Sub Load_chuoi()

        ' Logins other than "2" see only their own branch row, and the branch filter is locked on.
        If Form1.tx_admin_login.Text = "2" Then
            sqlStr = "Select * from info_company where ms_company=@ms_company"
        Else
            sqlStr = "Select * from info_company where ms_company=@ms_company"
            sqlStr = sqlStr & " and ms=@ms"
            cb_chuoi.Checked = True
            cb_chuoi.Enabled = False
        End If
        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlAdap = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        ' @ms is added in both cases but appears only in the restricted query.
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", Form1.tx_ms_chuoi.Text)
        Dim dts As New DataSet
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dts)
            combx_chuoi.DataSource = dts.Tables(0)
            combx_chuoi.ValueMember = "ms"
            combx_chuoi.DisplayMember = "name1"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()


        End Try
    End Sub
 


End Class
