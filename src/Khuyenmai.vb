' Manages one promotion per ms_chuoi value (read from Form1's tx_ms_chuoi box) in the khuyenmai
' table, connecting with the string in Form1's tx_sql box. On load the form reads any existing row
' and shows it. bt_tao then inserts a row and bt_huy deletes the rows, and each toggles the two
' buttons so only the other action stays enabled. The shared sqlCmd is pointed at a fresh
' connection in each handler. check_giam must return True before an insert, because it is what
' sets i_giam.
Imports System.Data.SqlClient

Public Class Khuyenmai
    ''' <summary>
    ''' The connection, command and adapter are rebuilt or reconfigured in each handler rather than
    ''' kept open between calls.
    ''' </summary>
    Dim sqlStr As String = ""
    Dim sqlCnn As New SqlConnection
    Dim sqlCmd As New SqlCommand
    Dim sqlAdap As New SqlDataAdapter
    Dim dt As New DataTable
    Dim sqlconec As String
    Dim ms As String
    ''' <summary>
    ''' Set by Load_km from the first matching row.
    ''' </summary>
    Dim ti_batdau, ti_kt As Date
    ''' <summary>
    ''' Set only by check_giam, so the insert uses the last percentage that passed validation.
    ''' </summary>
    Dim i_giam As Integer

    Private Sub Khuyenmai_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must be read before Load_km, which opens its connection with this string.
        sqlconec = Form1.tx_sql.Text
        Load_km()
    End Sub
    Private Sub Load_km()
        sqlStr = "Select * from khuyenmai where ms_chuoi=@ms_chuoi"
        sqlCnn = New SqlConnection(sqlconec)
        sqlCmd.Connection = sqlCnn
        sqlAdap = New SqlDataAdapter(sqlStr, sqlCnn)
        sqlAdap.SelectCommand.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
        ' This local table shadows the field dt, so the field is not filled here.
        Dim dt As New DataTable
        Try
            sqlCnn.Open()
            sqlAdap.Fill(dt)
            ' When no row exists the buttons keep their designer states; a found row switches the
            ' form to allow cancelling only.
            If dt.Rows.Count > 0 Then
                ms = dt.Rows(0)("ms").ToString
                ' date_star and date_stop are assigned straight into Date fields, so a null in
                ' either column raises an exception that lands in the Catch.
                ti_batdau = dt.Rows(0)("date_star")
                ti_kt = dt.Rows(0)("date_stop")
                lbl_alert_km.Text = "Giảm " & dt.Rows(0)("giam") & "% từ ngày " & Format(ti_batdau, "dd/MM/yyyy")
                lbl_alert_km.Text &= " đến ngày " & Format(ti_kt, "dd/MM/yyyy")
                lbl_alert_km.ForeColor = Color.Green
                bt_huy.Enabled = True
                bt_tao.Enabled = False
            End If
        Catch ex As Exception
            ' After a failed read, creation stays disabled.
            bt_tao.Enabled = False
            MessageBox.Show(ex.Message)
        Finally
            sqlCnn.Close()
            sqlAdap.Dispose()
            sqlCnn.Dispose()
        End Try
    End Sub
    Private Sub bt_tao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_tao.Click
        If MsgBox("Bạn chắc chắn muốn tạo khuyễn mãi này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            If check_giam() = True Then
                ' Date drops the time of day from each picker, so both stored values fall at
                ' midnight of the chosen days.
                Dim sd1 As Date = pi_1.Value.Date
                Dim sd2 As Date = pi_2.Value.Date
                sqlCnn = New SqlConnection(sqlconec)
                sqlCmd.Connection = sqlCnn
                Dim i As Integer
                Try
                    sqlCnn.Open()
                    sqlStr = "Insert khuyenmai (giam,date_star,date_stop,ms_chuoi) "
                    sqlStr &= "Values (@giam,"
                    sqlStr &= "@date_star,@date_stop,"
                    sqlStr &= "@ms_chuoi)"
                    sqlCmd.CommandText = sqlStr
                    sqlCmd.CommandType = CommandType.Text
                    ' The same command object is reused by bt_huy_Click, so parameters from an
                    ' earlier run are cleared first.
                    sqlCmd.Parameters.Clear()
                    sqlCmd.Parameters.AddWithValue("@giam", CStr(i_giam))
                    sqlCmd.Parameters.AddWithValue("@date_star", sd1)
                    sqlCmd.Parameters.AddWithValue("@date_stop", sd2)
                    sqlCmd.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
                    i = sqlCmd.ExecuteNonQuery()
                    ' ExecuteNonQuery returns the number of rows affected, so a successful insert
                    ' gives 1.
                    If i > 0 Then
                        lbl_alert_km.Text = "Giảm " & tx_giam.Text & "% từ ngày " & Format(pi_1.Value.Date, "dd/MM/yyyy")
                        lbl_alert_km.Text &= " kết thúc ngày " & Format(pi_2.Value.Date, "dd/MM/yyyy")
                        lbl_alert_km.ForeColor = Color.Green
                        MessageBox.Show("Tạo khuyến mãi thành công!")
                        bt_huy.Enabled = True
                        bt_tao.Enabled = False
                        ' Starts the ti_km timer on QL_ban_hang once the promotion has changed.
                        QL_ban_hang.ti_km.Start()
                    Else
                        MessageBox.Show("Tạo khuyến mãi thất bại.")
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                Finally
                    sqlCnn.Close()
                    sqlCmd.Dispose()
                    sqlAdap.Dispose()
                    dt.Dispose()
                    sqlCnn.Dispose()
                End Try
            Else
                MessageBox.Show("Vui lòng nhập đúng giá trị phần trăm giảm!")
                tx_giam.Focus()
            End If
        End If
    End Sub

    Private Sub bt_dong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_dong.Click
        Me.Close()
    End Sub

    Private Sub bt_huy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_huy.Click
        If MsgBox("Bạn chắc chắn muốn hủy khuyễn mãi này?", MsgBoxStyle.YesNo, "Chú ý!") = MsgBoxResult.Yes Then
            sqlCnn = New SqlConnection(sqlconec)
            sqlCmd.Connection = sqlCnn
            Dim i As Integer
            Try
                sqlCnn.Open()
                sqlStr = "Delete from khuyenmai "
                ' Every row for the current ms_chuoi is removed, so any count above zero counts as
                ' success.
                sqlStr &= " where ms_chuoi=@ms_chuoi"
                sqlCmd.CommandText = sqlStr
                sqlCmd.CommandType = CommandType.Text
                sqlCmd.Parameters.Clear()
                sqlCmd.Parameters.AddWithValue("@ms_chuoi", Form1.tx_ms_chuoi.Text)
                i = sqlCmd.ExecuteNonQuery()
                If i > 0 Then
                    lbl_alert_km.Text = "Không có khuyến mãi nào !"
                    lbl_alert_km.ForeColor = Color.Red
                    bt_huy.Enabled = False
                    bt_tao.Enabled = True
                    MessageBox.Show("Hủy khuyến mãi thành công!")
                    QL_ban_hang.ti_km.Start()
                Else
                    MessageBox.Show("Hủy khuyến mãi thất bại.")
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                sqlCnn.Close()
                sqlCmd.Dispose()
                sqlAdap.Dispose()
                dt.Dispose()
                sqlCnn.Dispose()
            End Try
        End If

    End Sub


    Private Sub tx_giam_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx_giam.KeyPress
        ' Character code 8 is backspace, which passes through so the user can still erase; any
        ' other non-digit is swallowed by setting Handled.
        If Not Asc(e.KeyChar) = 8 Then
            If Not Char.IsDigit(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True only for a whole number from 1 to 100, and stores it in i_giam as a side
    ''' effect. For example, "25" gives True with i_giam = 25, while "0", "150" or an empty box give
    ''' False.
    ''' </summary>
    Public Function check_giam() As Boolean
        Try
            If tx_giam.Text <> "" Then
                ' The formatted text is converted implicitly to Integer; text that cannot convert
                ' throws, and the Catch returns False.
                i_giam = Format(tx_giam.Text.ToString, "")
                If i_giam > 0 And i_giam < 101 Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
