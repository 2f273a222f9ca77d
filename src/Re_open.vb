' Lets the user pick an entry loaded from the phong table and reopen the latest bill1 record at
' that position, then passes the result to the QL_ban_hang form. Loading reads the connection
' string and company and chain keys from Form1, fills cb_ban_to and selects its first item.
' Confirming calls check_ban, which refuses if an open bill already exists at that position and
' otherwise updates the latest bill whose billhuy is not 2. The class-level connection, command,
' adapter and table are shared by both queries, and database errors come back through loi_csdl
' instead of being thrown.
Imports System
Imports System.Data
Imports System.Windows.Forms
Imports System.Data.SqlClient

Public Class Re_open
    ''' <summary>
    ''' Shared by check_ban and Load_phong, and each one creates a new connection and adapter before
    ''' use.
    ''' </summary>
    Dim sqlStr As String = "", sqlCnn As New SqlClient.SqlConnection, sqlCmd As New SqlClient.SqlCommand, sqlAdap As New SqlClient.SqlDataAdapter, dt As New DataTable
    Dim sqlconec As String
    ''' <summary>
    ''' Holds the last exception message from check_ban and is reset when check_ban starts, so an
    ''' empty value means a False result came from the data and not from an error.
    ''' </summary>
    Dim loi_csdl As String = ""

    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The checks run in order: a True result comes first, then a recorded error, and only a False
    ''' result without an error shows the occupied-position message.
    ''' </summary>
    Private Sub bt_dongy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dongy.Click

        If check_ban() = True Then
            ' The text is read before the form closes so the confirmation can still name the
            ' chosen entry.
            Dim s As String = cb_ban_to.Text
            Me.Close()
            MessageBox.Show("Đã mở lại " & s)
            Exit Sub
        End If
        If loi_csdl <> "" Then
            MessageBox.Show(loi_csdl)
            Exit Sub
        End If
        MessageBox.Show("Có thể phòng này đang có khách. Vui lòng chọn phòng khác.")
    End Sub
    ''' <summary>
    ''' Returns False without an error when an open bill (trangthai=1, billhuy not 2) exists at the
    ''' position, when no bill matches, or when the update changes no rows. An exception leaves the
    ''' Boolean default of False and puts the message in loi_csdl.
    ''' </summary>
    Function check_ban() As Boolean
        loi_csdl = ""
        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        Try


            sqlStr = "Select top 1 ms from bill1 "
            sqlStr &= "where vt_ban = @vt_ban and ms_company=@ms_company "
            sqlStr &= "and ms_chuoi=@ms_chuoi and trangthai=1 and billhuy <>2"
            dt.Clear()
            ' The connection is opened before the adapters are built, so both fills and the later
            ' ExecuteNonQuery use the same open connection.
            sqlCnn.Open()
            sqlAdap = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
            ' The position is the combo index plus one, so the third listed item (index 2) queries
            ' vt_ban = "3". This depends on the list order matching the vt_ban numbering.
            sqlAdap.SelectCommand.Parameters.AddWithValue("@vt_ban", CStr(cb_ban_to.SelectedIndex + 1))
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                check_ban = False
                Exit Function
            End If
            sqlStr = "Select top 1 ms from bill1 "
            sqlStr &= "where vt_ban = @vt_ban and ms_company=@ms_company "
            ' Sorting by ketthuc in descending order picks the bill that ended last at this
            ' position.
            sqlStr &= "and ms_chuoi=@ms_chuoi and billhuy <>2 order by ketthuc desc"
            dt.Clear()
            sqlAdap = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@vt_ban", CStr(cb_ban_to.SelectedIndex + 1))
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
            sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
            sqlAdap.Fill(dt)
            Dim sono As Integer
            If dt.Rows.Count > 0 Then
                ' The bill key is written to QL_ban_hang before the update runs, so it stays set
                ' even if the update changes no rows.
                QL_ban_hang.lbl_ms_ban_chon.Text = dt.Rows(0)("ms").ToString
                sqlStr = "Update bill1 set trangthai=1,billhuy=1,tamtinh=0 "
                sqlStr &= "where ms = @ms"

                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                sqlCmd.Parameters.Clear()
                sqlCmd.Parameters.AddWithValue("@ms", dt.Rows(0)("ms"))
                sono = sqlCmd.ExecuteNonQuery()
                ' QL_ban_hang receives the selection and its bill-loading timer starts only when
                ' the update changed at least one row.
                If sono > 0 Then
                    QL_ban_hang.lbl_banchon.Text = cb_ban_to.Text
                    QL_ban_hang.lbl_banchon2.Text = cb_ban_to.Text
                    QL_ban_hang.lbl_vi_tri_ban.Text = (cb_ban_to.SelectedIndex + 1)
                    QL_ban_hang.ti_load_bill_ban.Start()
                    check_ban = True
                    Exit Function
                End If
                check_ban = False
                Exit Function
            End If
            check_ban = False

        Catch ex As Exception
            loi_csdl = ex.Message
        Finally
            sqlCnn.Close()
            sqlCmd.Dispose()
            sqlAdap.Dispose()
            dt.Dispose()
            sqlCnn.Dispose()

        End Try

    End Function
    Private Sub Re_open_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sqlconec = Form1.tx_sql.Text
        Call Load_phong()
        cb_ban_to.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Binds the phong rows to cb_ban_to only when at least one row is found. Errors are swallowed,
    ''' which leaves the list unbound. The local dt hides the class field, so this table stays in
    ''' use as the data source.
    ''' </summary>
    Private Sub Load_phong()
        sqlStr = "Select namep,kindp,kindtt from phong where ms_company=@ms_company"
        sqlStr &= " and ms_chuoi=@ms_chuoi order by ms"
        sqlCnn = New SqlClient.SqlConnection(sqlconec)
        sqlAdap = New SqlClient.SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_company", Form1.tx_ms_company.Text)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        Dim dt As New Data.DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            If dt.Rows.Count > 0 Then
                cb_ban_to.DataSource = dt
                cb_ban_to.DisplayMember = "namep"
            End If

        Catch ex As Exception

        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
End Class
