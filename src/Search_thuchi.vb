' Lets the user search the thuchi table and hands the resulting SQL text to QL_ban_hang. On load,
' the connection string is read from Form1 and the combx_chuoi list is filled from info_company.
' On search, Get_info_search builds a query from the chosen chuoi, the login rights and the
' optional date and kind filters. It writes the query into a label on QL_ban_hang, then starts
' that form's timer.
Imports System.Data
Imports System.Data.DataTable
Imports System.Data.SqlClient


Public Class Search_thuchi
    Dim sqlStr As String = ""
    Dim sqlStrhang As String = "Select * from thuchi"
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    Dim dt As New DataTable

    Dim sqlconec As String
    Dim bolen_added As Boolean = False
    Dim sothuc1 As Double
    Dim sothuc2 As Double
    Dim sothuc3 As Double
    Dim tong1 As Double
    Private Sub Search_thuchi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load_chuoi opens its connection from sqlconec, so this must run before it.
        sqlconec = Form1.tx_sql.Text
        Load_chuoi()

        combx_thu_chi.SelectedIndex = 0
    End Sub

    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub

    Private Sub bt_tim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_tim.Click
        Get_info_search()
        QL_ban_hang.ti_load_thuchi_search.Start()

    End Sub

    Private Sub Load_chuoi()
        ' Only login flag "2" lists every chuoi of the company; any other value also filters by
        ' Form1.tx_ms_chuoi.
        If Form1.tx_admin_login.Text = "2" Then ' admin xem

            sqlStr = "Select * from info_company where ms_company=@ms_company"
        Else
            sqlStr = "Select * from info_company where ms_company=@ms_company"
            sqlStr = sqlStr & " and ms=@ms"
        End If


        sqlCnn = New SqlConnection(sqlconec)
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms", Form1.tx_ms_chuoi.Text)
        Dim myDS As New DataSet
        Try

            sqlCnn.Open()
            sqlAdap.Fill(myDS)
            combx_chuoi.DataSource = myDS.Tables(0)
            ' The "ms" value becomes combx_chuoi.SelectedValue, which Get_info_search puts in its
            ' where clause.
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


    Private Sub Get_info_search()

        Dim que As String
        Dim date1 As Date = pi_1.Value.Date
        Dim date2 As Date = pi_2.Value.Date
        ' Single quotes are doubled to stay inside the N'' literal. Each clause ends in "and" so
        ' the next one can be appended.
        que = "Select * from thuchi where ms_chuoi=N'" & Convert.ToString(combx_chuoi.SelectedValue).Replace("'", "''") & "' and"

        If Form1.tx_xem_tc.Text = "0" Then
            que = que & " ms_nv=N'" & Form1.tx_ms_login.Text.Replace("'", "''") & "' and"
        End If

        Dim dunglai As Boolean = False

        If cb_date.Checked = True Then

            que = que & " thoigian >='" & date1.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & "'"
            ' Both bounds are midnight, so shifting thoigian back a day keeps any time on date2
            ' itself and also exactly midnight of the day after.
            que = que & " and DateAdd(dd,-1,thoigian) <='" & date2.ToString("yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture) & "' and"
        End If

        If cb_thu_chi.Checked = True Then
            ' The kind value is the combo index, so the order of combx_thu_chi items fixes which
            ' kind each item matches.
            que = que & " kind = " & combx_thu_chi.SelectedIndex & " and"
        End If
        ' This always-true tail closes the trailing "and".
        que = que & " ms > 0 order by ms asc"
        QL_ban_hang.lbl_query_thuchi_search.Text = que

    End Sub

End Class
